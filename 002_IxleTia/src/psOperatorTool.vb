' ps運用ツール (operator tool): its load (GetOperatorToolData for the logged-in school), the header, the
' school tab (スクール情報), the staff switch, the manual and guide menus, the registration history,
' feedback and close; and the registration limit and log that the user and administrator tabs use.
Partial Public Class ps運用ツール

    ''' <summary>
    ''' Steps run in a set order. データバインド fills the shared arrays (administrators, courses, years,
    ''' grants) that every later bind step reads. The sorter is attached before the administrator
    ''' list is filled. The user condition and page are reset before the first user bind. The header
    ''' comes last because it reads the registration limit from the years just loaded.
    ''' </summary>
    Private Sub ps運用ツール_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = DalrorioIcon
        ' When list例外 is Nothing, an empty list is passed, so no control is excluded.
        AllControls設定(Me, If(list例外, New List(Of Control)).ToArray, False)
        ckスタッフ専用.Visible = Dalrorio.スタッフ専用
        ckスタッフ専用.Checked = False
        ' Setting Checked to False raises no CheckedChanged when it is already False, so the
        ' handler is called directly to set the staff menus' visibility at least once.
        ckスタッフ専用_CheckedChanged(Nothing, Nothing)

        データバインド()
        lvPS利用権_バインド()
        ' Column 0 is compared as integers in ascending order. The sorter is attached before
        ' 管理者名簿をバインド and lv管理者a_データバインド fill the list.
        lv管理者ItemSorter = New ListViewItemComparer(0, SortOrder.Ascending, ListViewItemComparer.ComparerMode.Integer)
        lv管理者a.ListViewItemSorter = lv管理者ItemSorter
        管理者名簿をバインド()
        lv管理者a_データバインド()
        コース設定_ビルド()
        lv利用者u_ビルド()
        利用者絞り込み_バインド()
        利用者名簿をバインド()
        ' With no condition and page 0, the first user bind shows the first page of the unfiltered
        ' list.
        _Condition = Nothing
        _CurrentUserPage = 0
        lv利用者u_データバインド()
        スクール情報_データバインド()
        ヘッダー_バインド()
    End Sub

    ''' <summary>The school's administrators, course links, courses, faculties and years (GetOperatorToolData); its PS利用権 grants and their uses.</summary>
    Private Sub データバインド()
        ' Each Do/Try loop in this class repeats its call until the call returns without a
        ' ServiceClientRunException. That exception is swallowed and the call is made again; any
        ' other exception leaves both the loop and the method.
        Dim sc As New ServiceClientRun
        Dim data As psService.OperatorToolData
        Do : Try
                ' The school ID is converted with CInt because this operation takes an Integer,
                ' while the grant lookup below passes the same ID as a String.
                data = sc.RunFunc1(Of Integer, psService.OperatorToolData)(AddressOf psApp.Service.GetOperatorToolData, CInt(psApp.スクールID), GetResourceString("r161120054718465", "IxleTia.LocalizeResourceString"))
                Exit Do
            Catch ex As ServiceClientRunException
            End Try : Loop
        管理者c = If(data.Administrators, {})
        コース管理者c = If(data.CourseAdministrators, {})
        ' Each array the service sends as Nothing is replaced by an empty one, so later For Each
        ' and LINQ code needs no null check.
        psApp.コースc = If(data.Courses, {})
        学部c = If(data.Departments, {})
        _年度c = If(data.Years, {})
        _利用者学部c = If(data.UserDepartments, {})
        _PS利用権c = If(ServiceClientRun.再試行(Function(s) s.RunFunc1(Of String, psService.PS利用権())(AddressOf psApp.Service.GetPS利用権BySchoolID, psApp.スクールID)), {})
        ' This must follow the grant load, because it passes the IDs of the grants just read; with
        ' no grants it asks for the uses of an empty ID list.
        _PS利用済c = If(ServiceClientRun.再試行(Function(s) s.RunFunc1(Of Integer(), psService.PS利用済())(AddressOf psApp.Service.GetPS利用済, _PS利用権c.Select(Function(x) x.PS利用権ID).ToArray)), {})
        For Each r In _PS利用権c
            ' Totals the uses of each grant: uses whose nullable PS利用権ID equals the grant's ID are
            ' summed, and a missing 利用済数 counts as 0. For example, uses of 3, Nothing and 2 give
            ' 利用済数計 = 5.
            r.利用済数計 = _PS利用済c.Where(Function(x) Nullable.Equals(x.PS利用権ID, CType(r.PS利用権ID, Integer?))).Sum(Function(x) x.利用済数.GetValueOrDefault)
        Next
        ' Stamped from the local clock in UTC right after the load, not read from the server.
        ServerTime = Date.UtcNow
    End Sub

    Private Sub ヘッダー_バインド()
        Dim s = psApp.スクール
        lblスクール.Text = s.スクール名 & "（" & s.スクールID & "）"
        ' Stored dates are converted to local time before formatting; an unset start or end leaves
        ' its side of ～ blank.
        lbl契約期間.Text = "契約期間：" & If(s.契約開始日.HasValue, s.契約開始日.Value.ToLocalTime.ToString("yyyy/MM/dd"), "") & "～" &
                           If(s.契約終了日.HasValue, s.契約終了日.Value.ToLocalTime.ToString("yyyy/MM/dd"), "")
        Dim 可能数 = 利用者登録可能数
        ' Shows － when the current year has no limit or is not found; otherwise it shows a number
        ' of 0 or more.
        lbl利用者登録可能数.Text = "利用者登録可能数：" & If(可能数.HasValue, CStr(可能数.Value), "－")
        ' An administrator login shows that administrator's name (Nothing if psApp.管理者 is
        ' Nothing); any other login shows the school's main operator.
        lbl管理者情報.Text = "運用者：" & If(psApp.ログイン区分 = ログイン区分.管理者, psApp.管理者?.管理者名, s.メイン運用者名)
        ' The labels sit side by side, each after the one before it.
        lbl契約期間.Left = lblスクール.Right + 16
        ' Positions are set after the texts, so each 16-pixel gap is measured from the previous
        ' label's current right edge.
        lbl利用者登録可能数.Left = lbl契約期間.Right + 16
        ckスタッフ専用.Left = lbl管理者情報.Right + 16
    End Sub

#Region "利用者登録可能数と登録ログ"
    ''' <summary>The year (年度) today falls in, counted from the school's 年度開始日 (April 1st when not set).</summary>
    Private ReadOnly Property 今年度 As psService.年度
        Get
            ' Only the month and day of 年度開始日 are used below; the year part of the default is
            ' today's and plays no role.
            Dim 開始 = If(psApp.スクール.年度開始日, New Date(Today.Year, 4, 1))
            ' The year begins on the start date within the current calendar year, with the day
            ' capped at 28 so the Date is valid in every month. With a start of April 1 and today
            ' March 15, 2025, today is before 2025/04/01, so the year is 2024.
            Dim 年 = If(Today >= New Date(Today.Year, 開始.Month, Math.Min(開始.Day, 28)), Today.Year, Today.Year - 1)
            ' Returns Nothing when the years are not loaded or none has that 年.
            Return If(_年度c, {}).FirstOrDefault(Function(x) x.年.Equals(年))
        End Get
    End Property

    ''' <summary>How many more users this year allows; Nothing when the year sets no limit.</summary>
    Private ReadOnly Property 利用者登録可能数 As Integer?
        Get
            Dim y = 今年度
            If y?.利用者登録最大数 Is Nothing Then Return Nothing
            ' Remaining places, never below 0: a limit of 100 with 97 registered gives 3, and with
            ' 120 registered gives 0. An unset 利用者登録数 counts as 0.
            Return Math.Max(0, y.利用者登録最大数.Value - y.利用者登録数.GetValueOrDefault)
        End Get
    End Property

    Private Sub 利用者登録数を加算(ByVal 数 As Integer)
        Dim y = 今年度
        ' A missing year record or a count of 0 changes nothing; a negative 数 lowers the count.
        If y Is Nothing OrElse 数 = 0 Then Exit Sub
        ' The in-memory year is raised first, so 利用者登録可能数 reflects the change at once; the header
        ' is not rebound here.
        y.利用者登録数 = y.利用者登録数.GetValueOrDefault + 数
        Dim sc As New ServiceClientRun
        Do : Try
                ' Sends the whole year record, repeating until the call returns without a
                ' ServiceClientRunException.
                sc.RunSub1(Of psService.年度)(AddressOf psApp.Service.UpdateYear, y, "")
                Exit Do
            Catch ex As ServiceClientRunException
            End Try : Loop
    End Sub

    ''' <summary>Kept when the school keeps a registration history (利用者管理者登録履歴有効).</summary>
    Private Sub 利用者管理者登録ログを追加(ByVal ログc As psService.利用者管理者登録ログ())
        ' Nothing is sent when the school has the history turned off or the array is empty.
        If Not psApp.スクール.利用者管理者登録履歴有効.GetValueOrDefault OrElse ログc.Length = 0 Then Exit Sub
        Dim sc As New ServiceClientRun
        Do : Try
                ' The returned logs are not used.
                sc.RunFunc1(Of psService.利用者管理者登録ログ(), psService.利用者管理者登録ログ())(AddressOf psApp.Service.AddRange利用者管理者登録ログ, ログc, "")
                Exit Do
            Catch ex As ServiceClientRunException
            End Try : Loop
    End Sub

    Private Sub menu利用者管理者登録履歴_Click(sender As Object, e As EventArgs) Handles menu利用者管理者登録履歴.Click
        ' Shows only the logged-in school's history.
        Call New ps利用者管理者登録履歴({psApp.スクール}).ShowDialog()
    End Sub

    ''' <summary>Staff: the history of every school.</summary>
    Private Sub menu利用者管理者登録履歴staff_Click(sender As Object, e As EventArgs) Handles menu利用者管理者登録履歴staff.Click
        Dim sc As New ServiceClientRun
        Dim スクールc As psService.スクール()
        ' All schools are loaded so the history dialog can query each of them and show its name.
        Do : Try
                スクールc = sc.RunFunc(Of psService.スクール())(AddressOf psApp.Service.GetSchools, GetResourceString("r161120054718465", "IxleTia.LocalizeResourceString"))
                Exit Do
            Catch ex As ServiceClientRunException
            End Try : Loop
        Call New ps利用者管理者登録履歴(スクールc).ShowDialog()
    End Sub
#End Region

#Region "スクール情報"
    Private Sub スクール情報_データバインド()
        ' Raised while the controls are filled from psApp.スクール and lowered at the end, so a
        ' handler that checks it can tell this fill from a user's edit.
        m_スクール情報バインド中 = True
        Dim s = psApp.スクール
        txtスクールID.Text = s.スクールID
        txtスクール名.Text = s.スクール名
        txtメイン運用者名.Text = s.メイン運用者名
        txtメイン運用者パスワード.Text = s.メイン運用者パスワード
        txtメイン運用者メールアドレス1.Text = s.メイン運用者メールアドレス1
        txtメイン運用者メールアドレス2.Text = s.メイン運用者メールアドレス2
        ' CStr formats the local date and time in the current culture, unlike the yyyy/MM/dd dates
        ' below.
        txt登録日s.Text = If(s.登録日.HasValue, CStr(s.登録日.Value.ToLocalTime), "")
        txt契約開始日.Text = If(s.契約開始日.HasValue, s.契約開始日.Value.ToLocalTime.ToString("yyyy/MM/dd"), "")
        txt契約終了日.Text = If(s.契約終了日.HasValue, s.契約終了日.Value.ToLocalTime.ToString("yyyy/MM/dd"), "")
        ' Only month and day are shown, with no time-zone conversion, matching 今年度, which reads
        ' only those parts.
        txt年度開始日.Text = If(s.年度開始日.HasValue, s.年度開始日.Value.ToString("MM/dd"), "")
        txtドメイン名.Text = s.ドメイン名
        txtパスワード設定コメント.Text = s.パスワード設定コメント
        ck個人情報を登録しない.Checked = s.個人情報を登録しない.GetValueOrDefault
        ck管理者本人がパスワードを設定する.Checked = s.管理者本人がパスワードを設定する.GetValueOrDefault
        ck利用者本人がパスワードを設定する.Checked = s.利用者本人がパスワードを設定する.GetValueOrDefault
        ckログインIDをメールアドレス1の既定値にする.Checked = s.ログインIDをメールアドレス1の既定値にする.GetValueOrDefault
        ck共用型.Checked = s.共用型.GetValueOrDefault
        ckPCログイン名をログインIDにする.Checked = s.PCログイン名をログインIDにする.GetValueOrDefault
        ck利用者によるアカウント作成有効.Checked = s.利用者によるアカウント作成有効.GetValueOrDefault
        ckサマリーツール権限制限有効.Checked = s.サマリーツール権限制限有効.GetValueOrDefault
        ckパスワード設定コメント有効.Checked = s.パスワード設定コメント有効.GetValueOrDefault
        ' The purchase check is the staff tool's setting; here it is shown.
        ck購入チェック.Checked = s.購入チェック.GetValueOrDefault
        ' Disabled so it cannot be changed here; btn更新s_Click does not copy it back either.
        ck購入チェック.Enabled = False
        ck同時アクセス有効.Checked = s.同時アクセス有効.GetValueOrDefault
        txt同時アクセス数.Text = If(s.同時アクセス数.HasValue, CStr(s.同時アクセス数.Value), "")
        lbスクール科目.Items.Clear()
        ' Subject IDs with no master entry come back as Nothing and are skipped.
        For Each m In Dalrorio.科目マスターc.FindBy科目ID(psApp.スクール科目c)
            If m IsNot Nothing Then lbスクール科目.Items.Add(m.科目名)
        Next
        ' The handlers are called directly because a Checked value that did not change raises no
        ' event, and the enabled state of the two text boxes must still match the boxes.
        ckパスワード設定コメント有効_CheckedChanged(Nothing, Nothing)
        ckログインIDをメールアドレス1の既定値にする_CheckedChanged(Nothing, Nothing)
        m_スクール情報バインド中 = False
    End Sub

    Private Sub ckパスワード設定コメント有効_CheckedChanged(sender As Object, e As EventArgs) Handles ckパスワード設定コメント有効.CheckedChanged
        txtパスワード設定コメント.Enabled = ckパスワード設定コメント有効.Checked
    End Sub

    Private Sub ckログインIDをメールアドレス1の既定値にする_CheckedChanged(sender As Object, e As EventArgs) Handles ckログインIDをメールアドレス1の既定値にする.CheckedChanged
        txtドメイン名.Enabled = ckログインIDをメールアドレス1の既定値にする.Checked
    End Sub

    ''' <summary>The school's name, main operator's name and the settings of the tab (UpdateSchool).</summary>
    Private Sub btn更新s_Click(sender As Object, e As EventArgs) Handles btn更新s.Click
        If txtスクール名.Text.Trim = "" Then MsgBox("スクール名を設定してください。") : Exit Sub
        ' A domain is required only when login IDs default from mail address 1.
        If ckログインIDをメールアドレス1の既定値にする.Checked AndAlso txtドメイン名.Text.Trim = "" Then MsgBox("ドメイン名を設定してください。") : Exit Sub
        ' psApp.スクール is edited in place, and only the fields below come from the tab. The
        ' password, mail addresses, dates, purchase check and concurrent-access values keep
        ' whatever the object already holds when it is saved.
        Dim s = psApp.スクール
        s.スクール名 = txtスクール名.Text.Trim
        s.メイン運用者名 = txtメイン運用者名.Text
        s.ドメイン名 = txtドメイン名.Text.Trim
        s.パスワード設定コメント = txtパスワード設定コメント.Text
        s.パスワード設定コメント有効 = ckパスワード設定コメント有効.Checked
        s.ログインIDをメールアドレス1の既定値にする = ckログインIDをメールアドレス1の既定値にする.Checked
        s.個人情報を登録しない = ck個人情報を登録しない.Checked
        s.管理者本人がパスワードを設定する = ck管理者本人がパスワードを設定する.Checked
        s.利用者本人がパスワードを設定する = ck利用者本人がパスワードを設定する.Checked
        s.共用型 = ck共用型.Checked
        s.PCログイン名をログインIDにする = ckPCログイン名をログインIDにする.Checked
        s.利用者によるアカウント作成有効 = ck利用者によるアカウント作成有効.Checked
        s.サマリーツール権限制限有効 = ckサマリーツール権限制限有効.Checked
        スクール更新(GetResourceString("r161119165036236", "IxleTia.LocalizeResourceString"))
    End Sub

    ''' <summary>
    ''' Sends the whole school object, repeating on ServiceClientRunException, then rebinds the tab
    ''' and the header so both show what was just saved.
    ''' </summary>
    Private Sub スクール更新(ByVal msg As String)
        Dim sc As New ServiceClientRun
        Do : Try
                sc.RunSub1(Of psService.スクール)(AddressOf psApp.Service.UpdateSchool, psApp.スクール, msg)
                Exit Do
            Catch ex As ServiceClientRunException
            End Try : Loop
        スクール情報_データバインド()
        ヘッダー_バインド()
    End Sub

    ''' <summary>The main operator sets a new password at the next login (psパスワード設定).</summary>
    Private Sub btnメイン運用者パスワードリセット_Click(sender As Object, e As EventArgs) Handles btnメイン運用者パスワードリセット.Click
        If MsgBox("メイン運用者のパスワードをリセットします。よろしいですか？", vbOKCancel) <> MsgBoxResult.Ok Then Exit Sub
        psApp.スクール.メイン運用者パスワード = ""
        スクール更新("パスワードをリセットしています")
    End Sub

    Private Sub btnメイン運用者メールアドレスリセット_Click(sender As Object, e As EventArgs) Handles btnメイン運用者メールアドレスリセット.Click
        If MsgBox("メイン運用者のメールアドレスをリセットします。よろしいですか？", vbOKCancel) <> MsgBoxResult.Ok Then Exit Sub
        psApp.スクール.メイン運用者メールアドレス1 = ""
        ' Both addresses are cleared before the whole school is saved.
        psApp.スクール.メイン運用者メールアドレス2 = ""
        スクール更新(GetResourceString("r161119165036236", "IxleTia.LocalizeResourceString"))
    End Sub
#End Region

#Region "フォーム"
    ''' <summary>The staff menus show while the box (shown to staff only) is checked; the school tab's right click then opens Contextスタッフツール.</summary>
    Private Sub ckスタッフ専用_CheckedChanged(sender As Object, e As EventArgs) Handles ckスタッフ専用.CheckedChanged
        ' The staff menus need both a visible box (staff only) and a tick, so other users never
        ' see them.
        Dim v = ckスタッフ専用.Visible AndAlso ckスタッフ専用.Checked
        For Each item As ToolStripItem In {menuスタッフ専用, separatorStaff, menuスタッフ専用a, SeparatorStaff_a, menuスタッフ専用u, SeparatorStaff_u}
            item.Visible = v
        Next
        ' The school tab's context menu is removed when staff mode is off.
        pnSchool.ContextMenuStrip = If(v, Contextスタッフツール, Nothing)
    End Sub

    ''' <summary>Staff: the school's subjects (psスクール科目 on psApp.スクール, as the staff tool opens it).</summary>
    Private Sub menuスクール科目_Click(sender As Object, e As EventArgs) Handles menuスクール科目.Click
        ' The tab is rebound afterwards so the subject list shows what the dialog changed.
        Call New psスクール科目().ShowDialog(Me)
        スクール情報_データバインド()
    End Sub

    ''' <summary>Staff: the school's years (ps年度, as the staff tool's スクール年度); the registration limit is read again.</summary>
    Private Sub menu年度_Click(sender As Object, e As EventArgs) Handles menu年度.Click
        Call New ps年度(psApp.スクール).ShowDialog(Me)
        ' Years are reloaded after the dialog so 今年度 and the limit in the header use the edited
        ' values.
        _年度c = If(ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of String, psService.年度())(AddressOf psApp.Service.GetYearsBySchoolID, psApp.スクールID, "")), {})
        ヘッダー_バインド()
    End Sub

    Private Sub btnツール_Click(sender As Object, e As EventArgs) Handles btnツール.Click
        ' A negative Y equal to the menu's height places the menu directly above the button.
        Contextツール.Show(btnツール, New Point(0, -Contextツール.Height))
    End Sub

    Private Sub btn閉じる_Click(sender As Object, e As EventArgs) Handles btn閉じる.Click
        Me.Close()
    End Sub

    Private Sub btnナレローへのフィードバック_Click(sender As Object, e As EventArgs) Handles btnナレローへのフィードバック.Click
        Dim frm As New psフィードバック(psフィードバック.Invoker.frm_スタートメニュー) With {.Owner = Me}
        frm.ShowDialog()
    End Sub

    ' The guides, as the start menu opens them.
    Private Sub menuQuickGuideOperator_Click(sender As Object, e As EventArgs) Handles menuQuickGuideOperator.Click
        ' The default culture opens the manual path from マニュアルManager, and traditional Chinese
        ' (Taiwan) opens a fixed PDF. Any other culture does nothing.
        Select Case Dalrorio.現在のカルチャ区分
            Case カルチャ区分.既定値
                CommonCode.Webページを開く(マニュアルManager.マニュアルクライドパス取得("クイックガイド運用者編"), Webページを開くブラウザ区分.既定のブラウザ)
            Case カルチャ区分.中国語_繁体字_台湾
                CommonCode.Webページを開く("http://manual-storage.example/manual/QuickGuideOperator.pdf", Webページを開くブラウザ区分.既定のブラウザ)
        End Select
    End Sub

    ''' <summary>
    ''' Uses the same culture choice as the quick guide: a manual path for the default culture, a
    ''' fixed PDF for Taiwan, and nothing for any other culture.
    ''' </summary>
    Private Sub menuPSOperatorManual_Click(sender As Object, e As EventArgs) Handles menuPSOperatorManual.Click
        Select Case Dalrorio.現在のカルチャ区分
            Case カルチャ区分.既定値
                CommonCode.Webページを開く(マニュアルManager.マニュアルクライドパス取得("運用者マニュアル"), Webページを開くブラウザ区分.既定のブラウザ)
            Case カルチャ区分.中国語_繁体字_台湾
                CommonCode.Webページを開く("http://manual-storage.example/manual/OperatorManualTW.pdf", Webページを開くブラウザ区分.既定のブラウザ)
        End Select
    End Sub

    Private Sub menuCATGuideOperator_Click(sender As Object, e As EventArgs) Handles menuCATGuideOperator.Click
        ' No culture choice here: every culture opens the same guide.
        CommonCode.Webページを開く(マニュアルManager.マニュアルクライドパス取得("CAT運用者ガイド"), Webページを開くブラウザ区分.既定のブラウザ)
    End Sub
