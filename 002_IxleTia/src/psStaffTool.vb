' psスタッフツール: the vendor staff's school register (all schools of the premium system). The list on the
' left (lvスクール, lvスクール科目 with the chosen school's subjects), the school's settings on the right
' (pnスクール明細; the items below "ここからテンプレート項目" can be saved as a named template), new / update /
' delete, and the ツール menu that opens the school, log, mail, analysis and list tools for the chosen
' school or all schools.
Imports IxleTia.psService

Partial Public Class psスタッフツール

    ''' <summary>All schools as last read (GetSchools).</summary>
    Private m_スクールc As スクール() = {}
    ''' <summary>The school shown in the details: a copy of a listed one, or a new one not yet registered.</summary>
    Private m_スクール As スクール
    Private m_新規 As Boolean
    ''' <summary>The consent text edited with btn個人情報同意内容編集, saved with the other settings.</summary>
    Private m_個人情報同意内容 As String
    ''' <summary>The premium session the tool found; the tools it opens for a school change psApp's, this puts it back.</summary>
    Private ReadOnly m_元のセッション As (スクール As スクール, コースc As コース(), ログイン区分 As ログイン区分) = (psApp.スクール, psApp.コースc, psApp.ログイン区分)

#Region " 読み込みと表示 "
    Private Sub psスタッフツール_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = DalrorioIcon
        DalrorioSettings.AllControls設定(Me, New Control() {txtスクール名, txtメイン運用者名, txtメイン運用者パスワード, txt契約開始日, txt契約終了日, txt年度開始日, txt備考, txt同時アクセス数, txtパスワード設定コメント}, False)

        lvスクール.Columns.Clear()
        lvスクールItemSorter = New ListViewItemComparer(0, SortOrder.Ascending, ListViewItemComparer.ComparerMode.String)
        lvスクールItemSorter.ColumnModes = {ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.DateTime, ListViewItemComparer.ComparerMode.DateTime, ListViewItemComparer.ComparerMode.String}
        lvスクール.ListViewItemSorter = lvスクールItemSorter
        lvスクール.Columns.Add("スクールID", 70)
        lvスクール.Columns.Add("スクール名", 140)
        lvスクール.Columns.Add("契約開始日", 80)
        lvスクール.Columns.Add("契約終了日", 80)
        lvスクール.Columns.Add("利用禁止", 60)

        lvスクール科目.Columns.Clear()
        lvスクール科目ItemSorter = New ListViewItemComparer(0, SortOrder.Ascending, ListViewItemComparer.ComparerMode.String)
        lvスクール科目ItemSorter.ColumnModes = {ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.String}
        lvスクール科目.ListViewItemSorter = lvスクール科目ItemSorter
        lvスクール科目.Columns.Add("科目ID", 70)
        lvスクール科目.Columns.Add("科目名", 220)

        cmbテンプレート_ビルド()
        pnスクール明細.Enabled = False
        lvスクール_データバインド(Nothing)
    End Sub

    Private Sub psスタッフツール_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        psApp.スクール = m_元のセッション.スクール
        psApp.コースc = m_元のセッション.コースc
        psApp.ログイン区分 = m_元のセッション.ログイン区分
    End Sub

    ''' <summary>Reads every school and lists it; selects the school with スクールID (none when Nothing).</summary>
    Private Sub lvスクール_データバインド(ByVal スクールID As String)
        m_スクールc = If(ServiceClientRun.再試行(Function(sc) sc.RunFunc(Of スクール())(AddressOf psApp.Service.GetSchools, "スクールをダウンロードしています")), {})
        lvスクール.BeginUpdate()
        lvスクール.Items.Clear()
        For Each s In m_スクールc
            Dim item As New ListViewItem({s.スクールID, s.スクール名, 日付(s.契約開始日), 日付(s.契約終了日), If(s.利用禁止.GetValueOrDefault, "✓", "")})
            lvスクール.Items.Add(item)
            item.Selected = s.スクールID = スクールID
        Next
        lvスクール.EndUpdate()
        If lvスクール.SelectedItems.Count = 0 Then 明細クリア()
    End Sub

    Private Shared Function 日付(ByVal d As Date?) As String
        Return If(d.HasValue, d.Value.ToString("yyyy/MM/dd"), "")
    End Function

    Private Shared Function 日付(ByVal s As String) As Date?
        If s.Trim = "" Then Return Nothing
        Return CDate(s)
    End Function

    ''' <summary>The selected schools (none selected: empty).</summary>
    Private ReadOnly Property 選択スクールc As スクール()
        Get
            Return lvスクール.SelectedItems.Cast(Of ListViewItem).Select(Function(x) m_スクールc.First(Function(s) s.スクールID = x.Text)).ToArray
        End Get
    End Property

    ''' <summary>The one school the menus work on; a message and Nothing when none is selected.</summary>
    Private Function 選択スクール() As スクール
        If lvスクール.SelectedItems.Count = 0 Then
            MsgBox("スクールを選択してください")
            Return Nothing
        End If
        Return 選択スクールc(0)
    End Function

    Private Sub lvスクール_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvスクール.SelectedIndexChanged
        If lvスクール.SelectedItems.Count = 0 Then Exit Sub
        Dim s = 選択スクールc(0)
        m_新規 = False
        m_スクール = DataContract非シリアル化FromString(Of スクール)(DataContractシリアル化ToString(s))
        明細バインド(m_スクール)
        txtスクールID.Text = s.スクールID
        txtスクール名.Text = s.スクール名
        txtメイン運用者名.Text = s.メイン運用者名
        txtメイン運用者パスワード.Text = s.メイン運用者パスワード
        txt契約開始日.Text = 日付(s.契約開始日)
        txt契約終了日.Text = 日付(s.契約終了日)
        txt年度開始日.Text = 日付(s.年度開始日)
        txt備考.Text = s.備考
        txt登録日.Text = 日付(s.登録日)
        lvスクール科目_データバインド(s)
        学部表示(s)
        pnスクール明細.Enabled = True
    End Sub

    ''' <summary>The school's subjects (スクール.スクール科目, comma separated) with their names from the subject master.</summary>
    Private Sub lvスクール科目_データバインド(ByVal s As スクール)
        lvスクール科目.Items.Clear()
        For Each id In If(s.スクール科目, "").Split(","c).Where(Function(x) x <> "")
            Dim m = Dalrorio.科目マスターc.FindBy科目ID(id)
            lvスクール科目.Items.Add(New ListViewItem({id, If(m Is Nothing, "", m.科目名)}))
        Next
    End Sub

    ''' <summary>Faculty choice in the survey is offered only when the school has faculties.</summary>
    Private Sub 学部表示(ByVal s As スクール)
        Dim 学部c = If(ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of String, 学部())(AddressOf psApp.Service.GetDepartments, s.スクールID, "")), {})
        lblアンケート学部選択有効.Visible = 学部c.Length = 0
        ckアンケート学部選択有効.Visible = 学部c.Length <> 0
    End Sub

    Private Sub 明細クリア()
        m_スクール = Nothing
        For Each t In {txtスクールID, txtスクール名, txtメイン運用者名, txtメイン運用者パスワード, txt契約開始日, txt契約終了日, txt年度開始日, txt備考, txt登録日}
            t.Text = ""
        Next
        lvスクール科目.Items.Clear()
        pnスクール明細.Enabled = False
    End Sub

    ''' <summary>Shows the settings of s below the template line (the template items; the callers fill the rest).</summary>
    Private Sub 明細バインド(ByVal s As スクール)
        cmbスクール区分.SelectedItem = If(s.スクール区分, "")
        cmb利用者登録区分.SelectedIndex = Math.Min(Math.Max(s.利用者登録区分.GetValueOrDefault, 0), cmb利用者登録区分.Items.Count - 1)
        ck利用禁止.Checked = s.利用禁止.GetValueOrDefault
        ck個人情報を登録しない.Checked = s.個人情報を登録しない.GetValueOrDefault
        ckメールアドレスを登録しない.Checked = s.メールアドレスを登録しない.GetValueOrDefault
        ck利用者によるアカウント作成有効.Checked = s.利用者によるアカウント作成有効.GetValueOrDefault
        ck利用者本人がパスワードを設定する.Checked = s.利用者本人がパスワードを設定する.GetValueOrDefault
        ck管理者本人がパスワードを設定する.Checked = s.管理者本人がパスワードを設定する.GetValueOrDefault
        ck購入チェック.Checked = s.購入チェック.GetValueOrDefault
        lbl購入チェック製品ID.Text = If(s.購入チェック製品, "")
        ck購入チェック管理機能無効.Checked = s.購入チェック管理機能無効.GetValueOrDefault
        ck共用型.Checked = s.共用型.GetValueOrDefault
        ckPCログイン名をログインIDにする.Checked = s.PCログイン名をログインIDにする.GetValueOrDefault
        ck同時アクセス有効.Checked = s.同時アクセス有効.GetValueOrDefault
        txt同時アクセス数.Text = If(s.同時アクセス数.HasValue, CStr(s.同時アクセス数.Value), "")
        ckフィードバック有効.Checked = s.フィードバック有効.GetValueOrDefault
        ckフィードバック利用者有効.Checked = s.フィードバック利用者有効.GetValueOrDefault
        ck個人情報同意有効.Checked = s.個人情報同意有効.GetValueOrDefault
        ck個人情報内容を指定する.Checked = s.個人情報同意内容を指定する.GetValueOrDefault
        m_個人情報同意内容 = s.個人情報同意内容
        ckアンケート有効.Checked = s.アンケート有効.GetValueOrDefault
        cmbアンケート区分.SelectedItem = If(s.アンケート区分, "")
        ckアンケート学部選択有効.Checked = s.アンケート学部選択有効.GetValueOrDefault
        ck個人情報を暗号化する.Checked = s.個人情報を暗号化する.GetValueOrDefault
        ck出席管理有効.Checked = s.出席管理有効.GetValueOrDefault
        ck利用期限有効.Checked = s.利用期限有効.GetValueOrDefault
        ck利用期限継続有効.Checked = s.利用期限継続有効.GetValueOrDefault
        ck利用者管理者登録履歴有効.Checked = s.利用者管理者登録履歴有効.GetValueOrDefault
        ckサマリーツール権限制限有効.Checked = s.サマリーツール権限制限有効.GetValueOrDefault
        ckパスワード設定コメント有効.Checked = s.パスワード設定コメント有効.GetValueOrDefault
        txtパスワード設定コメント.Text = s.パスワード設定コメント
        ck利用者による認証取消不可.Checked = s.利用者による認証取消不可.GetValueOrDefault
        項目の有効無効()
    End Sub

    ''' <summary>Puts the shown settings into s (the template items only, or all of the details).</summary>
    Private Sub 明細からスクールへ(ByVal s As スクール, ByVal テンプレート項目のみ As Boolean)
        If Not テンプレート項目のみ Then
            s.スクール名 = txtスクール名.Text.Trim
            s.メイン運用者名 = txtメイン運用者名.Text.Trim
            s.メイン運用者パスワード = txtメイン運用者パスワード.Text
            s.契約開始日 = 日付(txt契約開始日.Text)
            s.契約終了日 = 日付(txt契約終了日.Text)
            s.年度開始日 = 日付(txt年度開始日.Text)
            s.備考 = txt備考.Text
        End If
        s.スクール区分 = CStr(cmbスクール区分.SelectedItem)
        s.利用者登録区分 = Math.Max(cmb利用者登録区分.SelectedIndex, 0)
        s.利用禁止 = ck利用禁止.Checked
        s.個人情報を登録しない = ck個人情報を登録しない.Checked
        s.メールアドレスを登録しない = ckメールアドレスを登録しない.Checked
        s.利用者によるアカウント作成有効 = ck利用者によるアカウント作成有効.Checked
        s.利用者本人がパスワードを設定する = ck利用者本人がパスワードを設定する.Checked
        s.管理者本人がパスワードを設定する = ck管理者本人がパスワードを設定する.Checked
        s.購入チェック = ck購入チェック.Checked
        s.購入チェック製品 = lbl購入チェック製品ID.Text
        s.購入チェック管理機能無効 = ck購入チェック管理機能無効.Checked
        s.共用型 = ck共用型.Checked
        s.PCログイン名をログインIDにする = ckPCログイン名をログインIDにする.Checked
        s.同時アクセス有効 = ck同時アクセス有効.Checked
        s.同時アクセス数 = If(IsNumeric(txt同時アクセス数.Text), CInt(txt同時アクセス数.Text), CType(Nothing, Integer?))
        s.フィードバック有効 = ckフィードバック有効.Checked
        s.フィードバック利用者有効 = ckフィードバック利用者有効.Checked
        s.個人情報同意有効 = ck個人情報同意有効.Checked
        s.個人情報同意内容を指定する = ck個人情報内容を指定する.Checked
        s.個人情報同意内容 = m_個人情報同意内容
        s.アンケート有効 = ckアンケート有効.Checked
        s.アンケート区分 = CStr(cmbアンケート区分.SelectedItem)
        s.アンケート学部選択有効 = ckアンケート学部選択有効.Checked
        s.個人情報を暗号化する = ck個人情報を暗号化する.Checked
        s.出席管理有効 = ck出席管理有効.Checked
        s.利用期限有効 = ck利用期限有効.Checked
        s.利用期限継続有効 = ck利用期限継続有効.Checked
        s.利用者管理者登録履歴有効 = ck利用者管理者登録履歴有効.Checked
        s.サマリーツール権限制限有効 = ckサマリーツール権限制限有効.Checked
        s.パスワード設定コメント有効 = ckパスワード設定コメント有効.Checked
        s.パスワード設定コメント = txtパスワード設定コメント.Text
        s.利用者による認証取消不可 = ck利用者による認証取消不可.Checked
    End Sub

    ''' <summary>Each indented item (the designer places it under its switch) is enabled with its switch.</summary>
    Private Sub 項目の有効無効()
        ck購入チェック管理機能無効.Enabled = ck購入チェック.Checked
        btn購入チェック製品.Enabled = ck購入チェック.Checked
        ckPCログイン名をログインIDにする.Enabled = ck共用型.Checked
        txt同時アクセス数.Enabled = ck同時アクセス有効.Checked
        ckフィードバック利用者有効.Enabled = ckフィードバック有効.Checked
        ck個人情報内容を指定する.Enabled = ck個人情報同意有効.Checked
        btn個人情報同意内容編集.Enabled = ck個人情報同意有効.Checked
        cmbアンケート区分.Enabled = ckアンケート有効.Checked
        btn学部登録.Enabled = ckアンケート有効.Checked
        ckアンケート学部選択有効.Enabled = ckアンケート有効.Checked
        ck利用期限継続有効.Enabled = ck利用期限有効.Checked
        txtパスワード設定コメント.Enabled = ckパスワード設定コメント有効.Checked
        ' No personal data means no mail addresses either.
        If ck個人情報を登録しない.Checked Then ckメールアドレスを登録しない.Checked = True
        ckメールアドレスを登録しない.Enabled = Not ck個人情報を登録しない.Checked
    End Sub

    Private Sub ck個人情報を登録しない_CheckedChanged(sender As Object, e As EventArgs) Handles ck個人情報を登録しない.CheckedChanged, ck個人情報同意有効.CheckedChanged,
        ck購入チェック.CheckedChanged, ck共用型.CheckedChanged, ck同時アクセス有効.CheckedChanged, ckフィードバック有効.CheckedChanged, ckアンケート有効.CheckedChanged,
        ck利用期限有効.CheckedChanged, ckパスワード設定コメント有効.CheckedChanged
        項目の有効無効()
    End Sub

    Private Sub lvスクール_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lvスクール.ColumnClick
        lvスクールItemSorter.Column = e.Column
        lvスクール.Sort()
    End Sub

    Private Sub lvスクール科目_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lvスクール科目.ColumnClick
        lvスクール科目ItemSorter.Column = e.Column
        lvスクール科目.Sort()
    End Sub
