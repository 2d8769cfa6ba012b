' Grades a folder-creation exercise in the user's Documents folder, using the folder name given as
' the only argument. Setup and Remove both delete that folder together with its contents, so each
' attempt starts without it. 判定 returns an empty string once the folder exists and no Explorer
' folder window is open. Otherwise it returns the task name, the close-window request, or both on
' separate lines.
Option Explicit On

Namespace Windows8
Public Class フォルダの作成
    Private m_フォルダの作成 As Boolean
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.フォルダの作成"
        m_ArgmentsPattern判定 = "ByVal フォルダ名 As String"
        m_ArgmentsPatternSetup = "ByVal フォルダ名 As String"
        m_ArgmentsPatternRemove = "ByVal フォルダ名 As String"

        ステージ.スライドc.Add(New スライド(0))
        m_フォルダの作成 = False

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
        Dim lstrArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
        Dim lstrフォルダ As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\" & lstrArgments(0)

        ' Dir with vbDirectory returns an empty string when nothing matches, so the recursive
        ' delete runs only when the folder is really there.
        If Dir(lstrフォルダ, vbDirectory) <> "" Then
            CommonCode.フォルダを根こそぎ削除(New System.IO.DirectoryInfo(lstrフォルダ))
        End If
    End Sub
    Public Overrides Sub Remove(ByVal Argments As String)
        Dim lstrArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternRemove)
        Dim lstrFolder As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\" & lstrArgments(0)

        If Dir(lstrFolder, vbDirectory) <> "" Then
            CommonCode.フォルダを根こそぎ削除(New System.IO.DirectoryInfo(lstrFolder))
        End If
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim lstrArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
        Dim lstrfolder As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\" & lstrArgments(0)

        Dim lstrMessage As String = ""
        ' Passes as soon as the folder exists in Documents. Its contents are not checked.
        If Not System.IO.Directory.Exists(lstrfolder) Then
            lstrMessage &= "フォルダの作成"
        End If

        ' The close-window line is joined with vbCrLf only when the existence check already added
        ' text, so a full failure yields two lines.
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
