' Checks that a folder under My Documents has been renamed from one given name to another, and
' that the folder window has been closed. Setup makes sure the old name exists and the new name
' does not. Remove deletes both. 判定 builds a message listing what is still undone, and returns an
' empty string when none remain.
Imports System.IO

Imports IxleTia.MSOffice
Namespace WindowsVista
Public Class フォルダ名の変更

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "WindowsVista.フォルダ名の変更"
        MyBase.m_ArgmentsPattern判定 = "ByVal Beforeフォルダ名 As String ,ByVal Afterフォルダ名 As String"
        MyBase.m_ArgmentsPatternSetup = "ByVal Beforeフォルダ名 As String ,ByVal Afterフォルダ名 As String"
        MyBase.m_ArgmentsPatternRemove = "ByVal Beforeフォルダ名 As String ,ByVal Afterフォルダ名 As String"

        ステージ.スライドc.Add(New スライド(0))

        m_フォルダ名の変更 = False

        ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Private m_フォルダ名の変更 As Boolean
    Public Overrides Sub Setup(ByVal Argments As String)

        ' Args(0) is the old folder name and Args(1) the new one; both are resolved under
        ' Documents.
        Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPatternSetup)

        Dim Before As String = _
            Environment.GetFolderPath( _
            Environment.SpecialFolder.MyDocuments) & "\" & _
            Args(0)
        Dim After As String = _
            Environment.GetFolderPath( _
            Environment.SpecialFolder.MyDocuments) & "\" & _
            Args(1)


        'directory作成
        If Dir(Before, FileAttribute.Directory) = "" Then
            ' The folder is created only when missing, so an existing folder keeps its contents.
            MkDir(Before)
        End If

        ' The new name is removed beforehand, so its folder can only come from renaming the old
        ' one.
        If Dir(After, FileAttribute.Directory) <> "" Then
            CommonCode.フォルダを根こそぎ削除(New DirectoryInfo(After))
        End If

    End Sub
    Public Overrides Sub Remove(ByVal Argments As String)

        Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPatternRemove)

        Dim Before As String = _
            Environment.GetFolderPath( _
            Environment.SpecialFolder.MyDocuments) & "\" & _
            Args(0)
        Dim After As String = _
            Environment.GetFolderPath( _
            Environment.SpecialFolder.MyDocuments) & "\" & _
            Args(1)


        ' Both names are deleted with all their contents, leaving neither folder behind after a
        ' run.
        If Dir(Before, FileAttribute.Directory) <> "" Then
            CommonCode.フォルダを根こそぎ削除(New DirectoryInfo(Before))
        End If

        If Dir(After, FileAttribute.Directory) <> "" Then
            CommonCode.フォルダを根こそぎ削除(New DirectoryInfo(After))
        End If

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String


        Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

        Dim Before As String = _
            Environment.GetFolderPath( _
            Environment.SpecialFolder.MyDocuments) & "\" & _
            Args(0)
        Dim After As String = _
            Environment.GetFolderPath( _
            Environment.SpecialFolder.MyDocuments) & "\" & _
            Args(1)

        Dim Ret As String = ""

        ' The empty Then branch passes only when the old name is gone and the new name exists. For
        ' example, making a new folder while keeping the old one still adds "フォルダ名の変更".
        If Dir(Before, FileAttribute.Directory) = "" AndAlso _
            Dir(After, FileAttribute.Directory) <> "" Then
        Else
            Ret += "フォルダ名の変更"
        End If

        ' The close-window message is appended after any rename message, separated by a line
        ' break.
        If 指定したウィンドウクラスが起動しているか判定("CabinetWClass") = True Then
            If Ret <> "" Then
                Ret += vbCrLf
            End If
            Ret += "フォルダウィンドウを閉じてください"
        End If

        Return Ret

    End Function

End Class
End Namespace
