Imports ValraDex.UpdateSystemModule
Imports System.IO
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports ValraDex.DalrorioCloudService


''' <summary>
''' Shared entry points that fetch program files and per-subject files from the cloud service, save
''' them into local folders chosen by container name, and record the newest update time in the sync
''' log.
''' </summary>
Public Class Update

    ''' <summary>
    ''' Reads Subjects.ini and keeps the IDs of rows whose クラウド is null or False. It then updates
    ''' the program, then those subjects unless Dalrorio.クラウド製品 is set, and finally writes an
    ''' InstallLog. Any exception is shown in a system-modal message box and not rethrown.
    ''' </summary>
    Public Shared Sub Update(自動アップデート区分 As 自動アップデート区分)
        Try
            Dim SubjectIDList As New List(Of String)
            Dim SubjectsFilePath = GetTargetPath(Path.Target) + "\Subjects.ini"
            Dim ds As New DataSetSubjects
            Dim dt = ds.Tables("科目tbl")
            ' With no Subjects.ini the ID list stays empty. UpdateSubject then loops over nothing,
            ' but still shows its waiting form and, in 自動 or 準自動 mode, still makes one service
            ' call with an empty dictionary.
            If File.Exists(SubjectsFilePath) Then
                ds.ReadXml(SubjectsFilePath, XmlReadMode.IgnoreSchema)
                For Each dr In dt.Rows
                    ' The null test comes first through OrElse, so the comparison with False only
                    ' runs on a real value; rows with クラウド True are skipped.
                    If IsDBNull(dr("クラウド")) OrElse dr("クラウド") = False Then
                        SubjectIDList.Add(dr("科目ID"))
                    End If
                Next
            End If

            UpdateProgram(自動アップデート区分)
            If Not Dalrorio.クラウド製品 Then
                UpdateSubject(SubjectIDList.ToArray, 自動アップデート区分)
            End If

            Dim il As New InstallLog(True)
            il.InstallDateTime = Now
            ' The subject string comes from Dalrorio.科目c.SubjectID, not from the filtered
            ' SubjectIDList above.
            il.SubjectString = String.Join(",", Dalrorio.科目c.SubjectID)
            il.ProductID = ""
            il.Version = "CurrentVer " & Dalrorio.Version & " ProgramVer " & Dalrorio.ProgramVersion
            インストールログを記録する(il)
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace, MsgBoxStyle.SystemModal)
        End Try

    End Sub

    ''' <summary>
    ''' Update catches every exception itself, so RestartPath is launched with empty arguments even
    ''' when the update failed.
    ''' </summary>
    Public Shared Sub UpdateRestart(ByVal RestartPath As String, 自動アップデート区分 As 自動アップデート区分)
        Try
            Update(自動アップデート区分)

            プログラムを実行(RestartPath, "")
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace, MsgBoxStyle.SystemModal)
        End Try
    End Sub

    ''' <summary>
    ''' Asks the service for program entries in the way 自動アップデート区分 selects. It skips a fixed set of
    ''' executable, config, xml and storage-library names and downloads the rest as one batch. The
    ''' latest アップデート時刻 is logged only when the batch reports success.
    ''' </summary>
    Public Shared Sub UpdateProgram(自動アップデート区分 As 自動アップデート区分)
        Dim w As New WaitingForm
        w.TopMost = False
        w.Show()
        w.msg.Text = "Downloading：ProgramFiles"
        ' Refresh paints the form before the blocking service call, since the UI thread gets no
        ' chance to repaint until the call returns.
        w.Refresh()

        Dim ap As アップデート()
        Dim sc As New ServiceClientRun
        ' A ServiceClientRunException retries the call with no limit or delay. Any other exception
        ' closes the form and is rethrown, and success leaves through Exit Do.
        Do
            Try
                Select Case 自動アップデート区分
                    Case 自動アップデート区分.無効
                        ' 無効 asks Getアップデート for ProgramData with no subject since ProgramSyncTime.
                        ' The other two modes pass a one-entry dictionary keyed by an empty
                        ' string, holding the same time.
                        ap = sc.RunFunc3(AddressOf Service.Getアップデート, DalrorioCloudService.UpdateType.ProgramData, CStr(Nothing), Dalrorio.ProgramSyncTime, "")
                    Case 自動アップデート区分.自動
                        Dim idt As New Dictionary(Of String, Date?)
                        idt.Add("", Dalrorio.ProgramSyncTime)
                        ap = sc.RunFunc1(AddressOf Service.Get自動アップデート, idt, "")
                    Case 自動アップデート区分.準自動
                        Dim idt As New Dictionary(Of String, Date?)
                        idt.Add("", Dalrorio.ProgramSyncTime)
                        ap = sc.RunFunc1(AddressOf Service.Get準自動アップデート, idt, "")
                    Case Else
                        ' An unknown mode throws a plain Exception, which is not retried and
                        ' reaches the caller.
                        Throw New Exception("自動アップデート区分が無効です")
                End Select

            Catch ex As ServiceClientRunException
                Continue Do
            Catch ex As Exception
                w.Close()
                Throw ex
            End Try
            Exit Do
        Loop

        w.Close()
        If ap Is Nothing OrElse ap.Count = 0 Then
            'NOP
        Else
            Dim bfl As New List(Of BlobAndFile)
            For Each a In ap
                ' These names are never downloaded by this routine.
                If a.ブロブ名 = "ValraDex.exe" _
                  OrElse a.ブロブ名 = "ValraDex.exe.config" _
                  OrElse a.ブロブ名 = "ValraDex.xml" _
                  OrElse a.ブロブ名 = "DalrorioDeployment.exe" _
                  OrElse a.ブロブ名 = "DalrorioDeployment.exe.config" _
                  OrElse a.ブロブ名 = "DalrorioDeployment.xml" _
                  OrElse a.ブロブ名 = "Microsoft.WindowsAzure.StorageClient.dll" _
                Then
                    Continue For
                End If
                ' Resource blobs go into a language subfolder taken from the third dot-separated
                ' part. For example, "Dalrorio.resources.fr.dll" splits into
                ' {"Dalrorio","resources","fr","dll"} and is saved as
                ' <folder>\fr\Dalrorio.resources.dll.
                If a.ブロブ名.IndexOf("Dalrorio.resources") <> -1 Then
                    Dim span = a.ブロブ名.Split(New Char() {"."c})
                    Dim lang = span(2)
                    Dim langfolder = UpdateSystemModule.GetLocalFolderByContainerName(a.コンテナ名) + "\" + lang
                    If Not Directory.Exists(langfolder) Then
                        Directory.CreateDirectory(langfolder)
                    End If
                    bfl.Add(New BlobAndFile With {.containerUrl = blobUrl + a.コンテナ名, .blobName = a.ブロブ名, .localFolder = langfolder, .localFileName = "Dalrorio.resources.dll"})
                Else
                    bfl.Add(New BlobAndFile With {.containerUrl = blobUrl + a.コンテナ名, .blobName = a.ブロブ名, .localFolder = UpdateSystemModule.GetLocalFolderByContainerName(a.コンテナ名), .localFileName = a.ブロブ名})
                End If

            Next

            ' A batch that does not report success writes no sync log, so the earlier time stays
            ' in the log.
            If DownloadFileFromBlobAsync(bfl.ToArray) Then
                同期ログを記録する(UpdateType.ProgramData, "", ap.Select(Function(x) x.アップデート時刻).Max)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike Update, UpdateProgram does not catch its own exceptions, so the program at
    ''' RestartPath is launched only when the update did not throw.
    ''' </summary>
    Public Shared Sub UpdateProgramRestart(ByVal RestartPath As String, 自動アップデート区分 As 自動アップデート区分)
        Try
            UpdateProgram(自動アップデート区分)
            プログラムを実行(RestartPath, "")
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace, MsgBoxStyle.SystemModal)
        End Try
    End Sub

    ''' <summary>
    ''' In 自動 or 準自動 mode, one batch query covers all subjects, each keyed by its SubjectSyncTime,
    ''' and is filtered per subject in memory. In 無効 mode, each subject makes its own direct
    ''' queries. For every subject the steps run in order: deletions, data files, then question
    ''' data.
    ''' </summary>
    Private Shared Sub UpdateSubject(ByVal subjectID As String(),
                                     自動アップデート区分 As 自動アップデート区分)

        Dim w As New WaitingForm
        w.TopMost = False
        w.Show()
        w.msg.Text = "Downloading：Subject"
        w.Refresh()
        Dim ap1 As アップデート() = Nothing
        ' In 無効 mode ap1 stays Nothing, and only the direct Getアップデート calls below are used.
        If 自動アップデート区分 <> 自動アップデート区分.無効 Then
            Dim subject As New Dictionary(Of String, DateTime?)
            For Each id In subjectID
                Dim sb As 科目 = Dalrorio.科目c.FindBy科目ID(id)
                ' Dictionary.Add throws ArgumentException if subjectID holds the same ID twice.
                subject.Add(id, sb.SubjectSyncTime)
            Next
            Dim sc As New ServiceClientRun
            Do
                Try
                    If 自動アップデート区分 = 自動アップデート区分.自動 Then
                        ap1 = sc.RunFunc1(AddressOf Service.Get自動アップデート, subject, "")
                    ElseIf 自動アップデート区分 = 自動アップデート区分.準自動 Then
                        ap1 = sc.RunFunc1(AddressOf Service.Get準自動アップデート, subject, "")
                    End If

                Catch ex As ServiceClientRunException
                    Continue Do
                Catch ex As Exception
                    w.Close()
                    Throw ex
                End Try
                Exit Do
            Loop
        End If

        '  全ての科目についてループ
        For Each sc1 In subjectID

            Dim sb As 科目 = Dalrorio.科目c.FindBy科目ID(sc1)
            Dim SubjectSyncTime As Date? = sb.SubjectSyncTime '削除・データ・問題のどれも、この科目の前回の同期時刻以降を問い合わせる

            Dim sc As New ServiceClientRun
            ' The retry loop wraps the whole subject. A ServiceClientRunException at any step
            ' restarts it from the deletion check, so earlier deletions and downloads for that
            ' subject can run again.
            Do
                Try
                    ' 科目データ削除チェック
                    Dim ap3 As アップデート()
                    If 自動アップデート区分 <> 自動アップデート区分.無効 Then
                        ap3 = (From row In ap1
                              Where row.科目ID = sc1 AndAlso
                              row.アップデート区分 = アップデート区分.科目データ削除
                              Select row).ToArray()
                    Else
                        ap3 = sc.RunFunc3(AddressOf Service.Getアップデート, UpdateType.SubjectDataDelete, sc1, SubjectSyncTime, "")
                    End If

                    If Not ap3 Is Nothing AndAlso ap3.Count <> 0 Then
                        For Each a In ap3
                            w.msg.Text = "Deleting：" + vbCrLf + a.コンテナ名 + "：" + a.ブロブ名
                            w.Refresh()
                            ' Each deletion entry maps to the blob name inside the container's
                            ' local folder. Files that are already missing are ignored, and the
                            ' latest deletion time is then logged.
                            Dim localFile = UpdateSystemModule.GetLocalFolderByContainerName(a.コンテナ名) + "\" + a.ブロブ名
                            If File.Exists(localFile) Then
                                File.Delete(localFile)
                            End If
                        Next
                        同期ログを記録する(UpdateType.SubjectDataDelete, sc1, ap3.Select(Function(x) x.アップデート時刻).Max)
                    End If

                    ' 科目データダウンロードチェック
                    Dim ft As New List(Of Integer)
                    Dim ap4 As アップデート()
                    If 自動アップデート区分 <> 自動アップデート区分.無効 Then
                        ap4 = (From row In ap1
                                                 Where row.科目ID = sc1 AndAlso
                                                row.アップデート区分 = アップデート区分.科目データ
                                                 Select row).ToArray()

                    Else
                        ap4 = sc.RunFunc3(AddressOf Service.Getアップデート, UpdateType.SubjectData, sc1, SubjectSyncTime, "")

                    End If
                    If Not ap4 Is Nothing AndAlso ap4.Count <> 0 Then
                        ' ft gathers the IDs of data entries that have a deletion for the same
                        ' container and blob with a later time, so those files are not downloaded.
                        ' For example, with data at 10:00 and a deletion at 11:00 the data entry
                        ' is skipped, while data at 12:00 would still be downloaded.
                        For Each x In ap3
                            ft.AddRange((From row In ap4
                                        Where row.アップデート区分 = アップデート区分.科目データ AndAlso
                                            row.コンテナ名 = x.コンテナ名 AndAlso
                                            row.ブロブ名 = x.ブロブ名 AndAlso
                                            row.アップデート時刻 < x.アップデート時刻
                                        Select row.アップデートID).ToArray())
                        Next
                        For Each f In ap4
                            If Not ft.Contains(f.アップデートID) Then
                                w.msg.Text = "Downloading：" + vbCrLf + f.コンテナ名 + "：" + f.ブロブ名
                                w.Refresh()
                                ' Each remaining file is downloaded one at a time, with the
                                ' waiting form showing its container and blob name.
                                DownloadFileFromBlob(f.コンテナ名, f.ブロブ名, UpdateSystemModule.GetLocalFolderByContainerName(f.コンテナ名) + "\" + f.ブロブ名)
                            End If
                        Next
                        同期ログを記録する(UpdateType.SubjectData, sc1, ap4.Select(Function(x) x.アップデート時刻).Max)
                    End If

                    ' 科目問題ファイルチェックダウンロードチェック
                    If 自動アップデート区分 <> 自動アップデート区分.無効 Then
                        ap4 = (From row In ap1
                               Where row.科目ID = sc1 AndAlso
                              row.アップデート区分 = アップデート区分.問題データ
                               Select row).ToArray()

                    Else

                        ap4 = sc.RunFunc3(AddressOf Service.Getアップデート, UpdateType.QuestionData, sc1, SubjectSyncTime, "")

                    End If
                    ' Question entries are not fetched one file at a time. Any entry triggers a
                    ' fetch of the whole QuestionData for the subject, serialized to
                    ' <QuestionData_Target>\<id>.QuestionData.xml.
                    If Not ap4 Is Nothing AndAlso ap4.Count <> 0 Then
                        w.msg.Text = "Downloading：Question" + sc1
                        w.Refresh()
                        Dim qst = sc.RunFunc1(AddressOf Service.GetQuestionData, sc1, "")
                        DataContractシリアル化(Of QuestionData)(qst, GetTargetPath(Path.QuestionData_Target) + "\" + sc1 + ".QuestionData.xml")
                    End If
                    同期ログを記録する(UpdateType.QuestionData, sc1, ap4.Select(Function(x) x.アップデート時刻).Max)
                Catch ex As ServiceClientRunException
                    Continue Do
                Catch ex As Exception
                    w.Close()
                    Throw ex
                End Try
                Exit Do
            Loop
        Next
        ' The waiting form stays open across all subjects and is closed once at the end.
        w.Close()
    End Sub

End Class
