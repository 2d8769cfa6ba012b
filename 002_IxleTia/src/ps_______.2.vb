''' <summary>
''' Lets the operator pick recipients from the course's users and send each of them the same subject
''' and body as a separate mail. The Users list is shared state: the picker replaces it and the send
''' handler reads it. The label reflects whether Users is empty. Sending validates the input first,
''' then builds and sends one mail per user, retrying the service call when asked. It ends by
''' confirming and closing the dialog.
''' </summary>
Public Class ps任意メール送信

    Dim Users As New List(Of psService.利用者)

    Private Sub psメールメッセージ_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Icon = Dalrorio.DalrorioIcon

        DalrorioSettings.AllControls設定(Me, New Control() {txtSubject, txtBody}, False)
    End Sub

    Private Sub 宛先データバインド()

        ' Only the warning label's visibility is updated here; an empty selection shows it and any
        ' recipient hides it.
        If Users Is Nothing OrElse Users.Count = 0 Then
            lbl宛先が指定されていません.Visible = True
            Return
        End If

        lbl宛先が指定されていません.Visible = False

    End Sub

    Private Sub btn宛先_Click(sender As Object, e As EventArgs) Handles btn宛先.Click

        Using picker As New ps選択
        With picker
            .ck後で登録する.Visible = False

            With .lv選択
                .MultiSelect = True
                .Columns.Clear()
                ' A zero-width first column hides the user ID while keeping it as the item text,
                ' which the OK branch parses back to find each chosen user.
                .Columns.Add(CommonCode.GetResourceString("r161119175231184", "IxleTia.LocalizeResourceString"), 0, HorizontalAlignment.Left)
                .Columns.Add(CommonCode.GetResourceString("r161119163052566", "IxleTia.LocalizeResourceString"), 200, HorizontalAlignment.Left)
            End With
            .Text = CommonCode.GetResourceString("r161121114357218", "IxleTia.LocalizeResourceString")
            .lblMsg.Text = CommonCode.GetResourceString("r161121114422138", "IxleTia.LocalizeResourceString") + "（" + CommonCode.GetResourceString("r161120085716849", "IxleTia.LocalizeResourceString") + "）" + vbCrLf + "（" + CommonCode.GetResourceString("r161120100147489", "IxleTia.LocalizeResourceString") + "）"

            For Each joiner In ps管理ツール.コース利用者c

                Dim item = New ListViewItem(CStr(joiner.利用者ID))
                Dim sub1 = New ListViewItem.ListViewSubItem(item, joiner.利用者名)
                item.SubItems.Add(sub1)

                ' Recipients already chosen come up preselected, so reopening the picker keeps the
                ' earlier choice.
                If (Me.Users.Select(Function(x) x.利用者ID).ToArray.Contains(joiner.利用者ID)) Then
                    item.Selected = True
                End If


                .lv選択.Items.Add(item)

            Next

            If .ShowDialog() = DialogResult.OK Then
                ' The new selection replaces the old one rather than adding to it. Confirming with
                ' nothing selected leaves Users empty and shows the warning label.
                Users.Clear()
                For Each item As ListViewItem In .lv選択.SelectedItems
                    Users.Add(ps管理ツール.コース利用者c.Where(Function(x) x.利用者ID = CDbl(item.Text)).FirstOrDefault)
                Next

                Call 宛先データバインド()
            End If

        End With
        End Using
    End Sub


    Private Async Sub btn送信_Click(sender As Object, e As EventArgs) Handles btn送信.Click

        ' The checks run in order (recipients, then subject, then body). Only the first failing
        ' check shows its message before the send stops.
        If Users Is Nothing OrElse Users.Count = 0 Then
            MsgBox(CommonCode.GetResourceString("r161121114557250", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If

        If txtSubject.Text = "" Then
            MsgBox(CommonCode.GetResourceString("r161120163253824", "IxleTia.LocalizeResourceString"), MsgBoxStyle.Information)
            Exit Sub
        End If

        If txtBody.Text = "" Then
            MsgBox(CommonCode.GetResourceString("r161120163306769", "IxleTia.LocalizeResourceString"), MsgBoxStyle.Information)
            Exit Sub
        End If

        ' One message object is reused for every recipient, and a separate mail is built around it
        ' for each user.
        Dim message As New psService.メールメッセージ()
        message.Subject = Me.txtSubject.Text
        message.Body = Me.txtBody.Text

        For Each user As psService.利用者 In Me.Users
            'send mail
            Dim umail = psApp.GetSupportMail(psApp.スクール, ps管理ツール.コース, user, {psApp.管理者}, Nothing, message, Nothing)

            ' A user for whom no mail can be built is skipped silently, and the loop moves on to
            ' the next recipient.
            If umail Is Nothing Then
                Continue For
            End If

            Dim runner = New ServiceClientRun()

            Do : Try

                Await runner.RunSub4Async(Of psService.InfomationOfMail, Boolean, Boolean, String)(
                     AddressOf psApp.Service.SendMailWithDotNetAsync, umail,
                     True, True, "", "")
                Exit Do

            Catch ex As ServiceClientRunException
                ' ServiceClientRun asks for another attempt, so this recipient is sent again, while
                ' any other exception (the user cancelled) ends the loop before the confirmation.
            Catch ex As Exception
                Throw ex
            End Try : Loop

        Next

        MsgBox(CommonCode.GetResourceString("r161119170058066", "IxleTia.LocalizeResourceString"))
        ' Setting DialogResult closes the form when it was opened with ShowDialog, returning OK to
        ' the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub


End Class
