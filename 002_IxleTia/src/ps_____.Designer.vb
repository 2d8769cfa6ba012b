Partial Class ps運用ツール
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ps運用ツール))
        Me.Split同時アクセス = New System.Windows.Forms.SplitContainer()
        Me.lv現在のアクセス = New System.Windows.Forms.ListView()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.lbl現在のアクセス = New System.Windows.Forms.Label()
        Me.lv拒否されたアクセス = New System.Windows.Forms.ListView()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.lbl拒否されたアクセス = New System.Windows.Forms.Label()
        Me.タイトル = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lvコースc = New System.Windows.Forms.ListView()
        Me.コースID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.コース名 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Contextツールc = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu削除c = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuコース情報をアップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuコース情報をダウンロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu試験のロックと解除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lvコース管理者a = New System.Windows.Forms.ListView()
        Me.lv管理者a = New System.Windows.Forms.ListView()
        Me.管理者ID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ログインID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.管理者名 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MD5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.管理者備考 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Contextツールa = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu削除a = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu利用期限継続a = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuパスワードをリセットa = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuメールアドレスをリセットa = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuコースを登録a = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuコースを取消a = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu管理者情報をアップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu管理者情報をダウンロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu管理者情報をメールで送信 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorStaff_a = New System.Windows.Forms.ToolStripSeparator()
        Me.menuスタッフ専用a = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu利用期限継続a_staff = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu登録日変更a_staff = New System.Windows.Forms.ToolStripMenuItem()
        Me.lv利用者u = New System.Windows.Forms.ListView()
        Me.btn試験のロックと解除 = New System.Windows.Forms.Button()
        Me.lv試験 = New System.Windows.Forms.ListView()
        Me.lv利用者c = New System.Windows.Forms.ListView()
        Me.Contextツールu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu削除u = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuすべて削除u = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu利用期限継続u = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu学習情報を削除u = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separatorツールu = New System.Windows.Forms.ToolStripSeparator()
        Me.menuパスワードをリセットu = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuメールアドレスをリセットu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuコースを登録u = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuコースを取消u = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu利用者情報をアップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu利用者情報をダウンロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.separator購入チェック = New System.Windows.Forms.ToolStripSeparator()
        Me.menu購入チェックを有効にする = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu購入チェックを無効にする = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu購入チェック済製品を取り消す = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorStaff_u = New System.Windows.Forms.ToolStripSeparator()
        Me.menuスタッフ専用u = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu購入チェック情報表示u = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu購入チェック製品の変更u = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu購入チェック済製品の変更u = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu購入チェックシリアルNO検索u = New System.Windows.Forms.ToolStripMenuItem()
        Me.separator購入チェック_スタッフ = New System.Windows.Forms.ToolStripSeparator()
        Me.menu利用期限継続u_staff = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu登録日変更u_staff = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCSV出力u_staff = New System.Windows.Forms.ToolStripMenuItem()
        Me.tp利用者登録 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmb利用者コース = New System.Windows.Forms.ComboBox()
        Me.txt利用者メールアドレス2u = New System.Windows.Forms.TextBox()
        Me.lbl利用者メールアドレス2u = New System.Windows.Forms.Label()
        Me.btn学部登録u = New System.Windows.Forms.Button()
        Me.cmb学部 = New System.Windows.Forms.ComboBox()
        Me.btn更新u = New System.Windows.Forms.Button()
        Me.txt登録日u = New System.Windows.Forms.TextBox()
        Me.lbl学部 = New System.Windows.Forms.Label()
        Me.txt利用者メールアドレス1u = New System.Windows.Forms.TextBox()
        Me.txt利用者パスワードu = New System.Windows.Forms.TextBox()
        Me.txt利用者IDu = New System.Windows.Forms.TextBox()
        Me.txt利用者ログインIDu = New System.Windows.Forms.TextBox()
        Me.txt利用者名u = New System.Windows.Forms.TextBox()
        Me.lbl利用者メールアドレス1u = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lbl利用者名u = New System.Windows.Forms.Label()
        Me.lbl利用者パスワードu = New System.Windows.Forms.Label()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.PanelFilter = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbFilterコース = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.cmbFilter学部 = New System.Windows.Forms.ComboBox()
        Me.txtFilter利用者名 = New System.Windows.Forms.TextBox()
        Me.txtFilterログインID = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.cmbFilter = New System.Windows.Forms.ComboBox()
        Me.btnFilterLast = New System.Windows.Forms.Button()
        Me.btnFilterNext = New System.Windows.Forms.Button()
        Me.btnFilterPrevious = New System.Windows.Forms.Button()
        Me.btnFilterFirst = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lbl利用者名簿パス = New System.Windows.Forms.Label()
        Me.btn利用者名簿編集 = New System.Windows.Forms.Button()
        Me.btn利用者名簿 = New System.Windows.Forms.Button()
        Me.lbl利用者名簿 = New System.Windows.Forms.Label()
        Me.btnツールu = New System.Windows.Forms.Button()
        Me.btn削除u = New System.Windows.Forms.Button()
        Me.btn新規u = New System.Windows.Forms.Button()
        Me.tp管理者登録 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.cmb管理者区分a = New System.Windows.Forms.ComboBox()
        Me.txt管理者メールアドレス2a = New System.Windows.Forms.TextBox()
        Me.lbl管理者メールアドレス2a = New System.Windows.Forms.Label()
        Me.txt管理者メールアドレス1a = New System.Windows.Forms.TextBox()
        Me.lbl管理者メールアドレス1a = New System.Windows.Forms.Label()
        Me.btn更新a = New System.Windows.Forms.Button()
        Me.txt登録日a = New System.Windows.Forms.TextBox()
        Me.txt管理者パスワードa = New System.Windows.Forms.TextBox()
        Me.txt管理者IDa = New System.Windows.Forms.TextBox()
        Me.txt管理者ログインIDa = New System.Windows.Forms.TextBox()
        Me.txt管理者名a = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbl管理者名a = New System.Windows.Forms.Label()
        Me.lbl管理者パスワードa = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbl管理者名簿パス = New System.Windows.Forms.Label()
        Me.btn管理者名簿編集 = New System.Windows.Forms.Button()
        Me.btn管理者名簿 = New System.Windows.Forms.Button()
        Me.lbl管理者名簿 = New System.Windows.Forms.Label()
        Me.btnツールa = New System.Windows.Forms.Button()
        Me.btn削除a = New System.Windows.Forms.Button()
        Me.btn新規a = New System.Windows.Forms.Button()
        Me.tpコース登録 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.lbl人数 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.ckPowerPointロック解除 = New System.Windows.Forms.CheckBox()
        Me.ckExcelロック解除 = New System.Windows.Forms.CheckBox()
        Me.ckWordロック解除 = New System.Windows.Forms.CheckBox()
        Me.ckOfficeごとにロックを解除する = New System.Windows.Forms.CheckBox()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmb自動ロック時間 = New System.Windows.Forms.ComboBox()
        Me.ck自動ロック = New System.Windows.Forms.CheckBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.lbl正答確率低い = New System.Windows.Forms.Label()
        Me.lbl正答確率高い = New System.Windows.Forms.Label()
        Me.lbl目標正答確率指定値 = New System.Windows.Forms.Label()
        Me.TrackBar目標正答確率指定値 = New System.Windows.Forms.TrackBar()
        Me.ck目標正答確率を指定する = New System.Windows.Forms.CheckBox()
        Me.ckダミー = New System.Windows.Forms.CheckBox()
        Me.ck過去の試験結果を表示する = New System.Windows.Forms.CheckBox()
        Me.ck試験直後に試験結果を表示しない = New System.Windows.Forms.CheckBox()
        Me.ck習熟度をダウンさせる = New System.Windows.Forms.CheckBox()
        Me.ck習熟度の連続アップを許可する = New System.Windows.Forms.CheckBox()
        Me.btn更新c = New System.Windows.Forms.Button()
        Me.txt登録日c = New System.Windows.Forms.TextBox()
        Me.txtコースIDc = New System.Windows.Forms.TextBox()
        Me.txtコース名c = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnツールc = New System.Windows.Forms.Button()
        Me.btn削除c = New System.Windows.Forms.Button()
        Me.btn新規c = New System.Windows.Forms.Button()
        Me.btn閉じる = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tp同時アクセス = New System.Windows.Forms.TabPage()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.lbl同時アクセス数 = New System.Windows.Forms.Label()
        Me.txt同時アクセス数 = New System.Windows.Forms.TextBox()
        Me.ck同時アクセス有効 = New System.Windows.Forms.CheckBox()
        Me.tpスクール情報 = New System.Windows.Forms.TabPage()
        Me.pnSchool = New System.Windows.Forms.Panel()
        Me.txtパスワード設定コメント = New System.Windows.Forms.TextBox()
        Me.ckパスワード設定コメント有効 = New System.Windows.Forms.CheckBox()
        Me.ckサマリーツール権限制限有効 = New System.Windows.Forms.CheckBox()
        Me.ck利用者によるアカウント作成有効 = New System.Windows.Forms.CheckBox()
        Me.lblコメント = New System.Windows.Forms.Label()
        Me.ck共用型 = New System.Windows.Forms.CheckBox()
        Me.ckPCログイン名をログインIDにする = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txt年度開始日 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lbスクール科目 = New System.Windows.Forms.ListBox()
        Me.btnメイン運用者パスワードリセット = New System.Windows.Forms.Button()
        Me.btnメイン運用者メールアドレスリセット = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtメイン運用者メールアドレス2 = New System.Windows.Forms.TextBox()
        Me.txtメイン運用者メールアドレス1 = New System.Windows.Forms.TextBox()
        Me.ck購入チェック = New System.Windows.Forms.CheckBox()
        Me.ck管理者本人がパスワードを設定する = New System.Windows.Forms.CheckBox()
        Me.ck利用者本人がパスワードを設定する = New System.Windows.Forms.CheckBox()
        Me.ck個人情報を登録しない = New System.Windows.Forms.CheckBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtドメイン名 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ckログインIDをメールアドレス1の既定値にする = New System.Windows.Forms.CheckBox()
        Me.btn更新s = New System.Windows.Forms.Button()
        Me.txt契約終了日 = New System.Windows.Forms.TextBox()
        Me.txt契約開始日 = New System.Windows.Forms.TextBox()
        Me.txt登録日s = New System.Windows.Forms.TextBox()
        Me.txtメイン運用者パスワード = New System.Windows.Forms.TextBox()
        Me.txtメイン運用者名 = New System.Windows.Forms.TextBox()
        Me.txtスクール名 = New System.Windows.Forms.TextBox()
        Me.txtスクールID = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.tpPS利用権 = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lvPS利用権 = New System.Windows.Forms.ListView()
        Me.Contextツール = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuQuickGuideOperator = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuPSOperatorManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCATGuideOperator = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu利用者管理者登録履歴 = New System.Windows.Forms.ToolStripMenuItem()
        Me.separatorStaff = New System.Windows.Forms.ToolStripSeparator()
        Me.menuスタッフ専用 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu利用者管理者登録履歴staff = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lvPS利用済 = New System.Windows.Forms.ListView()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblスクール = New System.Windows.Forms.Label()
        Me.lbl契約期間 = New System.Windows.Forms.Label()
        Me.lbl利用者登録可能数 = New System.Windows.Forms.Label()
        Me.Contextスタッフツール = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuスクール科目 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu年度 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl管理者情報 = New System.Windows.Forms.Label()
        Me.ckスタッフ専用 = New System.Windows.Forms.CheckBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btnナレローへのフィードバック = New System.Windows.Forms.Button()
        Me.btnツール = New System.Windows.Forms.Button()
        Me.menu利用期限継続u_staff_old = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu利用期限継続a_staff_old = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.Split同時アクセス, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Split同時アクセス.Panel1.SuspendLayout()
        Me.Split同時アクセス.Panel2.SuspendLayout()
        Me.Split同時アクセス.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Contextツールc.SuspendLayout()
        Me.Contextツールa.SuspendLayout()
        Me.Contextツールu.SuspendLayout()
        Me.tp利用者登録.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.PanelFilter.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.tp管理者登録.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.tpコース登録.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.TrackBar目標正答確率指定値, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tp同時アクセス.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.tpスクール情報.SuspendLayout()
        Me.pnSchool.SuspendLayout()
        Me.tpPS利用権.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Contextツール.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Contextスタッフツール.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Split同時アクセス
        '
        resources.ApplyResources(Me.Split同時アクセス, "Split同時アクセス")
        Me.Split同時アクセス.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.Split同時アクセス.Name = "Split同時アクセス"
        '
        'Split同時アクセス.Panel1
        '
        Me.Split同時アクセス.Panel1.Controls.Add(Me.lv現在のアクセス)
        Me.Split同時アクセス.Panel1.Controls.Add(Me.Panel15)
        '
        'Split同時アクセス.Panel2
        '
        Me.Split同時アクセス.Panel2.Controls.Add(Me.lv拒否されたアクセス)
        Me.Split同時アクセス.Panel2.Controls.Add(Me.Panel17)
        '
        'lv現在のアクセス
        '
        resources.ApplyResources(Me.lv現在のアクセス, "lv現在のアクセス")
        Me.lv現在のアクセス.FullRowSelect = True
        Me.lv現在のアクセス.GridLines = True
        Me.lv現在のアクセス.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv現在のアクセス.HideSelection = False
        Me.lv現在のアクセス.Name = "lv現在のアクセス"
        Me.lv現在のアクセス.UseCompatibleStateImageBehavior = False
        Me.lv現在のアクセス.View = System.Windows.Forms.View.Details
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.lbl現在のアクセス)
        resources.ApplyResources(Me.Panel15, "Panel15")
        Me.Panel15.Name = "Panel15"
        '
        'lbl現在のアクセス
        '
        resources.ApplyResources(Me.lbl現在のアクセス, "lbl現在のアクセス")
        Me.lbl現在のアクセス.Name = "lbl現在のアクセス"
        '
        'lv拒否されたアクセス
        '
        resources.ApplyResources(Me.lv拒否されたアクセス, "lv拒否されたアクセス")
        Me.lv拒否されたアクセス.FullRowSelect = True
        Me.lv拒否されたアクセス.GridLines = True
        Me.lv拒否されたアクセス.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv拒否されたアクセス.HideSelection = False
        Me.lv拒否されたアクセス.Name = "lv拒否されたアクセス"
        Me.lv拒否されたアクセス.UseCompatibleStateImageBehavior = False
        Me.lv拒否されたアクセス.View = System.Windows.Forms.View.Details
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.lbl拒否されたアクセス)
        resources.ApplyResources(Me.Panel17, "Panel17")
        Me.Panel17.Name = "Panel17"
        '
        'lbl拒否されたアクセス
        '
        resources.ApplyResources(Me.lbl拒否されたアクセス, "lbl拒否されたアクセス")
        Me.lbl拒否されたアクセス.Name = "lbl拒否されたアクセス"
        '
        'タイトル
        '
        resources.ApplyResources(Me.タイトル, "タイトル")
        Me.タイトル.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.タイトル.Name = "タイトル"
        '
        'lvコースc
        '
        Me.lvコースc.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.コースID, Me.コース名})
        Me.lvコースc.ContextMenuStrip = Me.Contextツールc
        resources.ApplyResources(Me.lvコースc, "lvコースc")
        Me.lvコースc.FullRowSelect = True
        Me.lvコースc.GridLines = True
        Me.lvコースc.HideSelection = False
        Me.lvコースc.Name = "lvコースc"
        Me.ToolTip1.SetToolTip(Me.lvコースc, resources.GetString("lvコースc.ToolTip"))
        Me.lvコースc.UseCompatibleStateImageBehavior = False
        Me.lvコースc.View = System.Windows.Forms.View.Details
        '
        'コースID
        '
        resources.ApplyResources(Me.コースID, "コースID")
        '
        'コース名
        '
        resources.ApplyResources(Me.コース名, "コース名")
        '
        'Contextツールc
        '
        Me.Contextツールc.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Contextツールc.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu削除c, Me.ToolStripSeparator5, Me.menuコース情報をアップロード, Me.menuコース情報をダウンロード, Me.ToolStripSeparator8, Me.menu試験のロックと解除})
        Me.Contextツールc.Name = "Contextツールc"
        resources.ApplyResources(Me.Contextツールc, "Contextツールc")
        '
        'menu削除c
        '
        Me.menu削除c.Name = "menu削除c"
        resources.ApplyResources(Me.menu削除c, "menu削除c")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'menuコース情報をアップロード
        '
        Me.menuコース情報をアップロード.Name = "menuコース情報をアップロード"
        resources.ApplyResources(Me.menuコース情報をアップロード, "menuコース情報をアップロード")
        '
        'menuコース情報をダウンロード
        '
        Me.menuコース情報をダウンロード.Name = "menuコース情報をダウンロード"
        resources.ApplyResources(Me.menuコース情報をダウンロード, "menuコース情報をダウンロード")
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'menu試験のロックと解除
        '
        Me.menu試験のロックと解除.Name = "menu試験のロックと解除"
        resources.ApplyResources(Me.menu試験のロックと解除, "menu試験のロックと解除")
        '
        'lvコース管理者a
        '
        resources.ApplyResources(Me.lvコース管理者a, "lvコース管理者a")
        Me.lvコース管理者a.FullRowSelect = True
        Me.lvコース管理者a.GridLines = True
        Me.lvコース管理者a.HideSelection = False
        Me.lvコース管理者a.Name = "lvコース管理者a"
        Me.ToolTip1.SetToolTip(Me.lvコース管理者a, resources.GetString("lvコース管理者a.ToolTip"))
        Me.lvコース管理者a.UseCompatibleStateImageBehavior = False
        Me.lvコース管理者a.View = System.Windows.Forms.View.Details
        '
        'lv管理者a
        '
        Me.lv管理者a.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.管理者ID, Me.ログインID, Me.管理者名, Me.MD5, Me.管理者備考})
        Me.lv管理者a.ContextMenuStrip = Me.Contextツールa
        resources.ApplyResources(Me.lv管理者a, "lv管理者a")
        Me.lv管理者a.FullRowSelect = True
        Me.lv管理者a.GridLines = True
        Me.lv管理者a.HideSelection = False
        Me.lv管理者a.Name = "lv管理者a"
        Me.ToolTip1.SetToolTip(Me.lv管理者a, resources.GetString("lv管理者a.ToolTip"))
        Me.lv管理者a.UseCompatibleStateImageBehavior = False
        Me.lv管理者a.View = System.Windows.Forms.View.Details
        '
        '管理者ID
        '
        resources.ApplyResources(Me.管理者ID, "管理者ID")
        '
        'ログインID
        '
        resources.ApplyResources(Me.ログインID, "ログインID")
        '
        '管理者名
        '
        resources.ApplyResources(Me.管理者名, "管理者名")
        '
        'MD5
        '
        resources.ApplyResources(Me.MD5, "MD5")
        '
        '管理者備考
        '
        resources.ApplyResources(Me.管理者備考, "管理者備考")
        '
        'Contextツールa
        '
        Me.Contextツールa.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Contextツールa.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu削除a, Me.menu利用期限継続a, Me.ToolStripSeparator1, Me.menuパスワードをリセットa, Me.menuメールアドレスをリセットa, Me.ToolStripSeparator7, Me.menuコースを登録a, Me.menuコースを取消a, Me.ToolStripSeparator2, Me.menu管理者情報をアップロード, Me.menu管理者情報をダウンロード, Me.menu管理者情報をメールで送信, Me.SeparatorStaff_a, Me.menuスタッフ専用a})
        Me.Contextツールa.Name = "Contextツールa"
        resources.ApplyResources(Me.Contextツールa, "Contextツールa")
        '
        'menu削除a
        '
        Me.menu削除a.Name = "menu削除a"
        resources.ApplyResources(Me.menu削除a, "menu削除a")
        '
        'menu利用期限継続a
        '
        Me.menu利用期限継続a.Name = "menu利用期限継続a"
        resources.ApplyResources(Me.menu利用期限継続a, "menu利用期限継続a")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'menuパスワードをリセットa
        '
        Me.menuパスワードをリセットa.Name = "menuパスワードをリセットa"
        resources.ApplyResources(Me.menuパスワードをリセットa, "menuパスワードをリセットa")
        '
        'menuメールアドレスをリセットa
        '
        Me.menuメールアドレスをリセットa.Name = "menuメールアドレスをリセットa"
        resources.ApplyResources(Me.menuメールアドレスをリセットa, "menuメールアドレスをリセットa")
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'menuコースを登録a
        '
        Me.menuコースを登録a.Name = "menuコースを登録a"
        resources.ApplyResources(Me.menuコースを登録a, "menuコースを登録a")
        '
        'menuコースを取消a
        '
        Me.menuコースを取消a.Name = "menuコースを取消a"
        resources.ApplyResources(Me.menuコースを取消a, "menuコースを取消a")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'menu管理者情報をアップロード
        '
        Me.menu管理者情報をアップロード.Name = "menu管理者情報をアップロード"
        resources.ApplyResources(Me.menu管理者情報をアップロード, "menu管理者情報をアップロード")
        '
        'menu管理者情報をダウンロード
        '
        Me.menu管理者情報をダウンロード.Name = "menu管理者情報をダウンロード"
        resources.ApplyResources(Me.menu管理者情報をダウンロード, "menu管理者情報をダウンロード")
        '
        'menu管理者情報をメールで送信
        '
        Me.menu管理者情報をメールで送信.Name = "menu管理者情報をメールで送信"
        resources.ApplyResources(Me.menu管理者情報をメールで送信, "menu管理者情報をメールで送信")
        '
        'SeparatorStaff_a
        '
        Me.SeparatorStaff_a.Name = "SeparatorStaff_a"
        resources.ApplyResources(Me.SeparatorStaff_a, "SeparatorStaff_a")
        '
        'menuスタッフ専用a
        '
        Me.menuスタッフ専用a.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu利用期限継続a_staff, Me.menu利用期限継続a_staff_old, Me.menu登録日変更a_staff})
        Me.menuスタッフ専用a.Name = "menuスタッフ専用a"
        resources.ApplyResources(Me.menuスタッフ専用a, "menuスタッフ専用a")
        '
        'menu利用期限継続a_staff
        '
        Me.menu利用期限継続a_staff.Name = "menu利用期限継続a_staff"
        resources.ApplyResources(Me.menu利用期限継続a_staff, "menu利用期限継続a_staff")
        '
        'menu登録日変更a_staff
        '
        Me.menu登録日変更a_staff.Name = "menu登録日変更a_staff"
        resources.ApplyResources(Me.menu登録日変更a_staff, "menu登録日変更a_staff")
        '
        'lv利用者u
        '
        resources.ApplyResources(Me.lv利用者u, "lv利用者u")
        Me.lv利用者u.FullRowSelect = True
        Me.lv利用者u.GridLines = True
        Me.lv利用者u.HideSelection = False
        Me.lv利用者u.Name = "lv利用者u"
        Me.ToolTip1.SetToolTip(Me.lv利用者u, resources.GetString("lv利用者u.ToolTip"))
        Me.lv利用者u.UseCompatibleStateImageBehavior = False
        Me.lv利用者u.View = System.Windows.Forms.View.Details
        '
        'btn試験のロックと解除
        '
        Me.btn試験のロックと解除.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn試験のロックと解除, "btn試験のロックと解除")
        Me.btn試験のロックと解除.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn試験のロックと解除.Name = "btn試験のロックと解除"
        Me.btn試験のロックと解除.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btn試験のロックと解除, resources.GetString("btn試験のロックと解除.ToolTip"))
        Me.btn試験のロックと解除.UseVisualStyleBackColor = True
        '
        'lv試験
        '
        resources.ApplyResources(Me.lv試験, "lv試験")
        Me.lv試験.FullRowSelect = True
        Me.lv試験.GridLines = True
        Me.lv試験.HideSelection = False
        Me.lv試験.Name = "lv試験"
        Me.ToolTip1.SetToolTip(Me.lv試験, resources.GetString("lv試験.ToolTip"))
        Me.lv試験.UseCompatibleStateImageBehavior = False
        Me.lv試験.View = System.Windows.Forms.View.Details
        '
        'lv利用者c
        '
        resources.ApplyResources(Me.lv利用者c, "lv利用者c")
        Me.lv利用者c.FullRowSelect = True
        Me.lv利用者c.GridLines = True
        Me.lv利用者c.HideSelection = False
        Me.lv利用者c.Name = "lv利用者c"
        Me.ToolTip1.SetToolTip(Me.lv利用者c, resources.GetString("lv利用者c.ToolTip"))
        Me.lv利用者c.UseCompatibleStateImageBehavior = False
        Me.lv利用者c.View = System.Windows.Forms.View.Details
        '
        'Contextツールu
        '
        Me.Contextツールu.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Contextツールu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu削除u, Me.menuすべて削除u, Me.menu利用期限継続u, Me.ToolStripSeparator3, Me.menu学習情報を削除u, Me.Separatorツールu, Me.menuパスワードをリセットu, Me.menuメールアドレスをリセットu, Me.ToolStripSeparator6, Me.menuコースを登録u, Me.menuコースを取消u, Me.ToolStripSeparator4, Me.menu利用者情報をアップロード, Me.menu利用者情報をダウンロード, Me.separator購入チェック, Me.menu購入チェックを有効にする, Me.menu購入チェックを無効にする, Me.menu購入チェック済製品を取り消す, Me.SeparatorStaff_u, Me.menuスタッフ専用u})
        Me.Contextツールu.Name = "Contextツールu"
        resources.ApplyResources(Me.Contextツールu, "Contextツールu")
        '
        'menu削除u
        '
        Me.menu削除u.Name = "menu削除u"
        resources.ApplyResources(Me.menu削除u, "menu削除u")
        '
        'menuすべて削除u
        '
        Me.menuすべて削除u.Name = "menuすべて削除u"
        resources.ApplyResources(Me.menuすべて削除u, "menuすべて削除u")
        '
        'menu利用期限継続u
        '
        Me.menu利用期限継続u.Name = "menu利用期限継続u"
        resources.ApplyResources(Me.menu利用期限継続u, "menu利用期限継続u")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'menu学習情報を削除u
        '
        Me.menu学習情報を削除u.Name = "menu学習情報を削除u"
        resources.ApplyResources(Me.menu学習情報を削除u, "menu学習情報を削除u")
        '
        'Separatorツールu
        '
        Me.Separatorツールu.Name = "Separatorツールu"
        resources.ApplyResources(Me.Separatorツールu, "Separatorツールu")
        '
        'menuパスワードをリセットu
        '
        Me.menuパスワードをリセットu.Name = "menuパスワードをリセットu"
        resources.ApplyResources(Me.menuパスワードをリセットu, "menuパスワードをリセットu")
        '
        'menuメールアドレスをリセットu
        '
        Me.menuメールアドレスをリセットu.Name = "menuメールアドレスをリセットu"
        resources.ApplyResources(Me.menuメールアドレスをリセットu, "menuメールアドレスをリセットu")
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'menuコースを登録u
        '
        Me.menuコースを登録u.Name = "menuコースを登録u"
        resources.ApplyResources(Me.menuコースを登録u, "menuコースを登録u")
        '
        'menuコースを取消u
        '
        Me.menuコースを取消u.Name = "menuコースを取消u"
        resources.ApplyResources(Me.menuコースを取消u, "menuコースを取消u")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'menu利用者情報をアップロード
        '
        Me.menu利用者情報をアップロード.Name = "menu利用者情報をアップロード"
        resources.ApplyResources(Me.menu利用者情報をアップロード, "menu利用者情報をアップロード")
        '
        'menu利用者情報をダウンロード
        '
        Me.menu利用者情報をダウンロード.Name = "menu利用者情報をダウンロード"
        resources.ApplyResources(Me.menu利用者情報をダウンロード, "menu利用者情報をダウンロード")
        '
        'separator購入チェック
        '
        Me.separator購入チェック.Name = "separator購入チェック"
        resources.ApplyResources(Me.separator購入チェック, "separator購入チェック")
        '
        'menu購入チェックを有効にする
        '
        Me.menu購入チェックを有効にする.Name = "menu購入チェックを有効にする"
        resources.ApplyResources(Me.menu購入チェックを有効にする, "menu購入チェックを有効にする")
        '
        'menu購入チェックを無効にする
        '
        Me.menu購入チェックを無効にする.Name = "menu購入チェックを無効にする"
        resources.ApplyResources(Me.menu購入チェックを無効にする, "menu購入チェックを無効にする")
        '
        'menu購入チェック済製品を取り消す
        '
        Me.menu購入チェック済製品を取り消す.Name = "menu購入チェック済製品を取り消す"
        resources.ApplyResources(Me.menu購入チェック済製品を取り消す, "menu購入チェック済製品を取り消す")
        '
        'SeparatorStaff_u
        '
        Me.SeparatorStaff_u.Name = "SeparatorStaff_u"
        resources.ApplyResources(Me.SeparatorStaff_u, "SeparatorStaff_u")
        '
        'menuスタッフ専用u
        '
        Me.menuスタッフ専用u.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu購入チェック情報表示u, Me.menu購入チェック製品の変更u, Me.menu購入チェック済製品の変更u, Me.menu購入チェックシリアルNO検索u, Me.separator購入チェック_スタッフ, Me.menu利用期限継続u_staff, Me.menu利用期限継続u_staff_old, Me.menu登録日変更u_staff, Me.menuCSV出力u_staff})
        Me.menuスタッフ専用u.Name = "menuスタッフ専用u"
        resources.ApplyResources(Me.menuスタッフ専用u, "menuスタッフ専用u")
        '
        'menu購入チェック情報表示u
        '
        Me.menu購入チェック情報表示u.Name = "menu購入チェック情報表示u"
        resources.ApplyResources(Me.menu購入チェック情報表示u, "menu購入チェック情報表示u")
        '
        'menu購入チェック製品の変更u
        '
        Me.menu購入チェック製品の変更u.Name = "menu購入チェック製品の変更u"
        resources.ApplyResources(Me.menu購入チェック製品の変更u, "menu購入チェック製品の変更u")
        '
        'menu購入チェック済製品の変更u
        '
        Me.menu購入チェック済製品の変更u.Name = "menu購入チェック済製品の変更u"
        resources.ApplyResources(Me.menu購入チェック済製品の変更u, "menu購入チェック済製品の変更u")
        '
        'menu購入チェックシリアルNO検索u
        '
        Me.menu購入チェックシリアルNO検索u.Name = "menu購入チェックシリアルNO検索u"
        resources.ApplyResources(Me.menu購入チェックシリアルNO検索u, "menu購入チェックシリアルNO検索u")
        '
        'separator購入チェック_スタッフ
        '
        Me.separator購入チェック_スタッフ.Name = "separator購入チェック_スタッフ"
        resources.ApplyResources(Me.separator購入チェック_スタッフ, "separator購入チェック_スタッフ")
        '
        'menu利用期限継続u_staff
        '
        Me.menu利用期限継続u_staff.Name = "menu利用期限継続u_staff"
        resources.ApplyResources(Me.menu利用期限継続u_staff, "menu利用期限継続u_staff")
        '
        'menu登録日変更u_staff
        '
        Me.menu登録日変更u_staff.Name = "menu登録日変更u_staff"
        resources.ApplyResources(Me.menu登録日変更u_staff, "menu登録日変更u_staff")
        '
        'menuCSV出力u_staff
        '
        Me.menuCSV出力u_staff.Name = "menuCSV出力u_staff"
        resources.ApplyResources(Me.menuCSV出力u_staff, "menuCSV出力u_staff")
        '
        'tp利用者登録
        '
        Me.tp利用者登録.Controls.Add(Me.TableLayoutPanel3)
        Me.tp利用者登録.Controls.Add(Me.Panel3)
        resources.ApplyResources(Me.tp利用者登録, "tp利用者登録")
        Me.tp利用者登録.Name = "tp利用者登録"
        Me.tp利用者登録.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        resources.ApplyResources(Me.TableLayoutPanel3, "TableLayoutPanel3")
        Me.TableLayoutPanel3.Controls.Add(Me.Panel18, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel23, 0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.Panel21)
        resources.ApplyResources(Me.Panel18, "Panel18")
        Me.Panel18.Name = "Panel18"
        '
        'Panel21
        '
        Me.Panel21.Controls.Add(Me.Label13)
        Me.Panel21.Controls.Add(Me.cmb利用者コース)
        Me.Panel21.Controls.Add(Me.txt利用者メールアドレス2u)
        Me.Panel21.Controls.Add(Me.lbl利用者メールアドレス2u)
        Me.Panel21.Controls.Add(Me.btn学部登録u)
        Me.Panel21.Controls.Add(Me.cmb学部)
        Me.Panel21.Controls.Add(Me.btn更新u)
        Me.Panel21.Controls.Add(Me.txt登録日u)
        Me.Panel21.Controls.Add(Me.lbl学部)
        Me.Panel21.Controls.Add(Me.txt利用者メールアドレス1u)
        Me.Panel21.Controls.Add(Me.txt利用者パスワードu)
        Me.Panel21.Controls.Add(Me.txt利用者IDu)
        Me.Panel21.Controls.Add(Me.txt利用者ログインIDu)
        Me.Panel21.Controls.Add(Me.txt利用者名u)
        Me.Panel21.Controls.Add(Me.lbl利用者メールアドレス1u)
        Me.Panel21.Controls.Add(Me.Label15)
        Me.Panel21.Controls.Add(Me.Label17)
        Me.Panel21.Controls.Add(Me.lbl利用者名u)
        Me.Panel21.Controls.Add(Me.lbl利用者パスワードu)
        resources.ApplyResources(Me.Panel21, "Panel21")
        Me.Panel21.Name = "Panel21"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'cmb利用者コース
        '
        Me.cmb利用者コース.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb利用者コース.FormattingEnabled = True
        resources.ApplyResources(Me.cmb利用者コース, "cmb利用者コース")
        Me.cmb利用者コース.Name = "cmb利用者コース"
        '
        'txt利用者メールアドレス2u
        '
        resources.ApplyResources(Me.txt利用者メールアドレス2u, "txt利用者メールアドレス2u")
        Me.txt利用者メールアドレス2u.Name = "txt利用者メールアドレス2u"
        Me.txt利用者メールアドレス2u.ReadOnly = True
        Me.txt利用者メールアドレス2u.TabStop = False
        '
        'lbl利用者メールアドレス2u
        '
        resources.ApplyResources(Me.lbl利用者メールアドレス2u, "lbl利用者メールアドレス2u")
        Me.lbl利用者メールアドレス2u.Name = "lbl利用者メールアドレス2u"
        '
        'btn学部登録u
        '
        resources.ApplyResources(Me.btn学部登録u, "btn学部登録u")
        Me.btn学部登録u.Name = "btn学部登録u"
        Me.btn学部登録u.TabStop = False
        Me.btn学部登録u.UseVisualStyleBackColor = True
        '
        'cmb学部
        '
        Me.cmb学部.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb学部.FormattingEnabled = True
        resources.ApplyResources(Me.cmb学部, "cmb学部")
        Me.cmb学部.Name = "cmb学部"
        '
        'btn更新u
        '
        Me.btn更新u.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn更新u, "btn更新u")
        Me.btn更新u.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn更新u.Name = "btn更新u"
        Me.btn更新u.UseVisualStyleBackColor = True
        '
        'txt登録日u
        '
        resources.ApplyResources(Me.txt登録日u, "txt登録日u")
        Me.txt登録日u.Name = "txt登録日u"
        Me.txt登録日u.ReadOnly = True
        Me.txt登録日u.TabStop = False
        '
        'lbl学部
        '
        resources.ApplyResources(Me.lbl学部, "lbl学部")
        Me.lbl学部.Name = "lbl学部"
        '
        'txt利用者メールアドレス1u
        '
        resources.ApplyResources(Me.txt利用者メールアドレス1u, "txt利用者メールアドレス1u")
        Me.txt利用者メールアドレス1u.Name = "txt利用者メールアドレス1u"
        Me.txt利用者メールアドレス1u.ReadOnly = True
        Me.txt利用者メールアドレス1u.TabStop = False
        '
        'txt利用者パスワードu
        '
        resources.ApplyResources(Me.txt利用者パスワードu, "txt利用者パスワードu")
        Me.txt利用者パスワードu.Name = "txt利用者パスワードu"
        Me.txt利用者パスワードu.ReadOnly = True
        Me.txt利用者パスワードu.TabStop = False
        '
        'txt利用者IDu
        '
        resources.ApplyResources(Me.txt利用者IDu, "txt利用者IDu")
        Me.txt利用者IDu.Name = "txt利用者IDu"
        Me.txt利用者IDu.ReadOnly = True
        Me.txt利用者IDu.TabStop = False
        '
        'txt利用者ログインIDu
        '
        resources.ApplyResources(Me.txt利用者ログインIDu, "txt利用者ログインIDu")
        Me.txt利用者ログインIDu.Name = "txt利用者ログインIDu"
        '
        'txt利用者名u
        '
        resources.ApplyResources(Me.txt利用者名u, "txt利用者名u")
        Me.txt利用者名u.Name = "txt利用者名u"
        '
        'lbl利用者メールアドレス1u
        '
        resources.ApplyResources(Me.lbl利用者メールアドレス1u, "lbl利用者メールアドレス1u")
        Me.lbl利用者メールアドレス1u.Name = "lbl利用者メールアドレス1u"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'lbl利用者名u
        '
        resources.ApplyResources(Me.lbl利用者名u, "lbl利用者名u")
        Me.lbl利用者名u.Name = "lbl利用者名u"
        '
        'lbl利用者パスワードu
        '
        resources.ApplyResources(Me.lbl利用者パスワードu, "lbl利用者パスワードu")
        Me.lbl利用者パスワードu.Name = "lbl利用者パスワードu"
        '
        'Panel23
        '
        Me.Panel23.Controls.Add(Me.lv利用者u)
        Me.Panel23.Controls.Add(Me.PanelFilter)
        Me.Panel23.Controls.Add(Me.Panel5)
        resources.ApplyResources(Me.Panel23, "Panel23")
        Me.Panel23.Name = "Panel23"
        '
        'PanelFilter
        '
        Me.PanelFilter.Controls.Add(Me.Label19)
        Me.PanelFilter.Controls.Add(Me.cmbFilterコース)
        Me.PanelFilter.Controls.Add(Me.Label3)
        Me.PanelFilter.Controls.Add(Me.Label2)
        Me.PanelFilter.Controls.Add(Me.btnFilter)
        Me.PanelFilter.Controls.Add(Me.cmbFilter学部)
        Me.PanelFilter.Controls.Add(Me.txtFilter利用者名)
        Me.PanelFilter.Controls.Add(Me.txtFilterログインID)
        Me.PanelFilter.Controls.Add(Me.Label4)
        resources.ApplyResources(Me.PanelFilter, "PanelFilter")
        Me.PanelFilter.Name = "PanelFilter"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'cmbFilterコース
        '
        Me.cmbFilterコース.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFilterコース.FormattingEnabled = True
        resources.ApplyResources(Me.cmbFilterコース, "cmbFilterコース")
        Me.cmbFilterコース.Name = "cmbFilterコース"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'btnFilter
        '
        Me.btnFilter.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnFilter, "btnFilter")
        Me.btnFilter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.UseVisualStyleBackColor = True
        '
        'cmbFilter学部
        '
        Me.cmbFilter学部.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFilter学部.FormattingEnabled = True
        resources.ApplyResources(Me.cmbFilter学部, "cmbFilter学部")
        Me.cmbFilter学部.Name = "cmbFilter学部"
        '
        'txtFilter利用者名
        '
        resources.ApplyResources(Me.txtFilter利用者名, "txtFilter利用者名")
        Me.txtFilter利用者名.Name = "txtFilter利用者名"
        '
        'txtFilterログインID
        '
        resources.ApplyResources(Me.txtFilterログインID, "txtFilterログインID")
        Me.txtFilterログインID.Name = "txtFilterログインID"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.cmbFilter)
        Me.Panel5.Controls.Add(Me.btnFilterLast)
        Me.Panel5.Controls.Add(Me.btnFilterNext)
        Me.Panel5.Controls.Add(Me.btnFilterPrevious)
        Me.Panel5.Controls.Add(Me.btnFilterFirst)
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        '
        'cmbFilter
        '
        Me.cmbFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFilter.FormattingEnabled = True
        resources.ApplyResources(Me.cmbFilter, "cmbFilter")
        Me.cmbFilter.Name = "cmbFilter"
        '
        'btnFilterLast
        '
        resources.ApplyResources(Me.btnFilterLast, "btnFilterLast")
        Me.btnFilterLast.Name = "btnFilterLast"
        Me.btnFilterLast.UseVisualStyleBackColor = True
        '
        'btnFilterNext
        '
        resources.ApplyResources(Me.btnFilterNext, "btnFilterNext")
        Me.btnFilterNext.Name = "btnFilterNext"
        Me.btnFilterNext.UseVisualStyleBackColor = True
        '
        'btnFilterPrevious
        '
        resources.ApplyResources(Me.btnFilterPrevious, "btnFilterPrevious")
        Me.btnFilterPrevious.Name = "btnFilterPrevious"
        Me.btnFilterPrevious.UseVisualStyleBackColor = True
        '
        'btnFilterFirst
        '
        resources.ApplyResources(Me.btnFilterFirst, "btnFilterFirst")
        Me.btnFilterFirst.Name = "btnFilterFirst"
        Me.btnFilterFirst.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lbl利用者名簿パス)
        Me.Panel3.Controls.Add(Me.btn利用者名簿編集)
        Me.Panel3.Controls.Add(Me.btn利用者名簿)
        Me.Panel3.Controls.Add(Me.lbl利用者名簿)
        Me.Panel3.Controls.Add(Me.btnツールu)
        Me.Panel3.Controls.Add(Me.btn削除u)
        Me.Panel3.Controls.Add(Me.btn新規u)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'lbl利用者名簿パス
        '
        resources.ApplyResources(Me.lbl利用者名簿パス, "lbl利用者名簿パス")
        Me.lbl利用者名簿パス.Name = "lbl利用者名簿パス"
        '
        'btn利用者名簿編集
        '
        Me.btn利用者名簿編集.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn利用者名簿編集, "btn利用者名簿編集")
        Me.btn利用者名簿編集.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn利用者名簿編集.Name = "btn利用者名簿編集"
        Me.btn利用者名簿編集.TabStop = False
        Me.btn利用者名簿編集.UseVisualStyleBackColor = True
        '
        'btn利用者名簿
        '
        Me.btn利用者名簿.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn利用者名簿, "btn利用者名簿")
        Me.btn利用者名簿.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn利用者名簿.Name = "btn利用者名簿"
        Me.btn利用者名簿.TabStop = False
        Me.btn利用者名簿.UseVisualStyleBackColor = True
        '
        'lbl利用者名簿
        '
        resources.ApplyResources(Me.lbl利用者名簿, "lbl利用者名簿")
        Me.lbl利用者名簿.Name = "lbl利用者名簿"
        '
        'btnツールu
        '
        Me.btnツールu.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnツールu, "btnツールu")
        Me.btnツールu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnツールu.Name = "btnツールu"
        Me.btnツールu.TabStop = False
        Me.btnツールu.UseVisualStyleBackColor = True
        '
        'btn削除u
        '
        Me.btn削除u.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn削除u, "btn削除u")
        Me.btn削除u.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn削除u.Name = "btn削除u"
        Me.btn削除u.TabStop = False
        Me.btn削除u.UseVisualStyleBackColor = True
        '
        'btn新規u
        '
        Me.btn新規u.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn新規u, "btn新規u")
        Me.btn新規u.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn新規u.Name = "btn新規u"
        Me.btn新規u.TabStop = False
        Me.btn新規u.UseVisualStyleBackColor = True
        '
        'tp管理者登録
        '
        Me.tp管理者登録.Controls.Add(Me.TableLayoutPanel2)
        Me.tp管理者登録.Controls.Add(Me.Panel2)
        resources.ApplyResources(Me.tp管理者登録, "tp管理者登録")
        Me.tp管理者登録.Name = "tp管理者登録"
        Me.tp管理者登録.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.Panel11, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel16, 0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Panel12)
        Me.Panel11.Controls.Add(Me.Panel14)
        resources.ApplyResources(Me.Panel11, "Panel11")
        Me.Panel11.Name = "Panel11"
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.lvコース管理者a)
        resources.ApplyResources(Me.Panel12, "Panel12")
        Me.Panel12.Name = "Panel12"
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.cmb管理者区分a)
        Me.Panel14.Controls.Add(Me.txt管理者メールアドレス2a)
        Me.Panel14.Controls.Add(Me.lbl管理者メールアドレス2a)
        Me.Panel14.Controls.Add(Me.txt管理者メールアドレス1a)
        Me.Panel14.Controls.Add(Me.lbl管理者メールアドレス1a)
        Me.Panel14.Controls.Add(Me.btn更新a)
        Me.Panel14.Controls.Add(Me.txt登録日a)
        Me.Panel14.Controls.Add(Me.txt管理者パスワードa)
        Me.Panel14.Controls.Add(Me.txt管理者IDa)
        Me.Panel14.Controls.Add(Me.txt管理者ログインIDa)
        Me.Panel14.Controls.Add(Me.txt管理者名a)
        Me.Panel14.Controls.Add(Me.Label9)
        Me.Panel14.Controls.Add(Me.Label5)
        Me.Panel14.Controls.Add(Me.Label8)
        Me.Panel14.Controls.Add(Me.lbl管理者名a)
        Me.Panel14.Controls.Add(Me.lbl管理者パスワードa)
        resources.ApplyResources(Me.Panel14, "Panel14")
        Me.Panel14.Name = "Panel14"
        '
        'cmb管理者区分a
        '
        Me.cmb管理者区分a.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb管理者区分a.FormattingEnabled = True
        Me.cmb管理者区分a.Items.AddRange(New Object() {resources.GetString("cmb管理者区分a.Items"), resources.GetString("cmb管理者区分a.Items1"), resources.GetString("cmb管理者区分a.Items2")})
        resources.ApplyResources(Me.cmb管理者区分a, "cmb管理者区分a")
        Me.cmb管理者区分a.Name = "cmb管理者区分a"
        '
        'txt管理者メールアドレス2a
        '
        resources.ApplyResources(Me.txt管理者メールアドレス2a, "txt管理者メールアドレス2a")
        Me.txt管理者メールアドレス2a.Name = "txt管理者メールアドレス2a"
        Me.txt管理者メールアドレス2a.ReadOnly = True
        Me.txt管理者メールアドレス2a.TabStop = False
        '
        'lbl管理者メールアドレス2a
        '
        resources.ApplyResources(Me.lbl管理者メールアドレス2a, "lbl管理者メールアドレス2a")
        Me.lbl管理者メールアドレス2a.Name = "lbl管理者メールアドレス2a"
        '
        'txt管理者メールアドレス1a
        '
        resources.ApplyResources(Me.txt管理者メールアドレス1a, "txt管理者メールアドレス1a")
        Me.txt管理者メールアドレス1a.Name = "txt管理者メールアドレス1a"
        Me.txt管理者メールアドレス1a.ReadOnly = True
        Me.txt管理者メールアドレス1a.TabStop = False
        '
        'lbl管理者メールアドレス1a
        '
        resources.ApplyResources(Me.lbl管理者メールアドレス1a, "lbl管理者メールアドレス1a")
        Me.lbl管理者メールアドレス1a.Name = "lbl管理者メールアドレス1a"
        '
        'btn更新a
        '
        Me.btn更新a.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn更新a, "btn更新a")
        Me.btn更新a.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn更新a.Name = "btn更新a"
        Me.btn更新a.UseVisualStyleBackColor = True
        '
        'txt登録日a
        '
        resources.ApplyResources(Me.txt登録日a, "txt登録日a")
        Me.txt登録日a.Name = "txt登録日a"
        Me.txt登録日a.ReadOnly = True
        Me.txt登録日a.TabStop = False
        '
        'txt管理者パスワードa
        '
        resources.ApplyResources(Me.txt管理者パスワードa, "txt管理者パスワードa")
        Me.txt管理者パスワードa.Name = "txt管理者パスワードa"
        Me.txt管理者パスワードa.ReadOnly = True
        Me.txt管理者パスワードa.TabStop = False
        '
        'txt管理者IDa
        '
        resources.ApplyResources(Me.txt管理者IDa, "txt管理者IDa")
        Me.txt管理者IDa.Name = "txt管理者IDa"
        Me.txt管理者IDa.ReadOnly = True
        Me.txt管理者IDa.TabStop = False
        '
        'txt管理者ログインIDa
        '
        resources.ApplyResources(Me.txt管理者ログインIDa, "txt管理者ログインIDa")
        Me.txt管理者ログインIDa.Name = "txt管理者ログインIDa"
        '
        'txt管理者名a
        '
        resources.ApplyResources(Me.txt管理者名a, "txt管理者名a")
        Me.txt管理者名a.Name = "txt管理者名a"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'lbl管理者名a
        '
        resources.ApplyResources(Me.lbl管理者名a, "lbl管理者名a")
        Me.lbl管理者名a.Name = "lbl管理者名a"
        '
        'lbl管理者パスワードa
        '
        resources.ApplyResources(Me.lbl管理者パスワードa, "lbl管理者パスワードa")
        Me.lbl管理者パスワードa.Name = "lbl管理者パスワードa"
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.lv管理者a)
        resources.ApplyResources(Me.Panel16, "Panel16")
        Me.Panel16.Name = "Panel16"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lbl管理者名簿パス)
        Me.Panel2.Controls.Add(Me.btn管理者名簿編集)
        Me.Panel2.Controls.Add(Me.btn管理者名簿)
        Me.Panel2.Controls.Add(Me.lbl管理者名簿)
        Me.Panel2.Controls.Add(Me.btnツールa)
        Me.Panel2.Controls.Add(Me.btn削除a)
        Me.Panel2.Controls.Add(Me.btn新規a)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'lbl管理者名簿パス
        '
        resources.ApplyResources(Me.lbl管理者名簿パス, "lbl管理者名簿パス")
        Me.lbl管理者名簿パス.Name = "lbl管理者名簿パス"
        '
        'btn管理者名簿編集
        '
        Me.btn管理者名簿編集.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn管理者名簿編集, "btn管理者名簿編集")
        Me.btn管理者名簿編集.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn管理者名簿編集.Name = "btn管理者名簿編集"
        Me.btn管理者名簿編集.TabStop = False
        Me.btn管理者名簿編集.UseVisualStyleBackColor = True
        '
        'btn管理者名簿
        '
        Me.btn管理者名簿.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn管理者名簿, "btn管理者名簿")
        Me.btn管理者名簿.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn管理者名簿.Name = "btn管理者名簿"
        Me.btn管理者名簿.TabStop = False
        Me.btn管理者名簿.UseVisualStyleBackColor = True
        '
        'lbl管理者名簿
        '
        resources.ApplyResources(Me.lbl管理者名簿, "lbl管理者名簿")
        Me.lbl管理者名簿.Name = "lbl管理者名簿"
        '
        'btnツールa
        '
        Me.btnツールa.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnツールa, "btnツールa")
        Me.btnツールa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnツールa.Name = "btnツールa"
        Me.btnツールa.TabStop = False
        Me.btnツールa.UseVisualStyleBackColor = True
        '
        'btn削除a
        '
        Me.btn削除a.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn削除a, "btn削除a")
        Me.btn削除a.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn削除a.Name = "btn削除a"
        Me.btn削除a.TabStop = False
        Me.btn削除a.UseVisualStyleBackColor = True
        '
        'btn新規a
        '
        Me.btn新規a.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn新規a, "btn新規a")
        Me.btn新規a.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn新規a.Name = "btn新規a"
        Me.btn新規a.TabStop = False
        Me.btn新規a.UseVisualStyleBackColor = True
        '
        'tpコース登録
        '
        Me.tpコース登録.Controls.Add(Me.TableLayoutPanel1)
        Me.tpコース登録.Controls.Add(Me.Panel1)
        resources.ApplyResources(Me.tpコース登録, "tpコース登録")
        Me.tpコース登録.Name = "tpコース登録"
        Me.tpコース登録.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel9, 0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.TabControl2)
        Me.Panel4.Controls.Add(Me.Panel8)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        resources.ApplyResources(Me.TabControl2, "TabControl2")
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lv利用者c)
        Me.TabPage1.Controls.Add(Me.Panel20)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.lbl人数)
        resources.ApplyResources(Me.Panel20, "Panel20")
        Me.Panel20.Name = "Panel20"
        '
        'lbl人数
        '
        resources.ApplyResources(Me.lbl人数, "lbl人数")
        Me.lbl人数.Name = "lbl人数"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lv試験)
        Me.TabPage2.Controls.Add(Me.Panel27)
        Me.TabPage2.Controls.Add(Me.Panel19)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel27
        '
        Me.Panel27.Controls.Add(Me.ckPowerPointロック解除)
        Me.Panel27.Controls.Add(Me.ckExcelロック解除)
        Me.Panel27.Controls.Add(Me.ckWordロック解除)
        Me.Panel27.Controls.Add(Me.ckOfficeごとにロックを解除する)
        resources.ApplyResources(Me.Panel27, "Panel27")
        Me.Panel27.Name = "Panel27"
        '
        'ckPowerPointロック解除
        '
        resources.ApplyResources(Me.ckPowerPointロック解除, "ckPowerPointロック解除")
        Me.ckPowerPointロック解除.Name = "ckPowerPointロック解除"
        Me.ckPowerPointロック解除.UseVisualStyleBackColor = True
        '
        'ckExcelロック解除
        '
        resources.ApplyResources(Me.ckExcelロック解除, "ckExcelロック解除")
        Me.ckExcelロック解除.Name = "ckExcelロック解除"
        Me.ckExcelロック解除.UseVisualStyleBackColor = True
        '
        'ckWordロック解除
        '
        resources.ApplyResources(Me.ckWordロック解除, "ckWordロック解除")
        Me.ckWordロック解除.Name = "ckWordロック解除"
        Me.ckWordロック解除.UseVisualStyleBackColor = True
        '
        'ckOfficeごとにロックを解除する
        '
        resources.ApplyResources(Me.ckOfficeごとにロックを解除する, "ckOfficeごとにロックを解除する")
        Me.ckOfficeごとにロックを解除する.Name = "ckOfficeごとにロックを解除する"
        Me.ckOfficeごとにロックを解除する.UseVisualStyleBackColor = True
        '
        'Panel19
        '
        Me.Panel19.Controls.Add(Me.Label18)
        Me.Panel19.Controls.Add(Me.cmb自動ロック時間)
        Me.Panel19.Controls.Add(Me.ck自動ロック)
        Me.Panel19.Controls.Add(Me.btn試験のロックと解除)
        resources.ApplyResources(Me.Panel19, "Panel19")
        Me.Panel19.Name = "Panel19"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'cmb自動ロック時間
        '
        Me.cmb自動ロック時間.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb自動ロック時間.FormattingEnabled = True
        Me.cmb自動ロック時間.Items.AddRange(New Object() {resources.GetString("cmb自動ロック時間.Items"), resources.GetString("cmb自動ロック時間.Items1"), resources.GetString("cmb自動ロック時間.Items2"), resources.GetString("cmb自動ロック時間.Items3"), resources.GetString("cmb自動ロック時間.Items4"), resources.GetString("cmb自動ロック時間.Items5"), resources.GetString("cmb自動ロック時間.Items6")})
        resources.ApplyResources(Me.cmb自動ロック時間, "cmb自動ロック時間")
        Me.cmb自動ロック時間.Name = "cmb自動ロック時間"
        '
        'ck自動ロック
        '
        resources.ApplyResources(Me.ck自動ロック, "ck自動ロック")
        Me.ck自動ロック.Name = "ck自動ロック"
        Me.ck自動ロック.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.lbl正答確率低い)
        Me.Panel8.Controls.Add(Me.lbl正答確率高い)
        Me.Panel8.Controls.Add(Me.lbl目標正答確率指定値)
        Me.Panel8.Controls.Add(Me.TrackBar目標正答確率指定値)
        Me.Panel8.Controls.Add(Me.ck目標正答確率を指定する)
        Me.Panel8.Controls.Add(Me.ckダミー)
        Me.Panel8.Controls.Add(Me.ck過去の試験結果を表示する)
        Me.Panel8.Controls.Add(Me.ck試験直後に試験結果を表示しない)
        Me.Panel8.Controls.Add(Me.ck習熟度をダウンさせる)
        Me.Panel8.Controls.Add(Me.ck習熟度の連続アップを許可する)
        Me.Panel8.Controls.Add(Me.btn更新c)
        Me.Panel8.Controls.Add(Me.txt登録日c)
        Me.Panel8.Controls.Add(Me.txtコースIDc)
        Me.Panel8.Controls.Add(Me.txtコース名c)
        Me.Panel8.Controls.Add(Me.Label1)
        Me.Panel8.Controls.Add(Me.Label6)
        resources.ApplyResources(Me.Panel8, "Panel8")
        Me.Panel8.Name = "Panel8"
        '
        'lbl正答確率低い
        '
        resources.ApplyResources(Me.lbl正答確率低い, "lbl正答確率低い")
        Me.lbl正答確率低い.Name = "lbl正答確率低い"
        '
        'lbl正答確率高い
        '
        resources.ApplyResources(Me.lbl正答確率高い, "lbl正答確率高い")
        Me.lbl正答確率高い.Name = "lbl正答確率高い"
        '
        'lbl目標正答確率指定値
        '
        resources.ApplyResources(Me.lbl目標正答確率指定値, "lbl目標正答確率指定値")
        Me.lbl目標正答確率指定値.Name = "lbl目標正答確率指定値"
        '
        'TrackBar目標正答確率指定値
        '
        resources.ApplyResources(Me.TrackBar目標正答確率指定値, "TrackBar目標正答確率指定値")
        Me.TrackBar目標正答確率指定値.Maximum = 95
        Me.TrackBar目標正答確率指定値.Minimum = 50
        Me.TrackBar目標正答確率指定値.Name = "TrackBar目標正答確率指定値"
        Me.TrackBar目標正答確率指定値.SmallChange = 5
        Me.TrackBar目標正答確率指定値.TickFrequency = 5
        Me.TrackBar目標正答確率指定値.Value = 80
        '
        'ck目標正答確率を指定する
        '
        resources.ApplyResources(Me.ck目標正答確率を指定する, "ck目標正答確率を指定する")
        Me.ck目標正答確率を指定する.Name = "ck目標正答確率を指定する"
        Me.ck目標正答確率を指定する.UseVisualStyleBackColor = True
        '
        'ckダミー
        '
        resources.ApplyResources(Me.ckダミー, "ckダミー")
        Me.ckダミー.Name = "ckダミー"
        Me.ckダミー.UseVisualStyleBackColor = True
        '
        'ck過去の試験結果を表示する
        '
        resources.ApplyResources(Me.ck過去の試験結果を表示する, "ck過去の試験結果を表示する")
        Me.ck過去の試験結果を表示する.Name = "ck過去の試験結果を表示する"
        Me.ck過去の試験結果を表示する.UseVisualStyleBackColor = True
        '
        'ck試験直後に試験結果を表示しない
        '
        resources.ApplyResources(Me.ck試験直後に試験結果を表示しない, "ck試験直後に試験結果を表示しない")
        Me.ck試験直後に試験結果を表示しない.Name = "ck試験直後に試験結果を表示しない"
        Me.ck試験直後に試験結果を表示しない.UseVisualStyleBackColor = True
        '
        'ck習熟度をダウンさせる
        '
        resources.ApplyResources(Me.ck習熟度をダウンさせる, "ck習熟度をダウンさせる")
        Me.ck習熟度をダウンさせる.Name = "ck習熟度をダウンさせる"
        Me.ck習熟度をダウンさせる.UseVisualStyleBackColor = True
        '
        'ck習熟度の連続アップを許可する
        '
        resources.ApplyResources(Me.ck習熟度の連続アップを許可する, "ck習熟度の連続アップを許可する")
        Me.ck習熟度の連続アップを許可する.Name = "ck習熟度の連続アップを許可する"
        Me.ck習熟度の連続アップを許可する.UseVisualStyleBackColor = True
        '
        'btn更新c
        '
        Me.btn更新c.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn更新c, "btn更新c")
        Me.btn更新c.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn更新c.Name = "btn更新c"
        Me.btn更新c.UseVisualStyleBackColor = True
        '
        'txt登録日c
        '
        resources.ApplyResources(Me.txt登録日c, "txt登録日c")
        Me.txt登録日c.Name = "txt登録日c"
        Me.txt登録日c.ReadOnly = True
        Me.txt登録日c.TabStop = False
        '
        'txtコースIDc
        '
        resources.ApplyResources(Me.txtコースIDc, "txtコースIDc")
        Me.txtコースIDc.Name = "txtコースIDc"
        Me.txtコースIDc.ReadOnly = True
        Me.txtコースIDc.TabStop = False
        '
        'txtコース名c
        '
        resources.ApplyResources(Me.txtコース名c, "txtコース名c")
        Me.txtコース名c.Name = "txtコース名c"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.lvコースc)
        resources.ApplyResources(Me.Panel9, "Panel9")
        Me.Panel9.Name = "Panel9"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnツールc)
        Me.Panel1.Controls.Add(Me.btn削除c)
        Me.Panel1.Controls.Add(Me.btn新規c)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'btnツールc
        '
        Me.btnツールc.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnツールc, "btnツールc")
        Me.btnツールc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnツールc.Name = "btnツールc"
        Me.btnツールc.TabStop = False
        Me.btnツールc.UseVisualStyleBackColor = True
        '
        'btn削除c
        '
        Me.btn削除c.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn削除c, "btn削除c")
        Me.btn削除c.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn削除c.Name = "btn削除c"
        Me.btn削除c.TabStop = False
        Me.btn削除c.UseVisualStyleBackColor = True
        '
        'btn新規c
        '
        Me.btn新規c.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn新規c, "btn新規c")
        Me.btn新規c.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn新規c.Name = "btn新規c"
        Me.btn新規c.TabStop = False
        Me.btn新規c.UseVisualStyleBackColor = True
        '
        'btn閉じる
        '
        Me.btn閉じる.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn閉じる, "btn閉じる")
        Me.btn閉じる.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn閉じる.Name = "btn閉じる"
        Me.btn閉じる.TabStop = False
        Me.btn閉じる.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpコース登録)
        Me.TabControl1.Controls.Add(Me.tp管理者登録)
        Me.TabControl1.Controls.Add(Me.tp利用者登録)
        Me.TabControl1.Controls.Add(Me.tp同時アクセス)
        Me.TabControl1.Controls.Add(Me.tpスクール情報)
        Me.TabControl1.Controls.Add(Me.tpPS利用権)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'tp同時アクセス
        '
        Me.tp同時アクセス.Controls.Add(Me.Split同時アクセス)
        Me.tp同時アクセス.Controls.Add(Me.Panel13)
        Me.tp同時アクセス.Controls.Add(Me.Panel10)
        resources.ApplyResources(Me.tp同時アクセス, "tp同時アクセス")
        Me.tp同時アクセス.Name = "tp同時アクセス"
        Me.tp同時アクセス.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        resources.ApplyResources(Me.Panel13, "Panel13")
        Me.Panel13.Name = "Panel13"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.lbl同時アクセス数)
        Me.Panel10.Controls.Add(Me.txt同時アクセス数)
        Me.Panel10.Controls.Add(Me.ck同時アクセス有効)
        resources.ApplyResources(Me.Panel10, "Panel10")
        Me.Panel10.Name = "Panel10"
        '
        'lbl同時アクセス数
        '
        resources.ApplyResources(Me.lbl同時アクセス数, "lbl同時アクセス数")
        Me.lbl同時アクセス数.Name = "lbl同時アクセス数"
        '
        'txt同時アクセス数
        '
        resources.ApplyResources(Me.txt同時アクセス数, "txt同時アクセス数")
        Me.txt同時アクセス数.Name = "txt同時アクセス数"
        Me.txt同時アクセス数.ReadOnly = True
        '
        'ck同時アクセス有効
        '
        resources.ApplyResources(Me.ck同時アクセス有効, "ck同時アクセス有効")
        Me.ck同時アクセス有効.Name = "ck同時アクセス有効"
        Me.ck同時アクセス有効.UseVisualStyleBackColor = True
        '
        'tpスクール情報
        '
        Me.tpスクール情報.Controls.Add(Me.pnSchool)
        resources.ApplyResources(Me.tpスクール情報, "tpスクール情報")
        Me.tpスクール情報.Name = "tpスクール情報"
        Me.tpスクール情報.UseVisualStyleBackColor = True
        '
        'pnSchool
        '
        Me.pnSchool.Controls.Add(Me.txtパスワード設定コメント)
        Me.pnSchool.Controls.Add(Me.ckパスワード設定コメント有効)
        Me.pnSchool.Controls.Add(Me.ckサマリーツール権限制限有効)
        Me.pnSchool.Controls.Add(Me.ck利用者によるアカウント作成有効)
        Me.pnSchool.Controls.Add(Me.lblコメント)
        Me.pnSchool.Controls.Add(Me.ck共用型)
        Me.pnSchool.Controls.Add(Me.ckPCログイン名をログインIDにする)
        Me.pnSchool.Controls.Add(Me.Label16)
        Me.pnSchool.Controls.Add(Me.txt年度開始日)
        Me.pnSchool.Controls.Add(Me.Label14)
        Me.pnSchool.Controls.Add(Me.lbスクール科目)
        Me.pnSchool.Controls.Add(Me.btnメイン運用者パスワードリセット)
        Me.pnSchool.Controls.Add(Me.btnメイン運用者メールアドレスリセット)
        Me.pnSchool.Controls.Add(Me.Label11)
        Me.pnSchool.Controls.Add(Me.Label10)
        Me.pnSchool.Controls.Add(Me.txtメイン運用者メールアドレス2)
        Me.pnSchool.Controls.Add(Me.txtメイン運用者メールアドレス1)
        Me.pnSchool.Controls.Add(Me.ck購入チェック)
        Me.pnSchool.Controls.Add(Me.ck管理者本人がパスワードを設定する)
        Me.pnSchool.Controls.Add(Me.ck利用者本人がパスワードを設定する)
        Me.pnSchool.Controls.Add(Me.ck個人情報を登録しない)
        Me.pnSchool.Controls.Add(Me.Label26)
        Me.pnSchool.Controls.Add(Me.txtドメイン名)
        Me.pnSchool.Controls.Add(Me.Label25)
        Me.pnSchool.Controls.Add(Me.ckログインIDをメールアドレス1の既定値にする)
        Me.pnSchool.Controls.Add(Me.btn更新s)
        Me.pnSchool.Controls.Add(Me.txt契約終了日)
        Me.pnSchool.Controls.Add(Me.txt契約開始日)
        Me.pnSchool.Controls.Add(Me.txt登録日s)
        Me.pnSchool.Controls.Add(Me.txtメイン運用者パスワード)
        Me.pnSchool.Controls.Add(Me.txtメイン運用者名)
        Me.pnSchool.Controls.Add(Me.txtスクール名)
        Me.pnSchool.Controls.Add(Me.txtスクールID)
        Me.pnSchool.Controls.Add(Me.Label21)
        Me.pnSchool.Controls.Add(Me.Label7)
        Me.pnSchool.Controls.Add(Me.Label12)
        Me.pnSchool.Controls.Add(Me.Label22)
        Me.pnSchool.Controls.Add(Me.Label23)
        Me.pnSchool.Controls.Add(Me.Label24)
        resources.ApplyResources(Me.pnSchool, "pnSchool")
        Me.pnSchool.Name = "pnSchool"
        '
        'txtパスワード設定コメント
        '
        resources.ApplyResources(Me.txtパスワード設定コメント, "txtパスワード設定コメント")
        Me.txtパスワード設定コメント.Name = "txtパスワード設定コメント"
        '
        'ckパスワード設定コメント有効
        '
        resources.ApplyResources(Me.ckパスワード設定コメント有効, "ckパスワード設定コメント有効")
        Me.ckパスワード設定コメント有効.Name = "ckパスワード設定コメント有効"
        Me.ckパスワード設定コメント有効.UseVisualStyleBackColor = True
        '
        'ckサマリーツール権限制限有効
        '
        resources.ApplyResources(Me.ckサマリーツール権限制限有効, "ckサマリーツール権限制限有効")
        Me.ckサマリーツール権限制限有効.Name = "ckサマリーツール権限制限有効"
        Me.ckサマリーツール権限制限有効.UseVisualStyleBackColor = True
        '
        'ck利用者によるアカウント作成有効
        '
        resources.ApplyResources(Me.ck利用者によるアカウント作成有効, "ck利用者によるアカウント作成有効")
        Me.ck利用者によるアカウント作成有効.Name = "ck利用者によるアカウント作成有効"
        Me.ck利用者によるアカウント作成有効.UseVisualStyleBackColor = True
        '
        'lblコメント
        '
        resources.ApplyResources(Me.lblコメント, "lblコメント")
        Me.lblコメント.Name = "lblコメント"
        '
        'ck共用型
        '
        resources.ApplyResources(Me.ck共用型, "ck共用型")
        Me.ck共用型.Name = "ck共用型"
        Me.ck共用型.UseVisualStyleBackColor = True
        '
        'ckPCログイン名をログインIDにする
        '
        resources.ApplyResources(Me.ckPCログイン名をログインIDにする, "ckPCログイン名をログインIDにする")
        Me.ckPCログイン名をログインIDにする.Name = "ckPCログイン名をログインIDにする"
        Me.ckPCログイン名をログインIDにする.UseVisualStyleBackColor = True
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'txt年度開始日
        '
        resources.ApplyResources(Me.txt年度開始日, "txt年度開始日")
        Me.txt年度開始日.Name = "txt年度開始日"
        Me.txt年度開始日.ReadOnly = True
        Me.txt年度開始日.TabStop = False
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'lbスクール科目
        '
        Me.lbスクール科目.FormattingEnabled = True
        resources.ApplyResources(Me.lbスクール科目, "lbスクール科目")
        Me.lbスクール科目.Name = "lbスクール科目"
        '
        'btnメイン運用者パスワードリセット
        '
        resources.ApplyResources(Me.btnメイン運用者パスワードリセット, "btnメイン運用者パスワードリセット")
        Me.btnメイン運用者パスワードリセット.Name = "btnメイン運用者パスワードリセット"
        Me.btnメイン運用者パスワードリセット.TabStop = False
        Me.btnメイン運用者パスワードリセット.UseVisualStyleBackColor = True
        '
        'btnメイン運用者メールアドレスリセット
        '
        resources.ApplyResources(Me.btnメイン運用者メールアドレスリセット, "btnメイン運用者メールアドレスリセット")
        Me.btnメイン運用者メールアドレスリセット.Name = "btnメイン運用者メールアドレスリセット"
        Me.btnメイン運用者メールアドレスリセット.TabStop = False
        Me.btnメイン運用者メールアドレスリセット.UseVisualStyleBackColor = True
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'txtメイン運用者メールアドレス2
        '
        resources.ApplyResources(Me.txtメイン運用者メールアドレス2, "txtメイン運用者メールアドレス2")
        Me.txtメイン運用者メールアドレス2.Name = "txtメイン運用者メールアドレス2"
        Me.txtメイン運用者メールアドレス2.ReadOnly = True
        Me.txtメイン運用者メールアドレス2.TabStop = False
        '
        'txtメイン運用者メールアドレス1
        '
        resources.ApplyResources(Me.txtメイン運用者メールアドレス1, "txtメイン運用者メールアドレス1")
        Me.txtメイン運用者メールアドレス1.Name = "txtメイン運用者メールアドレス1"
        Me.txtメイン運用者メールアドレス1.ReadOnly = True
        Me.txtメイン運用者メールアドレス1.TabStop = False
        '
        'ck購入チェック
        '
        resources.ApplyResources(Me.ck購入チェック, "ck購入チェック")
        Me.ck購入チェック.Name = "ck購入チェック"
        Me.ck購入チェック.TabStop = False
        Me.ck購入チェック.UseVisualStyleBackColor = True
        '
        'ck管理者本人がパスワードを設定する
        '
        resources.ApplyResources(Me.ck管理者本人がパスワードを設定する, "ck管理者本人がパスワードを設定する")
        Me.ck管理者本人がパスワードを設定する.Name = "ck管理者本人がパスワードを設定する"
        Me.ck管理者本人がパスワードを設定する.TabStop = False
        Me.ck管理者本人がパスワードを設定する.UseVisualStyleBackColor = True
        '
        'ck利用者本人がパスワードを設定する
        '
        resources.ApplyResources(Me.ck利用者本人がパスワードを設定する, "ck利用者本人がパスワードを設定する")
        Me.ck利用者本人がパスワードを設定する.Name = "ck利用者本人がパスワードを設定する"
        Me.ck利用者本人がパスワードを設定する.TabStop = False
        Me.ck利用者本人がパスワードを設定する.UseVisualStyleBackColor = True
        '
        'ck個人情報を登録しない
        '
        resources.ApplyResources(Me.ck個人情報を登録しない, "ck個人情報を登録しない")
        Me.ck個人情報を登録しない.Name = "ck個人情報を登録しない"
        Me.ck個人情報を登録しない.TabStop = False
        Me.ck個人情報を登録しない.UseVisualStyleBackColor = True
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'txtドメイン名
        '
        resources.ApplyResources(Me.txtドメイン名, "txtドメイン名")
        Me.txtドメイン名.Name = "txtドメイン名"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'ckログインIDをメールアドレス1の既定値にする
        '
        resources.ApplyResources(Me.ckログインIDをメールアドレス1の既定値にする, "ckログインIDをメールアドレス1の既定値にする")
        Me.ckログインIDをメールアドレス1の既定値にする.Name = "ckログインIDをメールアドレス1の既定値にする"
        Me.ckログインIDをメールアドレス1の既定値にする.UseVisualStyleBackColor = True
        '
        'btn更新s
        '
        Me.btn更新s.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn更新s, "btn更新s")
        Me.btn更新s.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn更新s.Name = "btn更新s"
        Me.btn更新s.TabStop = False
        Me.btn更新s.UseVisualStyleBackColor = True
        '
        'txt契約終了日
        '
        resources.ApplyResources(Me.txt契約終了日, "txt契約終了日")
        Me.txt契約終了日.Name = "txt契約終了日"
        Me.txt契約終了日.ReadOnly = True
        Me.txt契約終了日.TabStop = False
        '
        'txt契約開始日
        '
        resources.ApplyResources(Me.txt契約開始日, "txt契約開始日")
        Me.txt契約開始日.Name = "txt契約開始日"
        Me.txt契約開始日.ReadOnly = True
        Me.txt契約開始日.TabStop = False
        '
        'txt登録日s
        '
        resources.ApplyResources(Me.txt登録日s, "txt登録日s")
        Me.txt登録日s.Name = "txt登録日s"
        Me.txt登録日s.ReadOnly = True
        Me.txt登録日s.TabStop = False
        '
        'txtメイン運用者パスワード
        '
        resources.ApplyResources(Me.txtメイン運用者パスワード, "txtメイン運用者パスワード")
        Me.txtメイン運用者パスワード.Name = "txtメイン運用者パスワード"
        Me.txtメイン運用者パスワード.ReadOnly = True
        Me.txtメイン運用者パスワード.TabStop = False
        '
        'txtメイン運用者名
        '
        resources.ApplyResources(Me.txtメイン運用者名, "txtメイン運用者名")
        Me.txtメイン運用者名.Name = "txtメイン運用者名"
        '
        'txtスクール名
        '
        resources.ApplyResources(Me.txtスクール名, "txtスクール名")
        Me.txtスクール名.Name = "txtスクール名"
        '
        'txtスクールID
        '
        resources.ApplyResources(Me.txtスクールID, "txtスクールID")
        Me.txtスクールID.Name = "txtスクールID"
        Me.txtスクールID.ReadOnly = True
        Me.txtスクールID.TabStop = False
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'tpPS利用権
        '
        Me.tpPS利用権.Controls.Add(Me.SplitContainer1)
        resources.ApplyResources(Me.tpPS利用権, "tpPS利用権")
        Me.tpPS利用権.Name = "tpPS利用権"
        Me.tpPS利用権.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lvPS利用権)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel22)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lvPS利用済)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel24)
        '
        'lvPS利用権
        '
        Me.lvPS利用権.ContextMenuStrip = Me.Contextツール
        resources.ApplyResources(Me.lvPS利用権, "lvPS利用権")
        Me.lvPS利用権.FullRowSelect = True
        Me.lvPS利用権.GridLines = True
        Me.lvPS利用権.HideSelection = False
        Me.lvPS利用権.MultiSelect = False
        Me.lvPS利用権.Name = "lvPS利用権"
        Me.lvPS利用権.UseCompatibleStateImageBehavior = False
        Me.lvPS利用権.View = System.Windows.Forms.View.Details
        '
        'Contextツール
        '
        Me.Contextツール.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Contextツール.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuQuickGuideOperator, Me.menuPSOperatorManual, Me.menuCATGuideOperator, Me.menu利用者管理者登録履歴, Me.separatorStaff, Me.menuスタッフ専用})
        Me.Contextツール.Name = "Contextツール"
        resources.ApplyResources(Me.Contextツール, "Contextツール")
        '
        'menuQuickGuideOperator
        '
        Me.menuQuickGuideOperator.Name = "menuQuickGuideOperator"
        resources.ApplyResources(Me.menuQuickGuideOperator, "menuQuickGuideOperator")
        '
        'menuPSOperatorManual
        '
        Me.menuPSOperatorManual.Name = "menuPSOperatorManual"
        resources.ApplyResources(Me.menuPSOperatorManual, "menuPSOperatorManual")
        '
        'menuCATGuideOperator
        '
        Me.menuCATGuideOperator.Name = "menuCATGuideOperator"
        resources.ApplyResources(Me.menuCATGuideOperator, "menuCATGuideOperator")
        '
        'menu利用者管理者登録履歴
        '
        Me.menu利用者管理者登録履歴.Name = "menu利用者管理者登録履歴"
        resources.ApplyResources(Me.menu利用者管理者登録履歴, "menu利用者管理者登録履歴")
        '
        'separatorStaff
        '
        Me.separatorStaff.Name = "separatorStaff"
        resources.ApplyResources(Me.separatorStaff, "separatorStaff")
        '
        'menuスタッフ専用
        '
        Me.menuスタッフ専用.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu利用者管理者登録履歴staff})
        Me.menuスタッフ専用.Name = "menuスタッフ専用"
        resources.ApplyResources(Me.menuスタッフ専用, "menuスタッフ専用")
        '
        'menu利用者管理者登録履歴staff
        '
        Me.menu利用者管理者登録履歴staff.Name = "menu利用者管理者登録履歴staff"
        resources.ApplyResources(Me.menu利用者管理者登録履歴staff, "menu利用者管理者登録履歴staff")
        '
        'Panel22
        '
        Me.Panel22.Controls.Add(Me.Label20)
        resources.ApplyResources(Me.Panel22, "Panel22")
        Me.Panel22.Name = "Panel22"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'lvPS利用済
        '
        Me.lvPS利用済.ContextMenuStrip = Me.Contextツール
        resources.ApplyResources(Me.lvPS利用済, "lvPS利用済")
        Me.lvPS利用済.FullRowSelect = True
        Me.lvPS利用済.GridLines = True
        Me.lvPS利用済.HideSelection = False
        Me.lvPS利用済.MultiSelect = False
        Me.lvPS利用済.Name = "lvPS利用済"
        Me.lvPS利用済.UseCompatibleStateImageBehavior = False
        Me.lvPS利用済.View = System.Windows.Forms.View.Details
        '
        'Panel24
        '
        Me.Panel24.Controls.Add(Me.Label27)
        resources.ApplyResources(Me.Panel24, "Panel24")
        Me.Panel24.Name = "Panel24"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'lblスクール
        '
        resources.ApplyResources(Me.lblスクール, "lblスクール")
        Me.lblスクール.Name = "lblスクール"
        '
        'lbl契約期間
        '
        resources.ApplyResources(Me.lbl契約期間, "lbl契約期間")
        Me.lbl契約期間.Name = "lbl契約期間"
        '
        'lbl利用者登録可能数
        '
        resources.ApplyResources(Me.lbl利用者登録可能数, "lbl利用者登録可能数")
        Me.lbl利用者登録可能数.Name = "lbl利用者登録可能数"
        '
        'Contextスタッフツール
        '
        Me.Contextスタッフツール.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Contextスタッフツール.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuスクール科目, Me.menu年度})
        Me.Contextスタッフツール.Name = "Contextツール"
        resources.ApplyResources(Me.Contextスタッフツール, "Contextスタッフツール")
        '
        'menuスクール科目
        '
        Me.menuスクール科目.Name = "menuスクール科目"
        resources.ApplyResources(Me.menuスクール科目, "menuスクール科目")
        '
        'menu年度
        '
        Me.menu年度.Name = "menu年度"
        resources.ApplyResources(Me.menu年度, "menu年度")
        '
        'lbl管理者情報
        '
        resources.ApplyResources(Me.lbl管理者情報, "lbl管理者情報")
        Me.lbl管理者情報.Name = "lbl管理者情報"
        '
        'ckスタッフ専用
        '
        resources.ApplyResources(Me.ckスタッフ専用, "ckスタッフ専用")
        Me.ckスタッフ専用.Name = "ckスタッフ専用"
        Me.ckスタッフ専用.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Panel6)
        Me.Panel7.Controls.Add(Me.btnツール)
        resources.ApplyResources(Me.Panel7, "Panel7")
        Me.Panel7.Name = "Panel7"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.btnナレローへのフィードバック)
        Me.Panel6.Controls.Add(Me.btn閉じる)
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.Name = "Panel6"
        '
        'btnナレローへのフィードバック
        '
        Me.btnナレローへのフィードバック.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnナレローへのフィードバック, "btnナレローへのフィードバック")
        Me.btnナレローへのフィードバック.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnナレローへのフィードバック.Name = "btnナレローへのフィードバック"
        Me.btnナレローへのフィードバック.TabStop = False
        Me.btnナレローへのフィードバック.UseVisualStyleBackColor = True
        '
        'btnツール
        '
        Me.btnツール.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnツール, "btnツール")
        Me.btnツール.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnツール.Name = "btnツール"
        Me.btnツール.TabStop = False
        Me.btnツール.UseVisualStyleBackColor = True
        '
        'menu利用期限継続u_staff_old
        '
        Me.menu利用期限継続u_staff_old.Name = "menu利用期限継続u_staff_old"
        resources.ApplyResources(Me.menu利用期限継続u_staff_old, "menu利用期限継続u_staff_old")
        '
        'menu利用期限継続a_staff_old
        '
        Me.menu利用期限継続a_staff_old.Name = "menu利用期限継続a_staff_old"
        resources.ApplyResources(Me.menu利用期限継続a_staff_old, "menu利用期限継続a_staff_old")
        '
        'ps運用ツール
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.ckスタッフ専用)
        Me.Controls.Add(Me.lbl管理者情報)
        Me.Controls.Add(Me.lbl利用者登録可能数)
        Me.Controls.Add(Me.lbl契約期間)
        Me.Controls.Add(Me.lblスクール)
        Me.Controls.Add(Me.タイトル)
        Me.KeyPreview = True
        Me.Name = "ps運用ツール"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Split同時アクセス.Panel1.ResumeLayout(False)
        Me.Split同時アクセス.Panel2.ResumeLayout(False)
        CType(Me.Split同時アクセス, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Split同時アクセス.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Contextツールc.ResumeLayout(False)
        Me.Contextツールa.ResumeLayout(False)
        Me.Contextツールu.ResumeLayout(False)
        Me.tp利用者登録.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.PanelFilter.ResumeLayout(False)
        Me.PanelFilter.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.tp管理者登録.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.tpコース登録.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.TrackBar目標正答確率指定値, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tp同時アクセス.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.tpスクール情報.ResumeLayout(False)
        Me.pnSchool.ResumeLayout(False)
        Me.pnSchool.PerformLayout()
        Me.tpPS利用権.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Contextツール.ResumeLayout(False)
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Contextスタッフツール.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
