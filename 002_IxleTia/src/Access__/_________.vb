' Checks whether the open Access database's full name matches a file name placed in the default
' folder, and reports the open file's name for inspection. The constructor sets the ID, the
' argument pattern and a remark on the base class fields. Both 判定 and 判定検査 parse their input with
' GetArgments using that same one-argument pattern.
Namespace Access基準
Public Class データベース_名前
    Inherits IxleTia.Office基準

    ''' <summary>
    ''' データベース_名前
    ''' </summary>
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.new(Office構造)

        m_Office基準ID = "データベース_名前"
        m_ArgmentsPattern判定 = "ByVal 名前 As String"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = "既定のフォルダ内を検索する"
    End Sub

    ''' <summary>
    ''' 判定をする
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim mArgments = GetArgments(Argments, m_ArgmentsPattern判定)
            ' The comparison is exact string equality, e.g. with default folder "D" and 名前
            ' "a.accdb" only a database named "D\a.accdb" returns True.
            Return App.CurrentDb.Name = Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") & "\" & mArgments(0)

        Catch ex As Exception
            ' Any exception, such as no open database or a malformed argument string, yields False
            ' instead of propagating.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 判定検査をする
    ''' </summary>
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Dim mResult As String

        Try
            Dim mArgments = GetArgments(Argments, m_ArgmentsPattern判定)
            ' Reports only the file-name part, not the folder, so it shows what is open rather
            ' than the full path 判定 compares.
            mResult = System.IO.Path.GetFileName(App.CurrentDb.Name)
            Return Get判定検査(Argments, mResult)

        Catch ex As Exception
            ' On failure the exception message takes the place of the file name in the report.
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App As Microsoft.Office.Interop.Access.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

    Private ReadOnly Property Access操作 As Access操作
        Get
            Return Dalrorio.App構造.App操作
        End Get
    End Property

End Class
End Namespace