#End Region

#Region " 新規・更新・削除 "
    ''' <summary>
    ''' A new school: the next school ID (as psご利用申し込み numbers it), a main operator password, the
    ''' school year and contract of this school year (as ps管理ツール fills a new school), and the chosen
    ''' template's settings. Nothing is registered before 更新.
    ''' </summary>
    Private Sub btn新規_Click(sender As Object, e As EventArgs) Handles btn新規.Click
        Dim max_id = ServiceClientRun.再試行(Function(sc) sc.RunFunc(Of Integer)(AddressOf psApp.Service.GetMaxSchoolID, "スクール情報をダウンロードしています"))
        lvスクール.SelectedItems.Clear()
        Dim 年度開始 = New Date(If(Today.Month >= 4, Today.Year, Today.Year - 1), 4, 1)
        m_スクール = New スクール With {.スクールID = 新規スクールID(max_id), .登録日 = Date.UtcNow, .契約開始日 = Today, .契約終了日 = 年度開始.AddYears(1).AddDays(-1),
            .年度開始日 = 年度開始, .利用禁止 = False, .利用者登録区分 = 0, .ログインIDをメールアドレス1の既定値にする = False, .ドメイン名 = "", .運用区分 = 0,
            .利用者本人がパスワードを設定する = True, .管理者本人がパスワードを設定する = True, .購入チェック = False, .購入チェック製品 = "", .スクール科目 = "",
            .メイン運用者パスワード = CommonCode.パスワード生成(8)}
        Dim t = 選択テンプレート()
        If t IsNot Nothing Then テンプレートの項目を写す(t, m_スクール)
        m_新規 = True
        明細バインド(m_スクール)
        txtスクールID.Text = m_スクール.スクールID
        txtスクール名.Text = ""
        txtメイン運用者名.Text = ""
        txtメイン運用者パスワード.Text = m_スクール.メイン運用者パスワード
        txt契約開始日.Text = 日付(m_スクール.契約開始日)
        txt契約終了日.Text = 日付(m_スクール.契約終了日)
        txt年度開始日.Text = 日付(m_スクール.年度開始日)
        txt備考.Text = ""
        txt登録日.Text = 日付(m_スクール.登録日)
        lvスクール科目.Items.Clear()
        pnスクール明細.Enabled = True
        txtスクール名.Focus()
    End Sub

    Private Shared Function 新規スクールID(ByVal maxID As Integer) As String
        Return "11" & Format(maxID + 1, "000") & Format(CommonCode.乱整数(0, 999), "000")
    End Function

    ''' <summary>Registers the new school (AddSchool) or saves the shown one (UpdateSchool), then lists it again.</summary>
    Private Sub btn更新_Click(sender As Object, e As EventArgs) Handles btn更新.Click
        If m_スクール Is Nothing Then Exit Sub
        If txtスクール名.Text.Trim = "" Then MsgBox("スクール名を入力してください") : Exit Sub
        If txtメイン運用者名.Text.Trim = "" Then MsgBox("メイン運用者名を入力してください") : Exit Sub
        For Each t In {txt契約開始日, txt契約終了日, txt年度開始日}
            If t.Text.Trim <> "" AndAlso Not IsDate(t.Text) Then MsgBox("日付を正しく入力してください") : t.Focus() : Exit Sub
        Next
        If txt同時アクセス数.Text <> "" AndAlso Not IsNumeric(txt同時アクセス数.Text) Then MsgBox("同時アクセス数は数字で入力してください") : Exit Sub
        明細からスクールへ(m_スクール, False)
        Dim s = m_スクール
        If m_新規 Then
            ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of スクール, スクール)(AddressOf psApp.Service.AddSchool, s, "スクールを登録しています"))
        Else
            ServiceClientRun.再試行(Sub(sc) sc.RunSub1(Of スクール)(AddressOf psApp.Service.UpdateSchool, s, "スクールを更新しています"))
        End If
        lvスクール_データバインド(s.スクールID)
    End Sub

    ''' <summary>
    ''' A new main-operator password, stored as the login compares it (MD5 when the school keeps no personal
    ''' data); saved with 更新.
    ''' </summary>
    Private Sub btn変更_Click(sender As Object, e As EventArgs) Handles btn変更.Click
        Dim p = InputBox("メイン運用者の新しいパスワードを入力してください（6桁以上）", "パスワード変更")
        If p = "" Then Exit Sub
        If p.Length < 6 Then MsgBox(CommonCode.GetResourceString("r161120161125526", "IxleTia.LocalizeResourceString")) : Exit Sub
        txtメイン運用者パスワード.Text = If(ck個人情報を登録しない.Checked, CommonCode.MD5暗号化(p), p)
    End Sub

    Private Sub btn削除_Click(sender As Object, e As EventArgs) Handles btn削除.Click, menu削除.Click
        Dim c = 選択スクールc
        If c.Length = 0 Then MsgBox("スクールを選択してください") : Exit Sub
        If MsgBox(String.Join(vbCrLf, c.Select(Function(x) x.スクールID & "　" & x.スクール名)) & vbCrLf & vbCrLf &
                  "このスクールとそのコース、管理者、利用者を削除します。よろしいですか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation) <> MsgBoxResult.Ok Then Exit Sub
        Dim ids = c.Select(Function(x) x.スクールID).ToArray
        ServiceClientRun.再試行(Sub(sc) sc.RunSub1(Of String())(AddressOf psApp.Service.DeleteSchools, ids, "スクールを削除しています"))
        lvスクール_データバインド(Nothing)
    End Sub

    Private Sub btn閉じる_Click(sender As Object, e As EventArgs) Handles btn閉じる.Click
        Me.Close()
    End Sub

    Private Sub btnツール_Click(sender As Object, e As EventArgs) Handles btnツール.Click
        Contextツールs.Show(btnツール, 0, btnツール.Height)
    End Sub
#End Region

#Region " 明細のボタン "
    ''' <summary>The products whose purchase is checked, chosen from the product master (IDs, comma separated).</summary>
    Private Sub btn購入チェック製品_Click(sender As Object, e As EventArgs) Handles btn購入チェック製品.Click
        Dim 選択済 = lbl購入チェック製品ID.Text.Split(","c)
        Dim dlg As New ps選択
        dlg.Text = "購入チェック製品"
        dlg.lblMsg.Text = "購入をチェックする製品を選択してください。" & vbCrLf & "（[Ctrl]で複数選択できます）"
        dlg.ck後で登録する.Visible = False
        dlg.lv選択.Columns.Add("製品ID", 60)
        dlg.lv選択.Columns.Add("製品名", 260)
        For Each p As 製品マスター In Dalrorio.製品マスターc
            dlg.lv選択.Items.Add(New ListViewItem({CStr(p.製品ID), p.製品名}) With {.Selected = 選択済.Contains(CStr(p.製品ID))})
        Next
        If dlg.ShowDialog <> DialogResult.OK Then Exit Sub
        lbl購入チェック製品ID.Text = String.Join(",", dlg.lv選択.SelectedItems.Cast(Of ListViewItem).Select(Function(x) x.Text))
    End Sub

    ''' <summary>The school's own consent text (shown instead of the standard one when 個人情報内容を指定する).</summary>
    Private Sub btn個人情報同意内容編集_Click(sender As Object, e As EventArgs) Handles btn個人情報同意内容編集.Click
        Dim dlg As New テキストDisplay
        dlg.Text = "個人情報同意内容"
        dlg.txtテキスト.Text = If(m_個人情報同意内容, New Agreement_PrivacyPolicy(True).txtAgreement.Text)
        If dlg.ShowDialog = DialogResult.OK Then m_個人情報同意内容 = dlg.txtテキスト.Text
    End Sub

    ''' <summary>Registers a faculty of the shown school (ps学部, which adds to ps運用ツール.学部c).</summary>
    Private Sub btn学部登録_Click(sender As Object, e As EventArgs) Handles btn学部登録.Click
        If m_スクール Is Nothing OrElse m_新規 Then MsgBox("スクールを登録してから学部を登録してください") : Exit Sub
        スクールで開く(m_スクール, Sub()
                                   ps運用ツール.学部c = ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of String, 学部())(AddressOf psApp.Service.GetDepartments, m_スクール.スクールID, ""))
                                   Dim dlg As New ps学部
                                   dlg.ShowDialog(Me)
                               End Sub)
        学部表示(m_スクール)
    End Sub
#End Region

#Region " テンプレート "
    ''' <summary>Templates are the template items of a school, kept as &lt;name&gt;.xml in SchoolBuilderTemplates.</summary>
    Private Shared Function テンプレートパス(ByVal 名前 As String) As String
        Return IO.Path.Combine(Dalrorio.GetPath(DalrorioPath.SchoolBuilderTemplates), 名前 & ".xml")
    End Function

    Private Sub cmbテンプレート_ビルド(Optional ByVal 選択 As String = Nothing)
        cmbテンプレート.Items.Clear()
        cmbテンプレート.Items.Add("")
        For Each f In IO.Directory.GetFiles(Dalrorio.GetPath(DalrorioPath.SchoolBuilderTemplates), "*.xml").OrderBy(Function(x) x)
            cmbテンプレート.Items.Add(IO.Path.GetFileNameWithoutExtension(f))
        Next
        cmbテンプレート.SelectedItem = If(選択, "")
    End Sub

    Private Function 選択テンプレート() As スクール
        Dim 名前 = CStr(cmbテンプレート.SelectedItem)
        If 名前 = "" Then Return Nothing
        Return DataContract非シリアル化(Of スクール)(テンプレートパス(名前))
    End Function

    ''' <summary>Copies the template items of t into s.</summary>
    Private Sub テンプレートの項目を写す(ByVal t As スクール, ByVal s As スクール)
        明細バインド(t)
        明細からスクールへ(s, True)
    End Sub

    Private Sub btnテンプレート_適用_Click(sender As Object, e As EventArgs) Handles btnテンプレート_適用.Click
        Dim t = 選択テンプレート()
        If t Is Nothing Then MsgBox("テンプレートを選択してください") : Exit Sub
        明細バインド(t)
    End Sub

    Private Sub btnテンプレート_追加_Click(sender As Object, e As EventArgs) Handles btnテンプレート_追加.Click
        Dim 名前 = InputBox("テンプレート名を入力してください", "テンプレート追加").Trim
        If 名前 = "" Then Exit Sub
        If IO.File.Exists(テンプレートパス(名前)) Then MsgBox("このテンプレート名は既にあります") : Exit Sub
        テンプレート保存(名前)
    End Sub

    Private Sub btnテンプレート_更新_Click(sender As Object, e As EventArgs) Handles btnテンプレート_更新.Click
        Dim 名前 = CStr(cmbテンプレート.SelectedItem)
        If 名前 = "" Then MsgBox("テンプレートを選択してください") : Exit Sub
        テンプレート保存(名前)
    End Sub

    Private Sub テンプレート保存(ByVal 名前 As String)
        Dim t As New スクール
        明細からスクールへ(t, True)
        DataContractシリアル化(t, テンプレートパス(名前))
        cmbテンプレート_ビルド(名前)
    End Sub

    Private Sub btnテンプレート_削除_Click(sender As Object, e As EventArgs) Handles btnテンプレート_削除.Click
        Dim 名前 = CStr(cmbテンプレート.SelectedItem)
        If 名前 = "" Then MsgBox("テンプレートを選択してください") : Exit Sub
        If MsgBox("テンプレート「" & 名前 & "」を削除しますか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        IO.File.Delete(テンプレートパス(名前))
        cmbテンプレート_ビルド()
    End Sub
#End Region

#Region " 共通 "

    ''' <summary>
    ''' The school tools work on psApp's school: this opens one for school s as its main operator would
    ''' (its courses read first); the staff tool's FormClosed puts the session it found back.
    ''' </summary>
    Private Sub スクールで開く(ByVal s As スクール, ByVal 開く As Action)
        psApp.スクール = s
        psApp.コースc = ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of String, コース())(AddressOf psApp.Service.GetCoursesBySchoolID, s.スクールID, ""))
        psApp.ログイン区分 = ログイン区分.メイン運用者
        開く()
    End Sub
#End Region

End Class
