' A plain stand-in for the Windows Installer COM library (msi.dll, "WindowsInstaller"): the types
' and members CommonCode.MSIGet/MSIDelete/MSIUpdate name. There is no Windows Installer on this machine, so
' opening a database says so.
Namespace WindowsInstaller

    Public Enum MsiOpenDatabaseMode
        msiOpenDatabaseModeReadOnly = 0
        msiOpenDatabaseModeTransact = 1
    End Enum

    Public Enum MsiViewModify
        msiViewModifyUpdate = 2
        msiViewModifyDelete = 6
    End Enum

    ' Creating the installer object is refused, as creating the COM object is on a machine without it; the
    ' callers then have no object to release (Marshal.ReleaseComObject refuses an object that is not COM).
    Public Class Installer
        Public Sub New()
            Throw New PlatformNotSupportedException("Windows Installer is not available here")
        End Sub
        Public Function OpenDatabase(ByVal DatabasePath As String, ByVal OpenMode As Object) As Database
            Throw New PlatformNotSupportedException("Windows Installer is not available here: " & DatabasePath)
        End Function
    End Class

    Public MustInherit Class Database
        Public MustOverride Function OpenView(ByVal Sql As String) As View
        Public MustOverride Sub Commit()
    End Class

    Public MustInherit Class View
        Public MustOverride Sub Execute(Optional ByVal Params As Record = Nothing)
        Public MustOverride Function Fetch() As Record
        Public MustOverride Sub Modify(ByVal Mode As MsiViewModify, ByVal Record As Record)
        Public MustOverride Sub Close()
    End Class

    Public MustInherit Class Record
        Public MustOverride ReadOnly Property FieldCount As Integer
        Public MustOverride ReadOnly Property Item(ByVal Field As Integer) As Object
        Public MustOverride Property StringData(ByVal Field As Integer) As String
    End Class

End Namespace
