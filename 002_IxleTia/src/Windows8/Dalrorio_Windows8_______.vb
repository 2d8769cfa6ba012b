' Grades a file-deletion exercise: Setup places a named file in the user's Documents folder, and
' the learner must delete it. Setup, Remove and 判定 build the same Documents\name path from the
' single file-name argument. Setup first removes any existing copy, then fetches a fresh one from
' cloud storage or from the local resource folder. 判定 returns an empty string when the file is
' gone and no Explorer folder window is open. Remove deletes the file if it is still there.
Option Explicit On

Namespace Windows8
Public Class ファイルの削除
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.ファイルの削除"
        m_ArgmentsPattern判定 = "ByVal ファイル名 As String"
        m_ArgmentsPatternSetup = "ByVal ファイル名 As String"
        m_ArgmentsPatternRemove = "ByVal ファイル名 As String"

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
        Dim lstrArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
        Dim lstrファイル名 As String = lstrArgments(0)

        Dim lstrPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\" & lstrファイル名
        If Dir(lstrPath, vbNormal) <> "" Then
            Kill(lstrPath)
        End If

        ' In cloud mode a missing blob leaves Documents without the file, and download errors are
        ' shown in a message box and not rethrown.
        If Dalrorio.科目.クラウド = True Then
            Dim waitForm As New WaitingForm("イメージをダウンロードしています")
            waitForm.Show()
            waitForm.Refresh()
            If DalrorioCloud.BlobExists(DalrorioCloud.GetContainerName(DalrorioCloudContainerType.resource), lstrファイル名) = True Then
                Try
                    DalrorioCloud.DownloadFileWebClientSync(DalrorioCloudContainerType.resource, lstrファイル名, lstrPath)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
            End If
            waitForm.Close()
        Else
            FileCopy(Dalrorio.GetPath(DalrorioPath.Resource, "") & "\" & lstrファイル名, lstrPath)
        End If
    End Sub
    Public Overrides Sub Remove(ByVal Argments As String)
        Dim lstrArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
        Dim lstrファイル名 As String = lstrArgments(0)

        Dim lstrPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\" & lstrファイル名
        If Dir(lstrPath, vbNormal) <> "" Then
            Kill(lstrPath)
        End If
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim lstrArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
        Dim lstrファイル名 As String = lstrArgments(0)

        Dim lstrPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\" & lstrファイル名
        Dim lstrMessage As String = ""
        ' Any remaining copy in Documents fails the check. For example, if the learner moved the
        ' file elsewhere inside Documents' subfolders, this path is empty and the check still
        ' passes.
        If Dir(lstrPath, vbNormal) = "" Then
        Else
            lstrMessage &= "ファイルの削除"
        End If

        ' A CabinetWClass window adds the close-window line, preceded by vbCrLf only when the
        ' deletion check already failed.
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
