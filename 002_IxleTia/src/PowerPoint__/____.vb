' Copies a named resource file into a chosen Windows special folder and deletes it from there
' during cleanup. Setup and Remove both take the file name from the first argument and the special
' folder from the second. The same argument string must therefore reach both methods for Remove to
' delete the file that Setup created. Any exception is caught and dropped.
Namespace PowerPoint設定
    Public Class ファイル
        Inherits Office設定

        Public Sub New(ByVal Office構造 As IxleTia.PowerPoint構造)
            MyBase.New(Office構造)
            m_Office設定ID = "ファイル"
            m_ArgmentsPatternSetup = "ByVal ファイル名 As String, ByVal フォルダ As System.Environment.SpecialFolder"
            m_ArgmentsPatternRemove = "ByVal ファイル名 As String, ByVal フォルダ As System.Environment.SpecialFolder"
            m_ArgmentsPatternSetupRemove = ""
        End Sub

        Public Overrides Sub Setup(ByVal Argments As String)
            Try
                Dim Parts As ArrayList = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
                Dim SorceFileFullPath As String = Dalrorio.GetPath(DalrorioPath.Resource, "") & "\" & Parts.Item(0)
                ' The second argument is converted to Environment.SpecialFolder; for example, a
                ' value of 0 resolves to the Desktop folder, so the path becomes Desktop\name.
                Dim DestFileFullPath As String = System.Environment.GetFolderPath(CType(Parts(1), System.Environment.SpecialFolder)) & "\" & Parts.Item(0)
                FileCopy(SorceFileFullPath, DestFileFullPath)
            Catch ex As Exception
                Dim aaa As Exception = ex
            End Try
        End Sub

        Public Overrides Sub Remove(ByVal Argments As String)
            Try
                Dim Parts As ArrayList = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
                Dim DestFileFullPath As String = System.Environment.GetFolderPath(CType(Parts(1), System.Environment.SpecialFolder)) & "\" & Parts.Item(0)
                Kill(DestFileFullPath)
            Catch ex As Exception
                Dim aaa As Exception = ex
            End Try
        End Sub

    End Class

End Namespace
