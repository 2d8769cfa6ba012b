' Runs a file-move exercise: Setup puts a named file in the user's Documents folder, the learner
' moves it to the Desktop, and 判定 grades the result. Setup, Remove and 判定 each build the same two
' paths from the single file-name argument, Documents\name and Desktop\name, so they agree on
' where to look. 判定 returns an empty string on success and otherwise one or two message lines.
' Remove deletes whichever copies remain.
Option Explicit On

Namespace Windows8
Public Class ファイルの移動
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.ファイルの移動"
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
        ' Both locations are cleared before staging, so a file left on the Desktop by an earlier
        ' run cannot make 判定 pass before the learner acts.
        If Dir(lstrPath, vbNormal) <> "" Then
            Kill(lstrPath)
        End If
        If Dir(lstrDesktop, vbNormal) <> "" Then
            Kill(lstrDesktop)
        End If

        ' In cloud mode the file is downloaded straight into Documents while a waiting form is
        ' shown. If the blob is not found, nothing is written. A failed download is reported in a
        ' message box and not rethrown, so Setup still returns.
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
            ' Outside cloud mode the file is copied from the local resource folder to the same
            ' Documents path.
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
        ' Passes only when the file is absent from Documents and present on the Desktop. For
        ' example, a copy in both places, or a file still only in Documents, falls into the Else
        ' branch and adds the failure text.
        If Dir(lstrPath, vbNormal) = "" AndAlso Dir(lstrDesktop, vbNormal) <> "" Then
        Else
            lstrMessage &= "ファイルの移動"
        End If

        ' An open Explorer folder window (class CabinetWClass) adds a second line. vbCrLf is
        ' inserted only when the first check already failed, so a result can be empty, one line or
        ' two lines.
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
