' Places an image file in the user's My Pictures folder for a PowerPoint exercise and deletes it
' again afterwards. Setup and Remove each parse their argument string with CommonCode.GetArgments
' and use the first part as a bare file name. When Dalrorio.科目.クラウド is set, Setup takes the file
' from cloud blob storage; otherwise it copies it from the local resource folder. Remove only
' deletes the file. Every exception is caught and dropped, so the caller never sees a failure.
Namespace PowerPoint設定
    Public Class 画像
        Inherits Office設定

        Public Sub New(Office構造 As IxleTia.PowerPoint構造)
            MyBase.New(Office構造)
            m_Office設定ID = "画像"
            m_ArgmentsPatternSetup = "ByVal 画像ファイル名 As String"
            m_ArgmentsPatternRemove = "ByVal 画像ファイル名 As String"
            m_ArgmentsPatternSetupRemove = ""
        End Sub

        Public Overrides Sub Setup(ByVal Argments As String)
            Try
                Dim Parts As ArrayList = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
                Dim SorceFileFullPath As String
                ' The destination keeps the source file name, joined with a backslash, so Parts(0)
                ' must be a plain name such as sample.png rather than a path.
                Dim DestFileFullPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyPictures) & "\" & Parts.Item(0)
                If Dalrorio.科目.クラウド Then
                    Dim Waiting As New WaitingForm("イメージをダウンロードしています")
                    Waiting.Show()
                    Try
                    ' Refresh makes the waiting form paint before the synchronous download blocks
                    ' the UI thread.
                    Waiting.Refresh()
                    ' The download runs only when the blob exists in the resource container;
                    ' otherwise nothing is copied and no message appears.
                    If DalrorioCloud.BlobExists(DalrorioCloud.GetContainerName(DalrorioCloudContainerType.resource), Parts(0)) Then
                        Try
                            DalrorioCloud.DownloadFileWebClientSync(DalrorioCloudContainerType.resource, Parts(0), DestFileFullPath)
                        Catch ex As Exception
                            Dim aaa As Exception = ex
                        End Try
                    End If
                    Finally
                    ' The waiting form is closed in Finally, so it disappears even when the
                    ' existence check throws.
                    Waiting.Close()
                    End Try
                Else
                    SorceFileFullPath = Dalrorio.GetPath(DalrorioPath.Resource, "") & "\" & Parts.Item(0)
                    FileCopy(SorceFileFullPath, DestFileFullPath)
                End If
            Catch ex As Exception
                Dim aaa As Exception = ex
            End Try
        End Sub

        Public Overrides Sub Remove(ByVal Argments As String)
            Try
                Dim Parts As ArrayList = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
                Dim DestFileFullPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyPictures) & "\" & Parts.Item(0)
                Kill(DestFileFullPath)
            Catch ex As Exception
                Dim aaa As Exception = ex
            End Try
        End Sub

    End Class

End Namespace
