' Grades a folder-rename exercise in the user's Documents folder. It takes two arguments: index 0
' is the name before renaming and index 1 is the name after. Setup guarantees the starting state,
' with the before folder present and the after folder absent. 判定 checks the reverse state, and
' Remove deletes both folders with their contents. Success is an empty string; otherwise one or
' two message lines.
Option Explicit On

Namespace Windows8
Public Class フォルダ名の変更
    Private m_フォルダ名の変更 As Boolean
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.フォルダ名の変更"
        m_ArgmentsPattern判定 = "ByVal Beforeフォルダ名 As String ,ByVal Afterフォルダ名 As String"
        m_ArgmentsPatternSetup = "ByVal Beforeフォルダ名 As String ,ByVal Afterフォルダ名 As String"
        m_ArgmentsPatternRemove = "ByVal Beforeフォルダ名 As String ,ByVal Afterフォルダ名 As String"

        ステージ.スライドc.Add(New スライド(0))
        m_フォルダ名の変更 = False

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
        Dim lstrArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
        Dim lstrBeforeフォルダ名 As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\" & lstrArgments(0)
        Dim lstrAfterフォルダ名 As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\" & lstrArgments(1)

        ' Setup creates the before folder only if it is missing, so existing contents are kept. It
        ' then clears the after name, so a leftover result from an earlier attempt cannot pass.
        If Dir(lstrBeforeフォルダ名, vbDirectory) = "" Then
            MkDir(lstrBeforeフォルダ名)
        End If
        If Dir(lstrAfterフォルダ名, vbDirectory) <> "" Then
            CommonCode.フォルダを根こそぎ削除(New System.IO.DirectoryInfo(lstrAfterフォルダ名))
        End If
    End Sub
    Public Overrides Sub Remove(ByVal Argments As String)
        Dim lstrArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternRemove)
        Dim lstrBeforeフォルダ名 As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\" & lstrArgments(0)
        Dim lstrAfterフォルダ名 As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\" & lstrArgments(1)

        If Dir(lstrBeforeフォルダ名, vbDirectory) <> "" Then
            CommonCode.フォルダを根こそぎ削除(New System.IO.DirectoryInfo(lstrBeforeフォルダ名))
        End If
        If Dir(lstrAfterフォルダ名, vbDirectory) <> "" Then
            CommonCode.フォルダを根こそぎ削除(New System.IO.DirectoryInfo(lstrAfterフォルダ名))
        End If
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim lstrArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
        Dim lstrBeforeフォルダ名 As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\" & lstrArgments(0)
        Dim lstrAfterフォルダ名 As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\" & lstrArgments(1)

        Dim lstrMessage As String = ""
        ' Both conditions must hold. With arguments A and B, renaming Documents\A to B passes.
        ' Creating B while A still exists fails, and so does deleting A without creating B.
        If Dir(lstrBeforeフォルダ名, vbDirectory) = "" AndAlso Dir(lstrAfterフォルダ名, vbDirectory) <> "" Then
        Else
            lstrMessage &= "フォルダ名の変更"
        End If

        ' A CabinetWClass window adds the close-window line, joined with vbCrLf only after an
        ' earlier failure.
        If API.指定したウィンドウクラスが起動しているか判定("CabinetWClass") Then
            If lstrMessage <> "" Then
                lstrMessage &= vbCrLf
            End If
            lstrMessage &= "フォルダウィンドウを閉じてください"
        End If

        Return lstrMessage
    End Function
End Class
End Namespace
