' Form members the authoring builders, the setup builder and the serial search call and the project lacked.

''' <summary>
''' The question builder: the current question's own fields (its data row, saved with 登録) and its
''' sub-questions (設問): 設問新規 adds one, 設問削除 removes one with its judging, a double-click opens the
''' 設問Builder, which redraws this list when it closes.
''' </summary>
Public Class 問題Builder
    Inherits Form

    Private WithEvents list設問 As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .MultiSelect = False}
    Private ReadOnly grid問題 As New PropertyGrid With {.Dock = DockStyle.Top, .Height = 470, .ToolbarVisible = False, .HelpVisible = False}
    Private WithEvents btn登録 As New Button With {.Text = "登録", .Location = New Point(6, 6)}
    Private WithEvents btn設問新規 As New Button With {.Text = "設問新規", .Location = New Point(87, 6)}
    Private WithEvents btn設問削除 As New Button With {.Text = "設問削除", .Location = New Point(168, 6)}

    Public Sub New()
        Text = "問題Builder"
        list設問.Columns.Add("設問ID", 80)
        list設問.Columns.Add("評価タスクID", 100)
        list設問.Columns.Add("設問判定結合", 200)
        Dim 下 As New Panel With {.Dock = DockStyle.Bottom, .Height = 36}
        下.Controls.AddRange({btn登録, btn設問新規, btn設問削除})
        Controls.Add(list設問)
        Controls.Add(grid問題)
        Controls.Add(下)
        ClientSize = New Size(420, 660)
    End Sub

    ' The question shown when the builder opened, looked up in the run again on every access (as the sub-question builders do).
    Private m_問題ID As Integer
    Private ReadOnly Property 問題 As 問題
        Get
            Return Dalrorio.問題c.FindBy問題ID(m_問題ID)
        End Get
    End Property

    Private Sub 問題Builder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = DalrorioIcon
        m_問題ID = Dalrorio.問題c.現在の問題.問題ID
        Text = "問題Builder：" & m_問題ID
        grid問題.SelectedObject = 問題.DalrorioCloudObj
        list設問再描画()
    End Sub

    Public Sub list設問再描画()
        list設問.Items.Clear()
        For Each 設問1 As 設問 In 問題.設問c
            Dim lvi As New ListViewItem(CStr(設問1.設問ID))
            lvi.SubItems.Add(設問1.評価タスクID.ToString)
            lvi.SubItems.Add(設問1.設問判定結合)
            list設問.Items.Add(lvi)
        Next
    End Sub

    Private Sub btn登録_Click(sender As Object, e As EventArgs) Handles btn登録.Click
        問題.更新()
        Dim index = TryCast(Owner, frm_Index)
        If index Is Nothing Then Exit Sub
        index.リスト再描画(Dalrorio.学習.学習モード)
        Dalrorio.問題c.現在の出題順 = Dalrorio.問題c.IndexOf(問題) + 1 ' the redraw builds the run again; the sub-question builders read the question shown
    End Sub

    Private Sub btn設問新規_Click(sender As Object, e As EventArgs) Handles btn設問新規.Click
        問題.設問c.Add()
        list設問再描画()
    End Sub

    Private Sub btn設問削除_Click(sender As Object, e As EventArgs) Handles btn設問削除.Click
        If list設問.SelectedItems.Count = 0 Then
            MsgBox("設問を選択してください", MsgBoxStyle.OkOnly, "削除")
            Exit Sub
        End If
        問題.設問c.Remove(CInt(list設問.SelectedItems(0).Text))
        list設問再描画()
    End Sub

    Private Sub list設問_DoubleClick(sender As Object, e As EventArgs) Handles list設問.DoubleClick
        If list設問.SelectedItems.Count = 0 Then Exit Sub
        ' The sub-question builders list the checks and settings of the question's Office program
        ' (App構造's, set when the question is shown; set here when the builder opens elsewhere).
        Dim 構造 As Office構造 = Nothing
        Select Case 問題.アプリケーション区分
            Case アプリケーション区分.Word : 構造 = New Word構造
            Case アプリケーション区分.Excel : 構造 = New Excel構造
            Case アプリケーション区分.PowerPoint : 構造 = New PowerPoint構造
            Case アプリケーション区分.Access : 構造 = New Access構造
        End Select
        If 構造 IsNot Nothing AndAlso Dalrorio.App構造.Office構造?.GetType IsNot 構造.GetType Then Dalrorio.App構造.Office構造 = 構造
        Dim f As New 設問Builder(New Object() {m_問題ID, CInt(list設問.SelectedItems(0).Text)})
        f.Owner = Me
        f.Show()
    End Sub
End Class

Partial Public Class セットアップBuilder

    Private Function GetInstallType() As InstallType
        Return CType([Enum].Parse(GetType(InstallType), cmbインストールタイプ.Text), InstallType)
    End Function

    ''' <summary>
    ''' Sets the options from the chosen template (SetupBuilderTemplates\&lt;name&gt;, the keys 設定を取得 saves);
    ''' a key the file lacks takes the same default as セットアップテンプレート (False or empty for those it does not list).
    ''' </summary>
    Private Sub テンプレート適用()
        If cmbテンプレート.SelectedItem Is Nothing Then Exit Sub
        Dim file As String = Dalrorio.GetPath(DalrorioPath.SetupBuilderTemplates, "") & "\" & CStr(cmbテンプレート.SelectedItem.value)
        If CStr(cmbテンプレート.SelectedItem.value) = "" OrElse Not System.IO.File.Exists(file) Then Exit Sub
        Dim dic As Dictionary(Of String, String) = DataContract非シリアル化(Of Dictionary(Of String, String))(file)
        Dim s = Function(key As String, d As String) GetItemFromDictionary(dic, key, d)
        Dim b = Function(key As String) CBool(GetItemFromDictionary(dic, key, "False"))

        cmbインストールタイプ.Text = s("InstallType", "MediaInstall")
        txt備考.Text = s("Bikou", "")
        cmbカルチャ.Text = s("Culture", "Default")
        ckインストールする製品を指定する.Checked = b("InstallWithProduct")
        cmbインストールする製品を指定する.SelectedValue = s("InstallWithProductID", "-1")
        ck配置する製品を指定する.Checked = b("DeployWithInstallProduct")
        cmb配置する製品を指定する.SelectedValue = s("DeployWithInstallProductID", "-1")
        ckプレミアムシステム有効.Checked = b("EnablePremiumSystem")
        ckプレミアムシステムの無効化を禁ずる.Checked = b("CanNotInvalidatePremiumSystem")
        ckスクールIDを登録する.Checked = b("RegisterSchoolID")
        cmb登録するスクールID.SelectedValue = s("SchoolIDToRegister", "")
        ckオフライン認証.Checked = b("OfflineAct")
        ckOfficeのバージョン制約.Checked = b("OfficeVersionConstraint")
        ckプレミアムシステム専用ロックをしない.Checked = b("NotPSLock")
        ckスタートアップスキルチェック有効.Checked = b("StartUpSkillCheck")
        cmbスタートアップスキルチェック科目.SelectedValue = s("StartUpSkillCheckSubjectID", "")
        ckスタートアップスキルチェック大学生協専用.Checked = b("StartUpSkillCheckForUnivcoop")
        ck正解を含める.Checked = b("ResourceCorrect")
        ck研究開発有効.Checked = b("ResearchAndDevelopment")
        ck自動アップデート有効.Checked = b("AutoUpdate")
        ckライセンス認証を表示しない有効.Checked = b("NotDisplayLicenseActivation")
        txtライセンス認証を表示しない有効URL.Text = s("NotDisplayLicenseActivationURL", "")
        ckスーパー管理者有効.Checked = b("SuperAdministrator")
        txtスーパー管理者情報.Text = s("SuperAdministratorInfo", "")
        ck認証済科目有効.Checked = b("EnableActivatedSubjects")
        txt認証済科目.Text = s("ActivatedSubjectsID", "")
        ck利用者識別有効.Checked = b("EnableUserIdentification")
        cmb利用者識別区分.SelectedValue = s("UserIdentificationType", "")
        cmbテンプレート_アップロード.SelectedIndex = cmbテンプレート_アップロード.Items.IndexOf(s("TemplateUpload", ""))
        ck準自動.Checked = b("SemiAutoUpdate")
        ck仮想デスクトップ有効.Checked = b("VirtualDesktopEnabled")
        ckスクールIDを個別に登録する.Checked = b("RegisterSchoolIDIndividually")
        ck利用者による認証取消不可.Checked = b("NonCancelableActivateByUser")
        ckクラウド製品.Checked = b("CloudProducts")
        ckクラウド科目を指定する.Checked = b("CloudSubjects")
        txtクラウド科目を指定する.Text = s("CloudSubjectsID", "")
        ck利用者自動登録有効.Checked = b("AutomaticUserRegistration")
        cmb利用者自動登録スクールID.SelectedValue = s("AutomaticUserRegistrationSchoolID", "")
    End Sub

End Class

Partial Public Class シリアルNO検索

    ''' <summary>
    ''' Downloads the serials of the first condition given (serial NO without the Formatter's hyphens, management NO
    ''' range, note, customer), narrows them by the note and the customer, and attaches each serial's activations
    ''' (m_Ninsyous).
    ''' </summary>
    Private Sub ダウンロード()
        Dim scr As New ServiceClientRun
        Const msg As String = "シリアルNOをダウンロードしています"
        Dim serials As DalrorioCloudService.シリアル()
        If txtシリアルNO.Text <> "" Then
            Dim s = 再試行(Function() scr.RunFunc1(Of String, DalrorioCloudService.シリアル)(AddressOf DalrorioCloud.Service.GetシリアルByシリアルNO, 指定した文字を除去(txtシリアルNO.Text, {"-"}), msg))
            serials = If(s Is Nothing, New DalrorioCloudService.シリアル() {}, {s})
        ElseIf txtシリアル管理NOfrom.Text <> "" Then
            Dim from As Integer = CInt(txtシリアル管理NOfrom.Text)
            Dim [to] As Integer = If(txtシリアル管理NOto.Text = "", from, CInt(txtシリアル管理NOto.Text))
            serials = 再試行(Function() scr.RunFunc2(Of Integer, Integer, DalrorioCloudService.シリアル())(AddressOf DalrorioCloud.Service.GetRangeシリアルByシリアル管理NO, from, [to], msg))
        ElseIf txt検索条件_備考.Text <> "" Then
            serials = 再試行(Function() scr.RunFunc1(Of String, DalrorioCloudService.シリアル())(AddressOf DalrorioCloud.Service.GetシリアルBy備考, txt検索条件_備考.Text, msg))
        Else
            serials = 再試行(Function() scr.RunFunc1(Of Integer, DalrorioCloudService.シリアル())(AddressOf DalrorioCloud.Service.GetシリアルBy販売先ID, CInt(cmb販売先.SelectedValue), msg))
        End If
        If serials Is Nothing Then serials = {}
        If txt検索条件_備考.Text <> "" Then serials = serials.Where(Function(x) x.備考 IsNot Nothing AndAlso x.備考.Contains(txt検索条件_備考.Text)).ToArray
        If cmb販売先.SelectedIndex > 0 Then serials = serials.Where(Function(x) x.販売先ID = CInt(cmb販売先.SelectedValue)).ToArray

        m_Ninsyous = If(serials.Length = 0, New DalrorioCloudService.認証() {},
            再試行(Function() scr.RunFunc1(Of String(), DalrorioCloudService.認証())(AddressOf DalrorioCloud.Service.GetRange認証ByシリアルNO, serials.Select(Function(x) x.シリアルNO).ToArray, msg)))
        If m_Ninsyous Is Nothing Then m_Ninsyous = {}
        For Each s In serials
            s.認証c = m_Ninsyous.Where(Function(x) x.シリアル管理NO = s.シリアル管理NO).ToArray
        Next
        m_Serials = serials
    End Sub

    ''' <summary>One row per downloaded serial, in the designer's column order; 可能数 = licences less activations not cancelled.</summary>
    Private Sub lvシリアル_バインド()
        lvシリアル.Items.Clear()
        For Each s In m_Serials
            Dim lvi As New ListViewItem(s.管理NO)
            ' Mono's AddRange leaves out a Nothing, which would move the later values under the wrong columns.
            lvi.SubItems.AddRange({s.シリアルNO_表示用, s.製品ID.ToString, s.製品名, s.販売先ID.ToString, s.販売先名, s.ライセンス数.ToString,
                s.販売価格.ToString, If(s.備考, ""), If(s.ProductID, ""), s.クラウド.ToString, If(s.発行日.HasValue, s.発行日.Value.ToString("yyyy/MM/dd"), ""),
                s.使用不可.ToString, CStr(s.ライセンス数.GetValueOrDefault - s.認証c.Count(Function(x) Not x.認証取消.GetValueOrDefault)),
                s.利用期限有効.ToString, If(s.利用期限.HasValue, s.利用期限.Value.ToString("yyyy/MM/dd"), "")})
            lvi.Tag = s
            lvシリアル.Items.Add(lvi)
        Next
    End Sub

End Class
