' Grades a file-copy exercise: Setup puts a named file in the user's Documents folder, and the
' learner copies it to the Desktop. Setup, Remove and 判定 build the same Documents\name and
' Desktop\name paths from the single file-name argument. Setup clears both paths, then fetches the
' file from cloud storage or copies it from the local resource folder. 判定 needs the file in both
' places at once, which separates a copy from a move. Remove deletes both copies.
Option Explicit On

Namespace Windows8
Public Class ファイルのコピー
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.ファイルのコピー"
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
        Dim lstrDesktop As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) & "\" & lstrファイル名

        If Dir(lstrPath, vbNormal) <> "" Then
            Kill(lstrPath)
        End If
        ' Removing a leftover Desktop copy matters here, because its presence is half of the pass
        ' condition in 判定.
        If Dir(lstrDesktop, vbNormal) <> "" Then
            Kill(lstrDesktop)
        End If

        ' In cloud mode the download writes to Documents under the waiting form. If the blob is
        ' missing, nothing is written. Errors appear in a message box and do not stop Setup.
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
            ' Outside cloud mode the file comes from the local resource folder and is copied into
            ' Documents only; the Desktop stays empty until the learner acts.
            FileCopy(Dalrorio.GetPath(DalrorioPath.Resource, "") & "\" & lstrファイル名, lstrPath)
        End If
    End Sub
    Public Overrides Sub Remove(ByVal Argments As String)
        Dim lstrArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
        Dim lstrファイル名 As String = lstrArgments(0)

        Dim lstrPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\" & lstrファイル名
        Dim lstrDesktop As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) & "\" & lstrファイル名

        If Dir(lstrPath, vbNormal) <> "" Then
            Kill(lstrPath)
        End If
        If Dir(lstrDesktop, vbNormal) <> "" Then
            Kill(lstrDesktop)
        End If
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim lstrArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
        Dim lstrファイル名 As String = lstrArgments(0)

        Dim lstrPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\" & lstrファイル名
        Dim lstrDesktop As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) & "\" & lstrファイル名

        Dim lstrMessage As String = ""
        ' Fails when either copy is missing. For example, moving the file leaves Documents empty
        ' and fails, while copying leaves both paths filled and passes.
        If Dir(lstrPath, vbNormal) = "" OrElse Dir(lstrDesktop, vbNormal) = "" Then
            lstrMessage &= "ファイルのコピー"
        End If

        ' A CabinetWClass window adds the close-window line, preceded by vbCrLf only when the copy
        ' check already failed.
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
