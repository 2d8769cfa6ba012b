' ps運用ツール (operator tool), administrator tab (管理者登録): update and deletion, renewal of the
' usage term, the staff's registration-date change and the administrators' login data by mail.
Partial Public Class ps運用ツール

    ''' <summary>
    ''' Each selected row's text, the 管理者ID as a string, is matched to its entry in 管理者c, in the
    ''' order of SelectedItems. Every listed row must therefore have an entry in 管理者c.
    ''' </summary>
    Private ReadOnly Property 選択管理者c As psService.管理者()
        Get
            Return lv管理者a.SelectedItems.Cast(Of ListViewItem).Select(Function(i) 管理者c.First(Function(x) CStr(x.管理者ID) = i.Text)).ToArray
        End Get
    End Property

    ''' <summary>
    ''' Shared guard for the tab's actions: with no row selected it shows the message and returns
    ''' False, so callers just exit.
    ''' </summary>
    Private Function 管理者を選択している() As Boolean
        If lv管理者a.SelectedItems.Count <> 0 Then Return True
        MsgBox(GetResourceString("r161119155730609", "IxleTia.LocalizeResourceString"))
        Return False
    End Function

    ''' <summary>Sends the administrators (UpdateAdministrators, units of 50) and lists them again.</summary>
    Private Sub 管理者更新(ByVal 管理者s As psService.管理者(), ByVal msg As String)
        ' Each index p of Units is sent as one call, so a large selection becomes several
        ' UpdateAdministrators requests.
        Dim aClient As New ServiceClientRunUnits(Of psService.管理者)(管理者s, 50)
        For p = 0 To aClient.Units.Length - 1
            ' A unit that fails with ServiceClientRunException is sent again, so the loop moves on
            ' to the next unit only when the current one succeeded.
            Do : Try
                    aClient.RunUnits(AddressOf psApp.Service.UpdateAdministrators, p, msg)
                    Exit Do
                Catch ex As ServiceClientRunException
                End Try : Loop
        Next
        ' Rebinding clears the list. The selected IDs are taken first and then re-selected by
        ' matching text, so the operator keeps the same rows selected.
        Dim 選択 = lv管理者a.SelectedItems.Cast(Of ListViewItem).Select(Function(x) x.Text).ToArray
        lv管理者a_データバインド()
        For Each item As ListViewItem In lv管理者a.Items
            item.Selected = 選択.Contains(item.Text)
        Next
    End Sub

    ''' <summary>Name, login ID (unused by any other administrator or user) and type of the selected administrator.</summary>
    Private Sub btn更新a_Click(sender As Object, e As EventArgs) Handles btn更新a.Click
        If Not 管理者を選択している() Then Exit Sub
        ' Only the first selected administrator is edited, even when several are selected.
        Dim admin = 選択管理者c(0)
        Dim ログインID = txt管理者ログインIDa.Text
        If txt管理者名a.Text = "" Then MsgBox(GetResourceString("r161119163618865", "IxleTia.LocalizeResourceString")) : Exit Sub
        If ログインID = "" Then MsgBox(GetResourceString("r161119163449103", "IxleTia.LocalizeResourceString")) : Exit Sub
        ' The uniqueness checks run only when the login ID changed, so saving an unchanged ID
        ' never trips over its own entry.
        If ログインID <> admin.管理者ログインID Then
            ' LCase makes the reserved name match in any letter case, e.g. "Administrator" is
            ' refused as well.
            If LCase(ログインID) = "administrator" Then MsgBox(GetResourceString("r161122134151513", "IxleTia.LocalizeResourceString")) : Exit Sub
            Dim sc As New ServiceClientRun
            Dim 既存管理者 As Integer?, 既存利用者 As Integer?
            ' Both look-ups share one retry block, so a failure in the second repeats the first as
            ' well. A value with HasValue means the ID is already held by an administrator or a
            ' user.
            Do : Try
                    既存管理者 = sc.RunFunc2(Of String, String, Integer?)(AddressOf psApp.Service.GetAdminIDByLoginID, psApp.スクールID, ログインID, "")
                    既存利用者 = sc.RunFunc2(Of String, String, Integer?)(AddressOf psApp.Service.GetUserIDByLoginID, psApp.スクールID, ログインID, "")
                    Exit Do
                Catch ex As ServiceClientRunException
                End Try : Loop
            If 既存管理者.HasValue Then MsgBox(GetResourceString("r161122134211863", "IxleTia.LocalizeResourceString")) : Exit Sub
            If 既存利用者.HasValue Then MsgBox(GetResourceString("r161122134226425", "IxleTia.LocalizeResourceString")) : Exit Sub
        End If
        ' The fields are written only after every check passed, so a refused edit leaves the
        ' administrator unchanged.
        admin.管理者ログインID = ログインID
        admin.管理者名 = txt管理者名a.Text
        ' The combo's SelectedIndex is stored as the type code, so the combo items must stay in
        ' the order of the 管理者区分 values.
        admin.管理者区分 = cmb管理者区分a.SelectedIndex
        管理者更新({admin}, GetResourceString("r161119165036236", "IxleTia.LocalizeResourceString"))
    End Sub

    ''' <summary>The selected administrators and their course links.</summary>
    Private Sub btn削除a_Click(sender As Object, e As EventArgs) Handles btn削除a.Click, menu削除a.Click
        If Not 管理者を選択している() Then Exit Sub
        If MsgBox("選択した管理者（" & lv管理者a.SelectedItems.Count & "人）を削除します。よろしいですか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        ' The IDs are kept so that, after the server deletion, the same set filters the local
        ' administrator list and the course links without reading them again.
        Dim 管理者ID = 選択管理者c.Select(Function(x) x.管理者ID).ToArray
        ' The deletion is sent in units of 50 IDs. A failing unit is retried before the next one
        ' is sent.
        Dim aClient As New ServiceClientRunUnits(Of Integer)(管理者ID, 50)
        For p = 0 To aClient.Units.Length - 1
            Do : Try
                    aClient.RunUnits(AddressOf psApp.Service.DeleteAdministrators, p, GetResourceString("r161120054703795", "IxleTia.LocalizeResourceString"))
                    Exit Do
                Catch ex As ServiceClientRunException
                End Try : Loop
        Next
        管理者c = 管理者c.Where(Function(x) Not 管理者ID.Contains(x.管理者ID)).ToArray
        コース管理者c = コース管理者c.Where(Function(x) Not 管理者ID.Contains(x.管理者ID)).ToArray
        ' The list is rebound from the filtered 管理者c.
        lv管理者a_データバインド()
    End Sub

    Private Sub menu利用期限継続a_Click(sender As Object, e As EventArgs) Handles menu利用期限継続a.Click
        ' Renewal is refused when the school's 利用期限継続有効 is off, and a Nothing value counts as off.
        If Not psApp.スクール.利用期限継続有効.GetValueOrDefault Then MsgBox("このスクールでは利用期限継続を利用できません。") : Exit Sub
        管理者利用期限継続()
    End Sub

    ''' <summary>
    ''' The staff entry has no check of 利用期限継続有効 and renews with the default path.
    ''' </summary>
    Private Sub menu利用期限継続a_staff_Click(sender As Object, e As EventArgs) Handles menu利用期限継続a_staff.Click
        管理者利用期限継続()
    End Sub

    ''' <summary>Staff: the renewal from before PS利用権 grants, the registration date a year on whatever the school's 利用期限有効.</summary>
    Private Sub menu利用期限継続a_staff_old_Click(sender As Object, e As EventArgs) Handles menu利用期限継続a_staff_old.Click
        管理者利用期限継続(True)
    End Sub

    ''' <summary>
    ''' With 利用期限有効 a PS利用権 grant adds its months to each administrator; otherwise the registration
    ''' date moves a year on (always, 登録日で継続; Get利用者管理者継続ログFrom管理者); logged in 利用者管理者登録ログ.
    ''' </summary>
    Private Sub 管理者利用期限継続(Optional ByVal 登録日で継続 As Boolean = False)
        If Not 管理者を選択している() Then Exit Sub
        Dim c = 選択管理者c
        Dim 利用権 As psService.PS利用権 = Nothing
        ' The grant path is used only when the school has 利用期限有効 and no registration-date renewal
        ' was asked for. Every other case gets a plain confirmation instead.
        If psApp.スクール.利用期限有効.GetValueOrDefault AndAlso Not 登録日で継続 Then
            Dim 表 As String = ""
            利用権 = PS利用権チェック(c.Length, 表)
            If 利用権 Is Nothing Then
                ' "Cancel" means the operator already declined the grant's confirmation, so no
                ' further message is shown.
                If 表 <> "Cancel" Then MsgBox(表)
                Exit Sub
            End If
        ElseIf MsgBox("選択した管理者（" & c.Length & "人）の利用期限を継続します。よろしいですか？", vbOKCancel) <> MsgBoxResult.Ok Then
            Exit Sub
        End If
        ' Without a grant the month count passed on is 0 (利用権?.利用月数 is Nothing). Select keeps the
        ' order, so ログc(i) belongs to c(i).
        Dim ログc = c.Select(Function(a) Get利用者管理者継続ログFrom管理者(a, If(利用権?.利用月数, 0), 登録日で継続)).ToArray
        For i = 0 To c.Length - 1
            c(i).登録日 = ログc(i).継続後登録日
            c(i).利用月数 = ログc(i).継続後利用月数
        Next
        管理者更新(c, GetResourceString("r161119165036236", "IxleTia.LocalizeResourceString"))
        ' Uses are recorded and the grant list is redrawn only on the grant path.
        If 利用権 IsNot Nothing Then
            PS利用済登録For管理者(利用権, c, "継続")
            lvPS利用権_バインド()
        End If
        利用者管理者登録ログを追加(ログc)
    End Sub

    ''' <summary>Staff: the selected administrators' registration date.</summary>
    Private Sub menu登録日変更a_staff_Click(sender As Object, e As EventArgs) Handles menu登録日変更a_staff.Click
        If Not 管理者を選択している() Then Exit Sub
        ' The prompt is prefilled with the first selected administrator's date. The one date
        ' entered is then given to every selected administrator.
        Dim 日付 = 登録日入力(選択管理者c(0).登録日)
        ' Nothing means the dialog was cancelled or the text was not a date, and then nothing
        ' changes.
        If 日付 Is Nothing Then Exit Sub
        Dim c = 選択管理者c
        For Each a In c
            a.登録日 = 日付
        Next
        管理者更新(c, GetResourceString("r161119165036236", "IxleTia.LocalizeResourceString"))
    End Sub

    ''' <summary>A date typed by the staff (Nothing when cancelled or not a date), kept in UTC.</summary>
    Private Function 登録日入力(ByVal 現在 As Date?) As Date?
        ' The current value is shown in local time. A cancelled InputBox returns an empty string,
        ' which TryParse rejects, so cancel yields Nothing.
        Dim s = InputBox("登録日（yyyy/MM/dd）", Text, If(現在.HasValue, 現在.Value.ToLocalTime.ToString("yyyy/MM/dd"), ""))
        Dim d As Date
        If Not Date.TryParse(s, d) Then Return Nothing
        ' The parsed value has no kind and is taken as local midnight. In a UTC+9 zone it is
        ' stored as 15:00 UTC of the previous day.
        Return d.ToUniversalTime
    End Function

    ''' <summary>Each selected administrator with a mail address gets the school ID, login ID and password.</summary>
    Private Sub menu管理者情報をメールで送信_Click(sender As Object, e As EventArgs) Handles menu管理者情報をメールで送信.Click
        If Not 管理者を選択している() Then Exit Sub
        ' Only the first address decides whether an administrator gets mail. The second address is
        ' used only as Cc.
        Dim 宛先あり = 選択管理者c.Where(Function(x) x.管理者メールアドレス1 <> "").ToArray
        If 宛先あり.Length = 0 Then MsgBox("メールアドレスが登録されている管理者を選択してください。") : Exit Sub
        If MsgBox(宛先あり.Length & "人の管理者に管理者情報をメールで送信します。よろしいですか？", vbOKCancel) <> MsgBoxResult.Ok Then Exit Sub
        Dim sc As New ServiceClientRun
        For Each a In 宛先あり
            ' Cc is an empty array when there is no second address. An empty password is replaced
            ' in the body by a note to set it at first login.
            Dim mail As New psService.InfomationOfMail With {
                .To_ = {a.管理者メールアドレス1}, .Cc = If(a.管理者メールアドレス2 <> "", {a.管理者メールアドレス2}, {}),
                .Subject = "ナレロープレミアムシステム 管理者情報",
                .Body = psApp.スクール.スクール名 & vbCrLf & a.管理者名 & " 様" & vbCrLf & vbCrLf &
                        "スクールID：" & psApp.スクールID & vbCrLf & "ログインID：" & a.管理者ログインID & vbCrLf &
                        "パスワード：" & If(a.管理者パスワード = "", "（未設定：最初のログインで設定してください）", a.管理者パスワード) & vbCrLf}
            ' Each mail is retried until it is sent, so the next administrator is mailed only
            ' after the current mail succeeded.
            Do : Try
                    sc.RunSub4(Of psService.InfomationOfMail, Boolean, Boolean, String)(AddressOf psApp.Service.SendMailWithDotNet, mail, True, True, "", "メールを送信しています")
                    Exit Do
                Catch ex As ServiceClientRunException
                End Try : Loop
        Next
        ' This is reached only after every mail was sent.
        MsgBox("メールを送信しました。")
    End Sub

End Class