#End Region

End Class

''' <summary>
''' The users' and administrators' registrations and renewals (利用者管理者登録ログ) of the given schools
''' in one school year, newest first; the year moves with the buttons, the list goes to CSV.
''' </summary>
Public Class ps利用者管理者登録履歴
    Inherits ps一覧ツールBase

    Private ReadOnly m_スクールc As psService.スクール()
    ''' <summary>
    ''' Starts at the year beginning on April 1 that contains today, so January to March belong to
    ''' the previous year; February 2025 gives 2024. Unlike 今年度, this ignores the school's 年度開始日.
    ''' </summary>
    Private m_年 As Integer = If(Today.Month >= 4, Today.Year, Today.Year - 1)

    Public Sub New(ByVal スクールc As psService.スクール())
        ' The column titles fix the order of the values AddRow receives in 再読み込み.
        MyBase.New("利用者管理者登録履歴", "スクール名", "区分", "ID", "ログインID", "名前", "管理者区分", "登録日", "新規/継続", "利用月数", "継続前登録日", "継続後登録日", "継続前利用月数", "継続後利用月数")
        m_スクールc = スクールc
        AddButton("前の年度", Sub()
                              ' The year moves with no bounds, and the list is reloaded at once.
                              m_年 -= 1
                              再読み込み()
                          End Sub)
        AddButton("次の年度", Sub()
                              m_年 += 1
                              再読み込み()
                          End Sub)
        ' Exports the rows currently shown.
        AddButton("CSV出力", Sub() CSV出力("利用者管理者登録履歴"))
    End Sub

    Protected Overrides Sub 再読み込み()
        Text = "利用者管理者登録履歴（" & m_年 & "年度）"
        lv.Items.Clear()
        Dim ログc As psService.利用者管理者登録ログ()
        ' The range runs from April 1 of m_年 up to April 1 of the next year, both local midnights
        ' converted to UTC. The call repeats until it returns without a ServiceClientRunException.
        Do : Try
                ログc = scr.RunFunc3(Of String(), Date, Date, psService.利用者管理者登録ログ())(AddressOf psApp.Service.Get利用者管理者登録ログByスクールID,
                    m_スクールc.Select(Function(x) x.スクールID).ToArray, New Date(m_年, 4, 1).ToUniversalTime, New Date(m_年 + 1, 4, 1).ToUniversalTime, "")
                Exit Do
            Catch ex As ServiceClientRunException
            End Try : Loop
        ' Newest first; a log with no 登録日 sorts last, since Nothing compares lower than any date.
        For Each r In ログc.OrderByDescending(Function(x) x.登録日)
            ' Fills the school name from the given schools; it stays Nothing when the log's school
            ' is not among them.
            r.スクール名 = m_スクールc.FirstOrDefault(Function(x) x.スクールID = r.スクールID)?.スクール名
            ' Values follow the column order given to MyBase.New, and a 継続 that is Nothing shows
            ' as 新規.
            AddRow(r, r.スクール名, r.利用者管理者区分, r.利用者管理者ID, r.利用者管理者ログインID, r.利用者管理者名, r.管理者区分, r.登録日?.ToLocalTime,
                   If(r.継続.GetValueOrDefault, "継続", "新規"), r.利用月数, r.継続前登録日?.ToLocalTime, r.継続後登録日?.ToLocalTime, r.継続前利用月数, r.継続後利用月数)
        Next
    End Sub
End Class
