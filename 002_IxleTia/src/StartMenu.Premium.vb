' The start menu's premium and staff items of the staff-tool part: PS利用権, access management of
' every school, the co-op login, study-time data, the custom-subject tool and the survey; and the staff-login
' item's check mark, which shows the setting kept for the next start.
Imports IxleTia.psService

Partial Public Class frm_スタートメニュー

    ''' <summary>
    ''' The check mark is read from psApp.スタッフログイン each time the menu opens, so it shows any change
    ''' made to that setting since the menu was last opened.
    ''' </summary>
    Private Sub menuPSスタッフ専用_DropDownOpening(sender As Object, e As EventArgs) Handles menuPSスタッフ専用.DropDownOpening
        menuスタッフログイン.Checked = psApp.スタッフログイン
    End Sub

    Private Sub menuPS利用権_Click(sender As Object, e As EventArgs) Handles menuPS利用権.Click
        Call New psPS利用権().ShowDialog(Me)
    End Sub

    Private Sub menuアクセス管理_すべてのスクール_Click(sender As Object, e As EventArgs) Handles menuアクセス管理_すべてのスクール.Click
        Call New psアクセス管理(Nothing).ShowDialog(Me)
    End Sub

    ''' <summary>The login logs, as the staff tool's ログインログ lists them (the latest of every school).</summary>
    Private Sub menu研究開発_prirelia_ログインログ_Click(sender As Object, e As EventArgs) Handles menu研究開発_prirelia_ログインログ.Click
        Call New psログインログ(Nothing).ShowDialog(Me)
    End Sub

    Private Sub menu学習時間データ取得_Click(sender As Object, e As EventArgs) Handles menu学習時間データ取得.Click
        Call New ps学習時間データ().ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' A co-op staff member logs in (Get大学生協スタッフByログインID, then the password) and reaches the co-op
    ''' menu, whose tools read Dalrorio.CATManager.大学生協スタッフ.
    ''' </summary>
    Private Sub menu大学生協ログイン_Click(sender As Object, e As EventArgs) Handles menu大学生協ログイン.Click
        Dim dlg As New ps大学生協ログイン
        ' Closing or cancelling the login leaves Dalrorio.CATManager.大学生協スタッフ as it was, and the
        ' co-op menu is not opened.
        If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' This is set before the co-op menu opens so that its tools see this staff member; nothing
        ' here clears it after the menu closes.
        Dalrorio.CATManager.大学生協スタッフ = dlg.大学生協スタッフ
        Call New ps大学生協メインメニュー().ShowDialog(Me)
    End Sub

    ''' <summary>The administration tool opened on its custom-subject page, refused as 管理ツール refuses.</summary>
    Private Sub menuカスタム科目管理ツール_Click(sender As Object, e As EventArgs) Handles menuカスタム科目管理ツール.Click
        ' OrElse stops at the first true test, so psApp.コース is never dereferenced when it is
        ' Nothing. No admin rights, no course, or a dummy course all stop with the same message.
        If psApp.コース管理者c.Length = 0 OrElse psApp.コース Is Nothing OrElse psApp.コース.ダミーかどうか Then
            MsgBox(CommonCode.GetResourceString("r161116105545453", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If
        Dim tool As New ps管理ツール({psApp.コース.コースID}, Nothing, False)
        ' The tab is selected through its parent TabControl before the dialog is shown, so the
        ' tool opens on the custom-subject page.
        DirectCast(tool.tpカスタム科目.Parent, TabControl).SelectedTab = tool.tpカスタム科目
        tool.ShowDialog()
    End Sub

    ''' <summary>
    ''' The survey of this user (a school with a survey kind, or the co-op): the answers given, read only, or
    ''' the current survey to answer when there are none.
    ''' </summary>
    Private Sub menuアンケート_Click(sender As Object, e As EventArgs) Handles menuアンケート.Click
        If Not Dalrorio.CATManager.アンケートを行う Then MsgBox("アンケートはありません") : Exit Sub
        ' Lanvitro users always use the fixed kind "Lanvitro"; every other user takes the kind
        ' from their school.
        Dim 区分 = If(Dalrorio.利用者識別区分 = 利用者識別区分.Lanvitro, "Lanvitro", psApp.スクール.アンケート区分)
        ' The download is kept in CATManager, so later clicks reuse it. A Nothing result is
        ' fetched again on the next click.
        If Dalrorio.CATManager.アンケート Is Nothing Then Dalrorio.CATManager.アンケート = QuestionaryManager.Downloadアンケート(区分)
        Dim a = Dalrorio.CATManager.アンケート
        ' No stored answers, so a blank survey of kind 区分 opens for answering.
        If a Is Nothing Then
            QuestionaryManager.GetQuestionaryByスクールアンケート区分(区分).ShowDialog(Me)
        Else
            Dim dlg = QuestionaryManager.GetQuestionaryByアンケート区分(a.アンケート区分, True)
            ' The answers are stored as a serialized string. They are turned back into a key/value
            ' dictionary and given to the dialog before it is shown.
            dlg.回答 = CommonCode.DataContract非シリアル化FromString(Of Dictionary(Of String, String))(a.アンケートデータ)
            dlg.ShowDialog(Me)
        End If
    End Sub

End Class

''' <summary>The co-op staff login: login ID and password of a 大学生協スタッフ.</summary>
Public Class ps大学生協ログイン
    Inherits Form

    Friend WithEvents txtログインID As New TextBox With {.Location = New Point(100, 16), .Width = 180}
    Friend WithEvents txtパスワード As New TextBox With {.Location = New Point(100, 48), .Width = 180, .UseSystemPasswordChar = True}
    ''' <summary>
    ''' This button has no DialogResult, so a click runs btnOK_Click and the form stays open until
    ''' that handler sets DialogResult after the checks pass.
    ''' </summary>
    Friend WithEvents btnOK As New Button With {.Text = "ログイン", .Location = New Point(124, 84)}
    ''' <summary>
    ''' With DialogResult set to Cancel, this button closes the modal form without any handler.
    ''' </summary>
    Friend WithEvents btnキャンセル As New Button With {.Text = "キャンセル", .DialogResult = DialogResult.Cancel, .Location = New Point(205, 84)}
    ''' <summary>
    ''' This is set only after a successful check, just before the form closes with OK.
    ''' </summary>
    Public Property 大学生協スタッフ As 大学生協スタッフ

    Public Sub New()
        Text = "大学生協ログイン"
        Controls.AddRange({New Label With {.Text = "ログインID", .Location = New Point(12, 19), .AutoSize = True},
                           New Label With {.Text = "パスワード", .Location = New Point(12, 51), .AutoSize = True},
                           txtログインID, txtパスワード, btnOK, btnキャンセル})
        ClientSize = New Size(296, 120)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ' Enter runs the login check and Esc cancels.
        AcceptButton = btnOK
        CancelButton = btnキャンセル
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Empty fields are rejected before any service call is made.
        If txtログインID.Text = "" Then MsgBox("ログインIDを入力してください") : Exit Sub
        If txtパスワード.Text = "" Then MsgBox("パスワードを入力してください") : Exit Sub
        Dim s As 大学生協スタッフ = Nothing
        Dim sc As New ServiceClientRun
        ' The lookup is repeated each time it throws ServiceClientRunException. The loop ends
        ' after the first call that returns, even when that call returns Nothing.
        Do
            Try
                s = sc.RunFunc1(Of String, 大学生協スタッフ)(AddressOf psApp.Service.Get大学生協スタッフByログインID, txtログインID.Text, "")
            Catch ex As ServiceClientRunException
                Continue Do
            End Try
            Exit Do
        Loop
        ' An unknown ID and a wrong password get the same message.
        If s Is Nothing OrElse s.パスワード <> txtパスワード.Text Then MsgBox("ログインIDまたはパスワードが違います") : Exit Sub
        大学生協スタッフ = s
        ' Setting DialogResult closes the modal form and returns OK to menu大学生協ログイン_Click.
        DialogResult = DialogResult.OK
    End Sub
End Class

''' <summary>
''' The grants of registrations (PS利用権) of a school: issue (発行日 today, months from PS利用権利用月数区分), edit in
''' the grid and save, delete; each with the registrations used from it (PS利用済).
''' </summary>
Public Class psPS利用権
    Inherits ps一覧ツールBase

    Private ReadOnly cmbスクール As New ComboBox With {.Dock = DockStyle.Top, .DropDownStyle = ComboBoxStyle.DropDownList, .DisplayMember = "スクール名"}

    Public Sub New()
        MyBase.New("PS利用権", "PS利用権ID", "発行日", "有効期限", "利用月数", "利用権数", "利用済", "残り", "備考")
        Controls.Add(cmbスクール)
        ' Changing the school reloads the grid with that school's grants.
        AddHandler cmbスクール.SelectedIndexChanged, Sub() 再読み込み()
        AddButton("発行", AddressOf 発行)
        AddButton("保存", Sub()
                            ' Each selected grant, as edited in the grid, is sent in its own
                            ' update call, and the list is reloaded after all of them.
                            For Each r In Selected(Of PS利用権)()
                                scr.RunSub1(Of PS利用権)(AddressOf psApp.Service.UpdatePS利用権, r, "PS利用権を更新しています")
                            Next
                            再読み込み()
                        End Sub)
        AddButton("削除", Sub()
                            Dim ids = Selected(Of PS利用権)().Select(Function(x) x.PS利用権ID).ToArray
                            ' Nothing selected, or Cancel chosen, deletes nothing.
                            If ids.Length = 0 OrElse MsgBox("削除しますか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
                            scr.RunSub1(Of Integer())(AddressOf psApp.Service.DeletePS利用権, ids, "PS利用権を削除しています")
                            再読み込み()
                        End Sub)
        AddButton("CSV出力", Sub() CSV出力("PS利用権"))
    End Sub

    Private ReadOnly Property スクール As スクール
        Get
            ' This is Nothing while no school is selected, for example when the school list is
            ' empty.
            Return TryCast(cmbスクール.SelectedItem, スクール)
        End Get
    End Property

    Private Sub 発行()
        If スクール Is Nothing Then Exit Sub
        Dim 数 = InputBox("利用権数を入力してください", Text, "10")
        ' IsNumeric also accepts decimals, which CInt rounds to even: "12.5" gives 12.
        If Not IsNumeric(数) Then Exit Sub
        Dim 月数 = InputBox("利用月数を入力してください（" & String.Join("、", Dalrorio.PS利用権利用月数区分.Select(Function(x) x.Value)) & "）", Text, CStr(Dalrorio.PS利用権利用月数区分(0).Key))
        ' The typed text must equal a key's string form exactly, so surrounding spaces are
        ' rejected.
        If Not Dalrorio.PS利用権利用月数区分.Any(Function(x) CStr(x.Key) = 月数) Then Exit Sub
        ' 発行日 is stored in UTC, while 有効期限 is the local date one year ahead. The list converts 発行日
        ' back to local time.
        Dim r As New PS利用権 With {.スクールID = スクール.スクールID, .発行日 = Date.UtcNow, .有効期限 = Today.AddYears(1), .利用月数 = CInt(月数), .利用権数 = CInt(数), .備考 = ""}
        ' The returned grant is not used; the reload shows it.
        scr.RunFunc1(Of PS利用権, PS利用権)(AddressOf psApp.Service.AddPS利用権, r, "PS利用権を発行しています")
        再読み込み()
    End Sub

    Protected Overrides Sub 再読み込み()
        ' The first call only fills the school list. Setting SelectedIndex raises
        ' SelectedIndexChanged, which calls 再読み込み again to load the grants, so this pass exits
        ' here.
        If cmbスクール.Items.Count = 0 Then
            Dim s = If(scr.RunFunc(Of スクール())(AddressOf psApp.Service.GetSchools, "スクールをダウンロードしています"), {})
            If s.Length = 0 Then Exit Sub
            cmbスクール.Items.AddRange(s)
            cmbスクール.SelectedIndex = 0
            Exit Sub
        End If
        lv.Items.Clear()
        Dim c = If(scr.RunFunc1(Of String, PS利用権())(AddressOf psApp.Service.GetPS利用権BySchoolID, スクール.スクールID, "PS利用権をダウンロードしています"), {})
        ' One call fetches the used records of all listed grants at once.
        Dim 利用済c = If(scr.RunFunc1(Of Integer(), PS利用済())(AddressOf psApp.Service.GetPS利用済, c.Select(Function(x) x.PS利用権ID).ToArray, ""), {})
        For Each r In c
            ' This sums 利用済数 over the records of this grant, counting Nothing as 0: records of 3,
            ' Nothing and 2 give 5.
            r.利用済数計 = 利用済c.Where(Function(x) Nullable.Equals(x.PS利用権ID, CType(r.PS利用権ID, Integer?))).Sum(Function(x) x.利用済数.GetValueOrDefault)
            ' A missing 発行日 shows as an empty cell through the ?. operator.
            AddRow(r, r.PS利用権ID, r.発行日?.ToLocalTime.ToString("yyyy/MM/dd"), r.有効期限?.ToString("yyyy/MM/dd"), r.利用月数, r.利用権数, r.利用済数計, r.利用権残, r.備考)
        Next
    End Sub
End Class

''' <summary>Study time per user and subject (Get学習時間データ) of the given schools and period, listed and written to CSV.</summary>
Public Class ps学習時間データ
    Inherits ps一覧ツールBase

    Private ReadOnly txt科目ID As New TextBox With {.Width = 80}
    Private ReadOnly txtスクールID As New TextBox With {.Width = 160}
    ''' <summary>
    ''' The default period runs from one month ago to today.
    ''' </summary>
    Private ReadOnly txt開始 As New TextBox With {.Width = 90, .Text = Today.AddMonths(-1).ToString("yyyy/MM/dd")}
    Private ReadOnly txt終了 As New TextBox With {.Width = 90, .Text = Today.ToString("yyyy/MM/dd")}

    Public Sub New()
        MyBase.New("学習時間データ取得", "スクールID", "利用者ID", "科目ID", "学習開始時刻", "学習時間_累計_秒", "クリア")
        For Each c As Control In {New Label With {.Text = "科目ID", .AutoSize = True}, txt科目ID, New Label With {.Text = "スクールID（,区切り）", .AutoSize = True}, txtスクールID,
                                  New Label With {.Text = "期間", .AutoSize = True}, txt開始, New Label With {.Text = "～", .AutoSize = True}, txt終了}
            pnButtons.Controls.Add(c)
        Next
        AddButton("取得", AddressOf 取得)
        AddButton("CSV出力", Sub() CSV出力("学習時間データ"))
    End Sub

    Private Sub 取得()
        ' "1, ,2" becomes {"1","2"}, and an empty box sends an empty array.
        Dim スクールID = txtスクールID.Text.Split(","c).Select(Function(x) x.Trim).Where(Function(x) x <> "").ToArray
        ' A date that cannot be parsed is sent as Nothing.
        Dim 開始 As Date? = If(IsDate(txt開始.Text), CDate(txt開始.Text), CType(Nothing, Date?))
        ' One day is added so that the whole end date falls inside the period, which ends at the
        ' next day's midnight.
        Dim 終了 As Date? = If(IsDate(txt終了.Text), CDate(txt終了.Text).AddDays(1), CType(Nothing, Date?))
        lv.Items.Clear()
        ' RunFunc supplies the ID and password, and the lambda adds the filters. A Nothing result
        ' lists no rows.
        For Each d In If(scr.RunFunc(Of 学習時間データ())(Function(id, pw) psApp.Service.Get学習時間データ(id, pw, txt科目ID.Text.Trim, スクールID, 開始, 終了), "学習時間データをダウンロードしています"), {})
            ' 学習開始時刻 is converted to local time for display and for the CSV.
            AddRow(d, d.スクールID, d.利用者ID, d.科目ID, d.学習開始時刻.ToLocalTime, d.学習時間_累計_秒, d.クリア)
        Next
    End Sub
End Class
