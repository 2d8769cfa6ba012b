Partial Class psスタッフツール
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.タイトル = New System.Windows.Forms.Label()
        Me.Contextツールs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu科目 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu科目テンプレート = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuグループ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuメールメッセージ = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuスクール科目_製品マスター = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuスクール科目 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuスクール学部 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuスクール年度 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuスクールビルダ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuスクール情報を出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuスクール設定情報を出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuスクール契約更新 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuスクール年度更新 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuユーザー登録情報を出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuコース利用者登録数 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu管理ツール = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu運用ツール = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu分析ツール = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu分析ツール_学習問題ログ = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuアクセス管理 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuアクセス管理_すべてのスクール = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuアクセスログ_CSV出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCATログ_CSV出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu利用者管理者登録ログ_CSV出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu利用者管理者登録ログ_CSV出力_Old = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuライセンス認証ログ_CSV出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuログインログ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuログインログスクール = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuログインログ削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuメール送信ログを出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuエラーログ = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu診断ログ = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu定期メールサポートテスト = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuメール送信テスト = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuクラウド判定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuファイルアップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuファイルダウンロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習ログバグ修正 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuポイントサマリーチェック = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習ログポイントサマリー不一致 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu大学生協リスト作成 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu高校リスト作成 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lvスクール = New System.Windows.Forms.ListView()
        Me.lvスクール科目 = New System.Windows.Forms.ListView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnツール = New System.Windows.Forms.Button()
        Me.btn閉じる = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.pnスクール明細 = New System.Windows.Forms.Panel()
        Me.ck利用者による認証取消不可 = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ck購入チェック管理機能無効 = New System.Windows.Forms.CheckBox()
        Me.txtパスワード設定コメント = New System.Windows.Forms.TextBox()
        Me.ckパスワード設定コメント有効 = New System.Windows.Forms.CheckBox()
        Me.ckサマリーツール権限制限有効 = New System.Windows.Forms.CheckBox()
        Me.ck利用者管理者登録履歴有効 = New System.Windows.Forms.CheckBox()
        Me.ck利用期限継続有効 = New System.Windows.Forms.CheckBox()
        Me.ck利用期限有効 = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt備考 = New System.Windows.Forms.TextBox()
        Me.ck出席管理有効 = New System.Windows.Forms.CheckBox()
        Me.btn学部登録 = New System.Windows.Forms.Button()
        Me.lblアンケート学部選択有効 = New System.Windows.Forms.Label()
        Me.ckアンケート学部選択有効 = New System.Windows.Forms.CheckBox()
        Me.btn個人情報同意内容編集 = New System.Windows.Forms.Button()
        Me.ck個人情報内容を指定する = New System.Windows.Forms.CheckBox()
        Me.ckメールアドレスを登録しない = New System.Windows.Forms.CheckBox()
        Me.ck利用者によるアカウント作成有効 = New System.Windows.Forms.CheckBox()
        Me.btnテンプレート_適用 = New System.Windows.Forms.Button()
        Me.ck個人情報を暗号化する = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnテンプレート_更新 = New System.Windows.Forms.Button()
        Me.btnテンプレート_削除 = New System.Windows.Forms.Button()
        Me.btnテンプレート_追加 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbスクール区分 = New System.Windows.Forms.ComboBox()
        Me.cmbテンプレート = New System.Windows.Forms.ComboBox()
        Me.cmbアンケート区分 = New System.Windows.Forms.ComboBox()
        Me.ckアンケート有効 = New System.Windows.Forms.CheckBox()
        Me.ck個人情報同意有効 = New System.Windows.Forms.CheckBox()
        Me.ckフィードバック利用者有効 = New System.Windows.Forms.CheckBox()
        Me.ckフィードバック有効 = New System.Windows.Forms.CheckBox()
        Me.lbl同時アクセス数 = New System.Windows.Forms.Label()
        Me.txt同時アクセス数 = New System.Windows.Forms.TextBox()
        Me.ck同時アクセス有効 = New System.Windows.Forms.CheckBox()
        Me.lblコメント = New System.Windows.Forms.Label()
        Me.ckPCログイン名をログインIDにする = New System.Windows.Forms.CheckBox()
        Me.ck共用型 = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt年度開始日 = New System.Windows.Forms.TextBox()
        Me.btn購入チェック製品 = New System.Windows.Forms.Button()
        Me.lbl購入チェック製品ID = New System.Windows.Forms.Label()
        Me.ck購入チェック = New System.Windows.Forms.CheckBox()
        Me.ck管理者本人がパスワードを設定する = New System.Windows.Forms.CheckBox()
        Me.ck利用者本人がパスワードを設定する = New System.Windows.Forms.CheckBox()
        Me.ck個人情報を登録しない = New System.Windows.Forms.CheckBox()
        Me.cmb利用者登録区分 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btn更新 = New System.Windows.Forms.Button()
        Me.btn変更 = New System.Windows.Forms.Button()
        Me.ck利用禁止 = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt契約終了日 = New System.Windows.Forms.TextBox()
        Me.txt契約開始日 = New System.Windows.Forms.TextBox()
        Me.txt登録日 = New System.Windows.Forms.TextBox()
        Me.txtメイン運用者パスワード = New System.Windows.Forms.TextBox()
        Me.txtメイン運用者名 = New System.Windows.Forms.TextBox()
        Me.txtスクール名 = New System.Windows.Forms.TextBox()
        Me.txtスクールID = New System.Windows.Forms.TextBox()
        Me.menu購入チェック製品を変更 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Contextツールs.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.pnスクール明細.SuspendLayout()
        Me.SuspendLayout()
        '
        'タイトル
        '
        Me.タイトル.Dock = System.Windows.Forms.DockStyle.Top
        Me.タイトル.Font = New System.Drawing.Font("MS UI Gothic", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.タイトル.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.タイトル.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.タイトル.Location = New System.Drawing.Point(0, 0)
        Me.タイトル.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.タイトル.Name = "タイトル"
        Me.タイトル.Size = New System.Drawing.Size(1002, 63)
        Me.タイトル.TabIndex = 83
        Me.タイトル.Text = "　スクール登録"
        Me.タイトル.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Contextツールs
        '
        Me.Contextツールs.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Contextツールs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu削除, Me.menu科目, Me.menu科目テンプレート, Me.menuグループ, Me.menuメールメッセージ, Me.ToolStripSeparator10, Me.menuスクール科目_製品マスター, Me.menuスクール科目, Me.menuスクール学部, Me.menuスクール年度, Me.menuスクールビルダ, Me.menuスクール情報を出力, Me.menuスクール設定情報を出力, Me.menuスクール契約更新, Me.menuスクール年度更新, Me.menuユーザー登録情報を出力, Me.menu購入チェック製品を変更, Me.ToolStripSeparator12, Me.menuコース利用者登録数, Me.ToolStripSeparator1, Me.menu管理ツール, Me.menu運用ツール, Me.ToolStripSeparator2, Me.menu分析ツール, Me.ToolStripSeparator8, Me.menuアクセス管理, Me.menuアクセス管理_すべてのスクール, Me.ToolStripSeparator6, Me.menuアクセスログ_CSV出力, Me.menuCATログ_CSV出力, Me.menu利用者管理者登録ログ_CSV出力, Me.menu利用者管理者登録ログ_CSV出力_Old, Me.menuライセンス認証ログ_CSV出力, Me.ToolStripSeparator11, Me.menuログインログ, Me.menuログインログスクール, Me.menuログインログ削除, Me.ToolStripSeparator4, Me.menuメール送信ログを出力, Me.ToolStripSeparator9, Me.menuエラーログ, Me.ToolStripSeparator5, Me.menu診断ログ, Me.ToolStripSeparator3, Me.menu定期メールサポートテスト, Me.menuメール送信テスト, Me.menuクラウド判定, Me.menuファイルアップロード, Me.menuファイルダウンロード, Me.menu学習ログバグ修正, Me.menuポイントサマリーチェック, Me.menu学習ログポイントサマリー不一致, Me.ToolStripSeparator7, Me.menu大学生協リスト作成, Me.menu高校リスト作成})
        Me.Contextツールs.Name = "Contextツール"
        Me.Contextツールs.Size = New System.Drawing.Size(296, 1022)
        '
        'menu削除
        '
        Me.menu削除.Name = "menu削除"
        Me.menu削除.Size = New System.Drawing.Size(295, 22)
        Me.menu削除.Text = "削除"
        '
        'menu科目
        '
        Me.menu科目.Name = "menu科目"
        Me.menu科目.Size = New System.Drawing.Size(295, 22)
        Me.menu科目.Text = "科目"
        '
        'menu科目テンプレート
        '
        Me.menu科目テンプレート.Name = "menu科目テンプレート"
        Me.menu科目テンプレート.Size = New System.Drawing.Size(295, 22)
        Me.menu科目テンプレート.Text = "科目テンプレート"
        '
        'menuグループ
        '
        Me.menuグループ.Name = "menuグループ"
        Me.menuグループ.Size = New System.Drawing.Size(295, 22)
        Me.menuグループ.Text = "グループ"
        '
        'menuメールメッセージ
        '
        Me.menuメールメッセージ.Name = "menuメールメッセージ"
        Me.menuメールメッセージ.Size = New System.Drawing.Size(295, 22)
        Me.menuメールメッセージ.Text = "メールメッセージ"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(292, 6)
        '
        'menuスクール科目_製品マスター
        '
        Me.menuスクール科目_製品マスター.Name = "menuスクール科目_製品マスター"
        Me.menuスクール科目_製品マスター.Size = New System.Drawing.Size(295, 22)
        Me.menuスクール科目_製品マスター.Text = "スクール科目（製品マスター）"
        '
        'menuスクール科目
        '
        Me.menuスクール科目.Name = "menuスクール科目"
        Me.menuスクール科目.Size = New System.Drawing.Size(295, 22)
        Me.menuスクール科目.Text = "スクール科目"
        '
        'menuスクール学部
        '
        Me.menuスクール学部.Name = "menuスクール学部"
        Me.menuスクール学部.Size = New System.Drawing.Size(295, 22)
        Me.menuスクール学部.Text = "スクール学部"
        '
        'menuスクール年度
        '
        Me.menuスクール年度.Name = "menuスクール年度"
        Me.menuスクール年度.Size = New System.Drawing.Size(295, 22)
        Me.menuスクール年度.Text = "スクール年度"
        '
        'menuスクールビルダ
        '
        Me.menuスクールビルダ.Name = "menuスクールビルダ"
        Me.menuスクールビルダ.Size = New System.Drawing.Size(295, 22)
        Me.menuスクールビルダ.Text = "スクールビルダ"
        '
        'menuスクール情報を出力
        '
        Me.menuスクール情報を出力.Name = "menuスクール情報を出力"
        Me.menuスクール情報を出力.Size = New System.Drawing.Size(295, 22)
        Me.menuスクール情報を出力.Text = "スクール情報を出力"
        '
        'menuスクール設定情報を出力
        '
        Me.menuスクール設定情報を出力.Name = "menuスクール設定情報を出力"
        Me.menuスクール設定情報を出力.Size = New System.Drawing.Size(295, 22)
        Me.menuスクール設定情報を出力.Text = "スクール設定情報を出力"
        '
        'menuスクール契約更新
        '
        Me.menuスクール契約更新.Name = "menuスクール契約更新"
        Me.menuスクール契約更新.Size = New System.Drawing.Size(295, 22)
        Me.menuスクール契約更新.Text = "スクール契約更新"
        '
        'menuスクール年度更新
        '
        Me.menuスクール年度更新.Name = "menuスクール年度更新"
        Me.menuスクール年度更新.Size = New System.Drawing.Size(295, 22)
        Me.menuスクール年度更新.Text = "スクール年度更新"
        '
        'menuユーザー登録情報を出力
        '
        Me.menuユーザー登録情報を出力.Name = "menuユーザー登録情報を出力"
        Me.menuユーザー登録情報を出力.Size = New System.Drawing.Size(295, 22)
        Me.menuユーザー登録情報を出力.Text = "ユーザー登録情報を出力"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(292, 6)
        '
        'menuコース利用者登録数
        '
        Me.menuコース利用者登録数.Name = "menuコース利用者登録数"
        Me.menuコース利用者登録数.Size = New System.Drawing.Size(295, 22)
        Me.menuコース利用者登録数.Text = "コース利用者登録数"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(292, 6)
        '
        'menu管理ツール
        '
        Me.menu管理ツール.Name = "menu管理ツール"
        Me.menu管理ツール.Size = New System.Drawing.Size(295, 22)
        Me.menu管理ツール.Text = "管理ツール"
        '
        'menu運用ツール
        '
        Me.menu運用ツール.Name = "menu運用ツール"
        Me.menu運用ツール.Size = New System.Drawing.Size(295, 22)
        Me.menu運用ツール.Text = "運用ツール"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(292, 6)
        '
        'menu分析ツール
        '
        Me.menu分析ツール.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu分析ツール_学習問題ログ})
        Me.menu分析ツール.Name = "menu分析ツール"
        Me.menu分析ツール.Size = New System.Drawing.Size(295, 22)
        Me.menu分析ツール.Text = "分析ツール"
        '
        'menu分析ツール_学習問題ログ
        '
        Me.menu分析ツール_学習問題ログ.Name = "menu分析ツール_学習問題ログ"
        Me.menu分析ツール_学習問題ログ.Size = New System.Drawing.Size(140, 22)
        Me.menu分析ツール_学習問題ログ.Text = "学習問題ログ"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(292, 6)
        '
        'menuアクセス管理
        '
        Me.menuアクセス管理.Name = "menuアクセス管理"
        Me.menuアクセス管理.Size = New System.Drawing.Size(295, 22)
        Me.menuアクセス管理.Text = "アクセス管理"
        '
        'menuアクセス管理_すべてのスクール
        '
        Me.menuアクセス管理_すべてのスクール.Name = "menuアクセス管理_すべてのスクール"
        Me.menuアクセス管理_すべてのスクール.Size = New System.Drawing.Size(295, 22)
        Me.menuアクセス管理_すべてのスクール.Text = "アクセス管理（すべてのスクール）"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(292, 6)
        '
        'menuアクセスログ_CSV出力
        '
        Me.menuアクセスログ_CSV出力.Name = "menuアクセスログ_CSV出力"
        Me.menuアクセスログ_CSV出力.Size = New System.Drawing.Size(295, 22)
        Me.menuアクセスログ_CSV出力.Text = "アクセスログ（CSV出力）"
        '
        'menuCATログ_CSV出力
        '
        Me.menuCATログ_CSV出力.Name = "menuCATログ_CSV出力"
        Me.menuCATログ_CSV出力.Size = New System.Drawing.Size(295, 22)
        Me.menuCATログ_CSV出力.Text = "CATログ（CSV出力）"
        '
        'menu利用者管理者登録ログ_CSV出力
        '
        Me.menu利用者管理者登録ログ_CSV出力.Name = "menu利用者管理者登録ログ_CSV出力"
        Me.menu利用者管理者登録ログ_CSV出力.Size = New System.Drawing.Size(295, 22)
        Me.menu利用者管理者登録ログ_CSV出力.Text = "利用者管理者登録ログ（CSV出力）"
        '
        'menu利用者管理者登録ログ_CSV出力_Old
        '
        Me.menu利用者管理者登録ログ_CSV出力_Old.Name = "menu利用者管理者登録ログ_CSV出力_Old"
        Me.menu利用者管理者登録ログ_CSV出力_Old.Size = New System.Drawing.Size(295, 22)
        Me.menu利用者管理者登録ログ_CSV出力_Old.Text = "すべての利用者管理者登録ログ（CSV出力）"
        '
        'menuライセンス認証ログ_CSV出力
        '
        Me.menuライセンス認証ログ_CSV出力.Name = "menuライセンス認証ログ_CSV出力"
        Me.menuライセンス認証ログ_CSV出力.Size = New System.Drawing.Size(295, 22)
        Me.menuライセンス認証ログ_CSV出力.Text = "ライセンス認証ログ（CSV出力）"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(292, 6)
        '
        'menuログインログ
        '
        Me.menuログインログ.Name = "menuログインログ"
        Me.menuログインログ.Size = New System.Drawing.Size(295, 22)
        Me.menuログインログ.Text = "ログインログ"
        '
        'menuログインログスクール
        '
        Me.menuログインログスクール.Name = "menuログインログスクール"
        Me.menuログインログスクール.Size = New System.Drawing.Size(295, 22)
        Me.menuログインログスクール.Text = "ログインログ（スクール）"
        '
        'menuログインログ削除
        '
        Me.menuログインログ削除.Name = "menuログインログ削除"
        Me.menuログインログ削除.Size = New System.Drawing.Size(295, 22)
        Me.menuログインログ削除.Text = "ログインログ削除"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(292, 6)
        '
        'menuメール送信ログを出力
        '
        Me.menuメール送信ログを出力.Name = "menuメール送信ログを出力"
        Me.menuメール送信ログを出力.Size = New System.Drawing.Size(295, 22)
        Me.menuメール送信ログを出力.Text = "メール送信ログを出力"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(292, 6)
        '
        'menuエラーログ
        '
        Me.menuエラーログ.Name = "menuエラーログ"
        Me.menuエラーログ.Size = New System.Drawing.Size(295, 22)
        Me.menuエラーログ.Text = "エラーログ"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(292, 6)
        '
        'menu診断ログ
        '
        Me.menu診断ログ.Name = "menu診断ログ"
        Me.menu診断ログ.Size = New System.Drawing.Size(295, 22)
        Me.menu診断ログ.Text = "診断ログ"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(292, 6)
        '
        'menu定期メールサポートテスト
        '
        Me.menu定期メールサポートテスト.Name = "menu定期メールサポートテスト"
        Me.menu定期メールサポートテスト.Size = New System.Drawing.Size(295, 22)
        Me.menu定期メールサポートテスト.Text = "定期メールサポートテスト"
        '
        'menuメール送信テスト
        '
        Me.menuメール送信テスト.Name = "menuメール送信テスト"
        Me.menuメール送信テスト.Size = New System.Drawing.Size(295, 22)
        Me.menuメール送信テスト.Text = "メール送信テスト"
        '
        'menuクラウド判定
        '
        Me.menuクラウド判定.Name = "menuクラウド判定"
        Me.menuクラウド判定.Size = New System.Drawing.Size(295, 22)
        Me.menuクラウド判定.Text = "クラウド判定"
        '
        'menuファイルアップロード
        '
        Me.menuファイルアップロード.Name = "menuファイルアップロード"
        Me.menuファイルアップロード.Size = New System.Drawing.Size(295, 22)
        Me.menuファイルアップロード.Text = "ファイルアップロード"
        '
        'menuファイルダウンロード
        '
        Me.menuファイルダウンロード.Name = "menuファイルダウンロード"
        Me.menuファイルダウンロード.Size = New System.Drawing.Size(295, 22)
        Me.menuファイルダウンロード.Text = "ファイルダウンロード"
        '
        'menu学習ログバグ修正
        '
        Me.menu学習ログバグ修正.Name = "menu学習ログバグ修正"
        Me.menu学習ログバグ修正.Size = New System.Drawing.Size(295, 22)
        Me.menu学習ログバグ修正.Text = "学習ログバグ修正"
        '
        'menuポイントサマリーチェック
        '
        Me.menuポイントサマリーチェック.Name = "menuポイントサマリーチェック"
        Me.menuポイントサマリーチェック.Size = New System.Drawing.Size(295, 22)
        Me.menuポイントサマリーチェック.Text = "ポイントサマリーチェック"
        '
        'menu学習ログポイントサマリー不一致
        '
        Me.menu学習ログポイントサマリー不一致.Name = "menu学習ログポイントサマリー不一致"
        Me.menu学習ログポイントサマリー不一致.Size = New System.Drawing.Size(295, 22)
        Me.menu学習ログポイントサマリー不一致.Text = "学習ログポイントサマリー不一致"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(292, 6)
        '
        'menu大学生協リスト作成
        '
        Me.menu大学生協リスト作成.Name = "menu大学生協リスト作成"
        Me.menu大学生協リスト作成.Size = New System.Drawing.Size(295, 22)
        Me.menu大学生協リスト作成.Text = "大学生協リスト作成"
        '
        'menu高校リスト作成
        '
        Me.menu高校リスト作成.Name = "menu高校リスト作成"
        Me.menu高校リスト作成.Size = New System.Drawing.Size(295, 22)
        Me.menu高校リスト作成.Text = "高校リスト作成"
        '
        'lvスクール
        '
        Me.lvスクール.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvスクール.FullRowSelect = True
        Me.lvスクール.GridLines = True
        Me.lvスクール.HideSelection = False
        Me.lvスクール.Location = New System.Drawing.Point(0, 0)
        Me.lvスクール.Margin = New System.Windows.Forms.Padding(2)
        Me.lvスクール.Name = "lvスクール"
        Me.lvスクール.Size = New System.Drawing.Size(311, 406)
        Me.lvスクール.TabIndex = 88
        Me.ToolTip1.SetToolTip(Me.lvスクール, "見出しをクリックすると並べ替え")
        Me.lvスクール.UseCompatibleStateImageBehavior = False
        Me.lvスクール.View = System.Windows.Forms.View.Details
        '
        'lvスクール科目
        '
        Me.lvスクール科目.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvスクール科目.FullRowSelect = True
        Me.lvスクール科目.GridLines = True
        Me.lvスクール科目.HideSelection = False
        Me.lvスクール科目.Location = New System.Drawing.Point(0, 0)
        Me.lvスクール科目.Margin = New System.Windows.Forms.Padding(2)
        Me.lvスクール科目.Name = "lvスクール科目"
        Me.lvスクール科目.Size = New System.Drawing.Size(311, 196)
        Me.lvスクール科目.TabIndex = 89
        Me.ToolTip1.SetToolTip(Me.lvスクール科目, "見出しをクリックすると並べ替え")
        Me.lvスクール科目.UseCompatibleStateImageBehavior = False
        Me.lvスクール科目.View = System.Windows.Forms.View.Details
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnツール)
        Me.Panel1.Controls.Add(Me.btn閉じる)
        Me.Panel1.Controls.Add(Me.btn削除)
        Me.Panel1.Controls.Add(Me.btn新規)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 669)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1002, 32)
        Me.Panel1.TabIndex = 86
        '
        'btnツール
        '
        Me.btnツール.BackColor = System.Drawing.Color.White
        Me.btnツール.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btnツール.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnツール.Location = New System.Drawing.Point(138, 5)
        Me.btnツール.Margin = New System.Windows.Forms.Padding(2)
        Me.btnツール.Name = "btnツール"
        Me.btnツール.Size = New System.Drawing.Size(60, 24)
        Me.btnツール.TabIndex = 121
        Me.btnツール.TabStop = False
        Me.btnツール.Text = "ツール"
        Me.btnツール.UseVisualStyleBackColor = True
        '
        'btn閉じる
        '
        Me.btn閉じる.BackColor = System.Drawing.Color.White
        Me.btn閉じる.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btn閉じる.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn閉じる.Location = New System.Drawing.Point(202, 5)
        Me.btn閉じる.Margin = New System.Windows.Forms.Padding(2)
        Me.btn閉じる.Name = "btn閉じる"
        Me.btn閉じる.Size = New System.Drawing.Size(60, 24)
        Me.btn閉じる.TabIndex = 120
        Me.btn閉じる.TabStop = False
        Me.btn閉じる.Text = "閉じる"
        Me.btn閉じる.UseVisualStyleBackColor = True
        '
        'btn削除
        '
        Me.btn削除.BackColor = System.Drawing.Color.White
        Me.btn削除.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btn削除.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn削除.Location = New System.Drawing.Point(74, 5)
        Me.btn削除.Margin = New System.Windows.Forms.Padding(2)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(60, 24)
        Me.btn削除.TabIndex = 119
        Me.btn削除.TabStop = False
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'btn新規
        '
        Me.btn新規.BackColor = System.Drawing.Color.White
        Me.btn新規.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btn新規.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn新規.Location = New System.Drawing.Point(9, 5)
        Me.btn新規.Margin = New System.Windows.Forms.Padding(2)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Size = New System.Drawing.Size(60, 24)
        Me.btn新規.TabIndex = 118
        Me.btn新規.TabStop = False
        Me.btn新規.Text = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 63)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnスクール明細)
        Me.SplitContainer1.Size = New System.Drawing.Size(1002, 606)
        Me.SplitContainer1.SplitterDistance = 311
        Me.SplitContainer1.TabIndex = 87
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.lvスクール)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.lvスクール科目)
        Me.SplitContainer2.Size = New System.Drawing.Size(311, 606)
        Me.SplitContainer2.SplitterDistance = 406
        Me.SplitContainer2.TabIndex = 0
        '
        'pnスクール明細
        '
        Me.pnスクール明細.AutoScroll = True
        Me.pnスクール明細.Controls.Add(Me.ck利用者による認証取消不可)
        Me.pnスクール明細.Controls.Add(Me.Label13)
        Me.pnスクール明細.Controls.Add(Me.ck購入チェック管理機能無効)
        Me.pnスクール明細.Controls.Add(Me.txtパスワード設定コメント)
        Me.pnスクール明細.Controls.Add(Me.ckパスワード設定コメント有効)
        Me.pnスクール明細.Controls.Add(Me.ckサマリーツール権限制限有効)
        Me.pnスクール明細.Controls.Add(Me.ck利用者管理者登録履歴有効)
        Me.pnスクール明細.Controls.Add(Me.ck利用期限継続有効)
        Me.pnスクール明細.Controls.Add(Me.ck利用期限有効)
        Me.pnスクール明細.Controls.Add(Me.Label12)
        Me.pnスクール明細.Controls.Add(Me.txt備考)
        Me.pnスクール明細.Controls.Add(Me.ck出席管理有効)
        Me.pnスクール明細.Controls.Add(Me.btn学部登録)
        Me.pnスクール明細.Controls.Add(Me.lblアンケート学部選択有効)
        Me.pnスクール明細.Controls.Add(Me.ckアンケート学部選択有効)
        Me.pnスクール明細.Controls.Add(Me.btn個人情報同意内容編集)
        Me.pnスクール明細.Controls.Add(Me.ck個人情報内容を指定する)
        Me.pnスクール明細.Controls.Add(Me.ckメールアドレスを登録しない)
        Me.pnスクール明細.Controls.Add(Me.ck利用者によるアカウント作成有効)
        Me.pnスクール明細.Controls.Add(Me.btnテンプレート_適用)
        Me.pnスクール明細.Controls.Add(Me.ck個人情報を暗号化する)
        Me.pnスクール明細.Controls.Add(Me.Label11)
        Me.pnスクール明細.Controls.Add(Me.btnテンプレート_更新)
        Me.pnスクール明細.Controls.Add(Me.btnテンプレート_削除)
        Me.pnスクール明細.Controls.Add(Me.btnテンプレート_追加)
        Me.pnスクール明細.Controls.Add(Me.Label8)
        Me.pnスクール明細.Controls.Add(Me.Label9)
        Me.pnスクール明細.Controls.Add(Me.cmbスクール区分)
        Me.pnスクール明細.Controls.Add(Me.cmbテンプレート)
        Me.pnスクール明細.Controls.Add(Me.cmbアンケート区分)
        Me.pnスクール明細.Controls.Add(Me.ckアンケート有効)
        Me.pnスクール明細.Controls.Add(Me.ck個人情報同意有効)
        Me.pnスクール明細.Controls.Add(Me.ckフィードバック利用者有効)
        Me.pnスクール明細.Controls.Add(Me.ckフィードバック有効)
        Me.pnスクール明細.Controls.Add(Me.lbl同時アクセス数)
        Me.pnスクール明細.Controls.Add(Me.txt同時アクセス数)
        Me.pnスクール明細.Controls.Add(Me.ck同時アクセス有効)
        Me.pnスクール明細.Controls.Add(Me.lblコメント)
        Me.pnスクール明細.Controls.Add(Me.ckPCログイン名をログインIDにする)
        Me.pnスクール明細.Controls.Add(Me.ck共用型)
        Me.pnスクール明細.Controls.Add(Me.Label5)
        Me.pnスクール明細.Controls.Add(Me.txt年度開始日)
        Me.pnスクール明細.Controls.Add(Me.btn購入チェック製品)
        Me.pnスクール明細.Controls.Add(Me.lbl購入チェック製品ID)
        Me.pnスクール明細.Controls.Add(Me.ck購入チェック)
        Me.pnスクール明細.Controls.Add(Me.ck管理者本人がパスワードを設定する)
        Me.pnスクール明細.Controls.Add(Me.ck利用者本人がパスワードを設定する)
        Me.pnスクール明細.Controls.Add(Me.ck個人情報を登録しない)
        Me.pnスクール明細.Controls.Add(Me.cmb利用者登録区分)
        Me.pnスクール明細.Controls.Add(Me.Label10)
        Me.pnスクール明細.Controls.Add(Me.btn更新)
        Me.pnスクール明細.Controls.Add(Me.btn変更)
        Me.pnスクール明細.Controls.Add(Me.ck利用禁止)
        Me.pnスクール明細.Controls.Add(Me.Label7)
        Me.pnスクール明細.Controls.Add(Me.Label6)
        Me.pnスクール明細.Controls.Add(Me.Label4)
        Me.pnスクール明細.Controls.Add(Me.Label3)
        Me.pnスクール明細.Controls.Add(Me.Label2)
        Me.pnスクール明細.Controls.Add(Me.Label1)
        Me.pnスクール明細.Controls.Add(Me.txt契約終了日)
        Me.pnスクール明細.Controls.Add(Me.txt契約開始日)
        Me.pnスクール明細.Controls.Add(Me.txt登録日)
        Me.pnスクール明細.Controls.Add(Me.txtメイン運用者パスワード)
        Me.pnスクール明細.Controls.Add(Me.txtメイン運用者名)
        Me.pnスクール明細.Controls.Add(Me.txtスクール名)
        Me.pnスクール明細.Controls.Add(Me.txtスクールID)
        Me.pnスクール明細.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnスクール明細.Location = New System.Drawing.Point(0, 0)
        Me.pnスクール明細.Margin = New System.Windows.Forms.Padding(2)
        Me.pnスクール明細.Name = "pnスクール明細"
        Me.pnスクール明細.Size = New System.Drawing.Size(687, 606)
        Me.pnスクール明細.TabIndex = 1
        '
        'ck利用者による認証取消不可
        '
        Me.ck利用者による認証取消不可.AutoSize = True
        Me.ck利用者による認証取消不可.Location = New System.Drawing.Point(172, 885)
        Me.ck利用者による認証取消不可.Name = "ck利用者による認証取消不可"
        Me.ck利用者による認証取消不可.Size = New System.Drawing.Size(159, 16)
        Me.ck利用者による認証取消不可.TabIndex = 218
        Me.ck利用者による認証取消不可.Text = "利用者による認証取消不可"
        Me.ck利用者による認証取消不可.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(432, 420)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(223, 24)
        Me.Label13.TabIndex = 217
        Me.Label13.Text = "※利用者新規登録時に" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "利用者毎にチェックが必要な製品が設定される"
        '
        'ck購入チェック管理機能無効
        '
        Me.ck購入チェック管理機能無効.AutoSize = True
        Me.ck購入チェック管理機能無効.Enabled = False
        Me.ck購入チェック管理機能無効.Location = New System.Drawing.Point(193, 445)
        Me.ck購入チェック管理機能無効.Margin = New System.Windows.Forms.Padding(2)
        Me.ck購入チェック管理機能無効.Name = "ck購入チェック管理機能無効"
        Me.ck購入チェック管理機能無効.Size = New System.Drawing.Size(151, 16)
        Me.ck購入チェック管理機能無効.TabIndex = 216
        Me.ck購入チェック管理機能無効.Text = "購入チェック管理機能無効"
        Me.ck購入チェック管理機能無効.UseVisualStyleBackColor = True
        '
        'txtパスワード設定コメント
        '
        Me.txtパスワード設定コメント.Enabled = False
        Me.txtパスワード設定コメント.Location = New System.Drawing.Point(330, 861)
        Me.txtパスワード設定コメント.Name = "txtパスワード設定コメント"
        Me.txtパスワード設定コメント.Size = New System.Drawing.Size(314, 19)
        Me.txtパスワード設定コメント.TabIndex = 215
        '
        'ckパスワード設定コメント有効
        '
        Me.ckパスワード設定コメント有効.AutoSize = True
        Me.ckパスワード設定コメント有効.Location = New System.Drawing.Point(172, 863)
        Me.ckパスワード設定コメント有効.Name = "ckパスワード設定コメント有効"
        Me.ckパスワード設定コメント有効.Size = New System.Drawing.Size(152, 16)
        Me.ckパスワード設定コメント有効.TabIndex = 214
        Me.ckパスワード設定コメント有効.Text = "パスワード設定コメント有効"
        Me.ckパスワード設定コメント有効.UseVisualStyleBackColor = True
        '
        'ckサマリーツール権限制限有効
        '
        Me.ckサマリーツール権限制限有効.AutoSize = True
        Me.ckサマリーツール権限制限有効.Location = New System.Drawing.Point(172, 841)
        Me.ckサマリーツール権限制限有効.Name = "ckサマリーツール権限制限有効"
        Me.ckサマリーツール権限制限有効.Size = New System.Drawing.Size(161, 16)
        Me.ckサマリーツール権限制限有効.TabIndex = 213
        Me.ckサマリーツール権限制限有効.Text = "サマリーツール権限制限有効"
        Me.ckサマリーツール権限制限有効.UseVisualStyleBackColor = True
        '
        'ck利用者管理者登録履歴有効
        '
        Me.ck利用者管理者登録履歴有効.AutoSize = True
        Me.ck利用者管理者登録履歴有効.Location = New System.Drawing.Point(172, 819)
        Me.ck利用者管理者登録履歴有効.Name = "ck利用者管理者登録履歴有効"
        Me.ck利用者管理者登録履歴有効.Size = New System.Drawing.Size(144, 16)
        Me.ck利用者管理者登録履歴有効.TabIndex = 212
        Me.ck利用者管理者登録履歴有効.Text = "利用者管理者登録履歴"
        Me.ck利用者管理者登録履歴有効.UseVisualStyleBackColor = True
        '
        'ck利用期限継続有効
        '
        Me.ck利用期限継続有効.AutoSize = True
        Me.ck利用期限継続有効.Enabled = False
        Me.ck利用期限継続有効.Location = New System.Drawing.Point(193, 797)
        Me.ck利用期限継続有効.Name = "ck利用期限継続有効"
        Me.ck利用期限継続有効.Size = New System.Drawing.Size(120, 16)
        Me.ck利用期限継続有効.TabIndex = 211
        Me.ck利用期限継続有効.Text = "利用期限継続有効"
        Me.ck利用期限継続有効.UseVisualStyleBackColor = True
        '
        'ck利用期限有効
        '
        Me.ck利用期限有効.AutoSize = True
        Me.ck利用期限有効.Location = New System.Drawing.Point(172, 775)
        Me.ck利用期限有効.Name = "ck利用期限有効"
        Me.ck利用期限有効.Size = New System.Drawing.Size(96, 16)
        Me.ck利用期限有効.TabIndex = 210
        Me.ck利用期限有効.Text = "利用期限有効"
        Me.ck利用期限有効.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 172)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 12)
        Me.Label12.TabIndex = 209
        Me.Label12.Text = "備考"
        '
        'txt備考
        '
        Me.txt備考.Location = New System.Drawing.Point(172, 169)
        Me.txt備考.Margin = New System.Windows.Forms.Padding(2)
        Me.txt備考.Name = "txt備考"
        Me.txt備考.Size = New System.Drawing.Size(200, 19)
        Me.txt備考.TabIndex = 208
        '
        'ck出席管理有効
        '
        Me.ck出席管理有効.AutoSize = True
        Me.ck出席管理有効.Location = New System.Drawing.Point(172, 753)
        Me.ck出席管理有効.Name = "ck出席管理有効"
        Me.ck出席管理有効.Size = New System.Drawing.Size(96, 16)
        Me.ck出席管理有効.TabIndex = 207
        Me.ck出席管理有効.Text = "出席管理有効"
        Me.ck出席管理有効.UseVisualStyleBackColor = True
        '
        'btn学部登録
        '
        Me.btn学部登録.Enabled = False
        Me.btn学部登録.Location = New System.Drawing.Point(319, 702)
        Me.btn学部登録.Margin = New System.Windows.Forms.Padding(2)
        Me.btn学部登録.Name = "btn学部登録"
        Me.btn学部登録.Size = New System.Drawing.Size(78, 24)
        Me.btn学部登録.TabIndex = 206
        Me.btn学部登録.TabStop = False
        Me.btn学部登録.Text = "学部登録"
        Me.btn学部登録.UseVisualStyleBackColor = True
        '
        'lblアンケート学部選択有効
        '
        Me.lblアンケート学部選択有効.AutoSize = True
        Me.lblアンケート学部選択有効.Location = New System.Drawing.Point(402, 708)
        Me.lblアンケート学部選択有効.Name = "lblアンケート学部選択有効"
        Me.lblアンケート学部選択有効.Size = New System.Drawing.Size(142, 12)
        Me.lblアンケート学部選択有効.TabIndex = 205
        Me.lblアンケート学部選択有効.Text = "※学部が登録されていません"
        '
        'ckアンケート学部選択有効
        '
        Me.ckアンケート学部選択有効.AutoSize = True
        Me.ckアンケート学部選択有効.Enabled = False
        Me.ckアンケート学部選択有効.Location = New System.Drawing.Point(548, 707)
        Me.ckアンケート学部選択有効.Name = "ckアンケート学部選択有効"
        Me.ckアンケート学部選択有効.Size = New System.Drawing.Size(96, 16)
        Me.ckアンケート学部選択有効.TabIndex = 204
        Me.ckアンケート学部選択有効.Text = "学部選択有効"
        Me.ckアンケート学部選択有効.UseVisualStyleBackColor = True
        Me.ckアンケート学部選択有効.Visible = False
        '
        'btn個人情報同意内容編集
        '
        Me.btn個人情報同意内容編集.Enabled = False
        Me.btn個人情報同意内容編集.Location = New System.Drawing.Point(378, 655)
        Me.btn個人情報同意内容編集.Margin = New System.Windows.Forms.Padding(2)
        Me.btn個人情報同意内容編集.Name = "btn個人情報同意内容編集"
        Me.btn個人情報同意内容編集.Size = New System.Drawing.Size(49, 24)
        Me.btn個人情報同意内容編集.TabIndex = 203
        Me.btn個人情報同意内容編集.TabStop = False
        Me.btn個人情報同意内容編集.Text = "編集"
        Me.btn個人情報同意内容編集.UseVisualStyleBackColor = True
        '
        'ck個人情報内容を指定する
        '
        Me.ck個人情報内容を指定する.AutoSize = True
        Me.ck個人情報内容を指定する.Enabled = False
        Me.ck個人情報内容を指定する.Location = New System.Drawing.Point(193, 660)
        Me.ck個人情報内容を指定する.Name = "ck個人情報内容を指定する"
        Me.ck個人情報内容を指定する.Size = New System.Drawing.Size(148, 16)
        Me.ck個人情報内容を指定する.TabIndex = 202
        Me.ck個人情報内容を指定する.Text = "個人情報内容を指定する"
        Me.ck個人情報内容を指定する.UseVisualStyleBackColor = True
        '
        'ckメールアドレスを登録しない
        '
        Me.ckメールアドレスを登録しない.AutoSize = True
        Me.ckメールアドレスを登録しない.Location = New System.Drawing.Point(172, 345)
        Me.ckメールアドレスを登録しない.Margin = New System.Windows.Forms.Padding(2)
        Me.ckメールアドレスを登録しない.Name = "ckメールアドレスを登録しない"
        Me.ckメールアドレスを登録しない.Size = New System.Drawing.Size(150, 16)
        Me.ckメールアドレスを登録しない.TabIndex = 201
        Me.ckメールアドレスを登録しない.Text = "メールアドレスを登録しない"
        Me.ckメールアドレスを登録しない.UseVisualStyleBackColor = True
        '
        'ck利用者によるアカウント作成有効
        '
        Me.ck利用者によるアカウント作成有効.AutoSize = True
        Me.ck利用者によるアカウント作成有効.Location = New System.Drawing.Point(172, 365)
        Me.ck利用者によるアカウント作成有効.Margin = New System.Windows.Forms.Padding(2)
        Me.ck利用者によるアカウント作成有効.Name = "ck利用者によるアカウント作成有効"
        Me.ck利用者によるアカウント作成有効.Size = New System.Drawing.Size(179, 16)
        Me.ck利用者によるアカウント作成有効.TabIndex = 200
        Me.ck利用者によるアカウント作成有効.Text = "利用者によるアカウント作成有効"
        Me.ck利用者によるアカウント作成有効.UseVisualStyleBackColor = True
        '
        'btnテンプレート_適用
        '
        Me.btnテンプレート_適用.Location = New System.Drawing.Point(378, 231)
        Me.btnテンプレート_適用.Name = "btnテンプレート_適用"
        Me.btnテンプレート_適用.Size = New System.Drawing.Size(60, 23)
        Me.btnテンプレート_適用.TabIndex = 199
        Me.btnテンプレート_適用.Text = "適用"
        Me.btnテンプレート_適用.UseVisualStyleBackColor = True
        '
        'ck個人情報を暗号化する
        '
        Me.ck個人情報を暗号化する.AutoSize = True
        Me.ck個人情報を暗号化する.Enabled = False
        Me.ck個人情報を暗号化する.Location = New System.Drawing.Point(172, 731)
        Me.ck個人情報を暗号化する.Name = "ck個人情報を暗号化する"
        Me.ck個人情報を暗号化する.Size = New System.Drawing.Size(136, 16)
        Me.ck個人情報を暗号化する.TabIndex = 197
        Me.ck個人情報を暗号化する.Text = "個人情報を暗号化する"
        Me.ck個人情報を暗号化する.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(52, 216)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(409, 12)
        Me.Label11.TabIndex = 196
        Me.Label11.Text = "-----------------------　ここからテンプレート項目　-----------------------"
        '
        'btnテンプレート_更新
        '
        Me.btnテンプレート_更新.Location = New System.Drawing.Point(444, 231)
        Me.btnテンプレート_更新.Name = "btnテンプレート_更新"
        Me.btnテンプレート_更新.Size = New System.Drawing.Size(60, 23)
        Me.btnテンプレート_更新.TabIndex = 195
        Me.btnテンプレート_更新.Text = "更新"
        Me.btnテンプレート_更新.UseVisualStyleBackColor = True
        '
        'btnテンプレート_削除
        '
        Me.btnテンプレート_削除.Location = New System.Drawing.Point(576, 231)
        Me.btnテンプレート_削除.Name = "btnテンプレート_削除"
        Me.btnテンプレート_削除.Size = New System.Drawing.Size(60, 23)
        Me.btnテンプレート_削除.TabIndex = 194
        Me.btnテンプレート_削除.Text = "削除"
        Me.btnテンプレート_削除.UseVisualStyleBackColor = True
        '
        'btnテンプレート_追加
        '
        Me.btnテンプレート_追加.Location = New System.Drawing.Point(510, 231)
        Me.btnテンプレート_追加.Name = "btnテンプレート_追加"
        Me.btnテンプレート_追加.Size = New System.Drawing.Size(60, 23)
        Me.btnテンプレート_追加.TabIndex = 193
        Me.btnテンプレート_追加.Text = "追加"
        Me.btnテンプレート_追加.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 260)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 12)
        Me.Label8.TabIndex = 190
        Me.Label8.Text = "スクール区分"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 236)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 192
        Me.Label9.Text = "テンプレート"
        '
        'cmbスクール区分
        '
        Me.cmbスクール区分.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbスクール区分.FormattingEnabled = True
        Me.cmbスクール区分.Items.AddRange(New Object() {"", "University", "Corporation", "Highschool"})
        Me.cmbスクール区分.Location = New System.Drawing.Point(172, 257)
        Me.cmbスクール区分.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbスクール区分.Name = "cmbスクール区分"
        Me.cmbスクール区分.Size = New System.Drawing.Size(200, 20)
        Me.cmbスクール区分.TabIndex = 189
        '
        'cmbテンプレート
        '
        Me.cmbテンプレート.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbテンプレート.FormattingEnabled = True
        Me.cmbテンプレート.Location = New System.Drawing.Point(172, 233)
        Me.cmbテンプレート.Name = "cmbテンプレート"
        Me.cmbテンプレート.Size = New System.Drawing.Size(200, 20)
        Me.cmbテンプレート.TabIndex = 191
        '
        'cmbアンケート区分
        '
        Me.cmbアンケート区分.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbアンケート区分.Enabled = False
        Me.cmbアンケート区分.FormattingEnabled = True
        Me.cmbアンケート区分.Items.AddRange(New Object() {"", "University", "Univcoop", "Corporation"})
        Me.cmbアンケート区分.Location = New System.Drawing.Point(193, 705)
        Me.cmbアンケート区分.Name = "cmbアンケート区分"
        Me.cmbアンケート区分.Size = New System.Drawing.Size(121, 20)
        Me.cmbアンケート区分.TabIndex = 188
        '
        'ckアンケート有効
        '
        Me.ckアンケート有効.AutoSize = True
        Me.ckアンケート有効.Location = New System.Drawing.Point(172, 683)
        Me.ckアンケート有効.Name = "ckアンケート有効"
        Me.ckアンケート有効.Size = New System.Drawing.Size(93, 16)
        Me.ckアンケート有効.TabIndex = 187
        Me.ckアンケート有効.Text = "アンケート有効"
        Me.ckアンケート有効.UseVisualStyleBackColor = True
        '
        'ck個人情報同意有効
        '
        Me.ck個人情報同意有効.AutoSize = True
        Me.ck個人情報同意有効.Location = New System.Drawing.Point(172, 638)
        Me.ck個人情報同意有効.Name = "ck個人情報同意有効"
        Me.ck個人情報同意有効.Size = New System.Drawing.Size(120, 16)
        Me.ck個人情報同意有効.TabIndex = 186
        Me.ck個人情報同意有効.Text = "個人情報同意有効"
        Me.ck個人情報同意有効.UseVisualStyleBackColor = True
        '
        'ckフィードバック利用者有効
        '
        Me.ckフィードバック利用者有効.AutoSize = True
        Me.ckフィードバック利用者有効.Location = New System.Drawing.Point(193, 616)
        Me.ckフィードバック利用者有効.Name = "ckフィードバック利用者有効"
        Me.ckフィードバック利用者有効.Size = New System.Drawing.Size(143, 16)
        Me.ckフィードバック利用者有効.TabIndex = 185
        Me.ckフィードバック利用者有効.Text = "フィードバック利用者有効"
        Me.ckフィードバック利用者有効.UseVisualStyleBackColor = True
        '
        'ckフィードバック有効
        '
        Me.ckフィードバック有効.AutoSize = True
        Me.ckフィードバック有効.Location = New System.Drawing.Point(172, 594)
        Me.ckフィードバック有効.Name = "ckフィードバック有効"
        Me.ckフィードバック有効.Size = New System.Drawing.Size(107, 16)
        Me.ckフィードバック有効.TabIndex = 184
        Me.ckフィードバック有効.Text = "フィードバック有効"
        Me.ckフィードバック有効.UseVisualStyleBackColor = True
        '
        'lbl同時アクセス数
        '
        Me.lbl同時アクセス数.AutoSize = True
        Me.lbl同時アクセス数.Location = New System.Drawing.Point(191, 570)
        Me.lbl同時アクセス数.Name = "lbl同時アクセス数"
        Me.lbl同時アクセス数.Size = New System.Drawing.Size(83, 12)
        Me.lbl同時アクセス数.TabIndex = 183
        Me.lbl同時アクセス数.Text = "同時アクセス数："
        '
        'txt同時アクセス数
        '
        Me.txt同時アクセス数.Location = New System.Drawing.Point(280, 567)
        Me.txt同時アクセス数.Name = "txt同時アクセス数"
        Me.txt同時アクセス数.Size = New System.Drawing.Size(42, 19)
        Me.txt同時アクセス数.TabIndex = 182
        Me.txt同時アクセス数.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ck同時アクセス有効
        '
        Me.ck同時アクセス有効.AutoSize = True
        Me.ck同時アクセス有効.Location = New System.Drawing.Point(172, 548)
        Me.ck同時アクセス有効.Name = "ck同時アクセス有効"
        Me.ck同時アクセス有効.Size = New System.Drawing.Size(108, 16)
        Me.ck同時アクセス有効.TabIndex = 181
        Me.ck同時アクセス有効.Text = "同時アクセス有効"
        Me.ck同時アクセス有効.UseVisualStyleBackColor = True
        '
        'lblコメント
        '
        Me.lblコメント.Location = New System.Drawing.Point(191, 501)
        Me.lblコメント.Name = "lblコメント"
        Me.lblコメント.Size = New System.Drawing.Size(303, 43)
        Me.lblコメント.TabIndex = 180
        Me.lblコメント.Text = "※少なくとも一人の運用者がPCログイン名でログインIDが登録されている必要があります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（設定を変更できなくなってしまいます）"
        '
        'ckPCログイン名をログインIDにする
        '
        Me.ckPCログイン名をログインIDにする.AutoSize = True
        Me.ckPCログイン名をログインIDにする.Location = New System.Drawing.Point(193, 484)
        Me.ckPCログイン名をログインIDにする.Margin = New System.Windows.Forms.Padding(2)
        Me.ckPCログイン名をログインIDにする.Name = "ckPCログイン名をログインIDにする"
        Me.ckPCログイン名をログインIDにする.Size = New System.Drawing.Size(171, 16)
        Me.ckPCログイン名をログインIDにする.TabIndex = 179
        Me.ckPCログイン名をログインIDにする.Text = "PCログイン名をログインIDにする"
        Me.ckPCログイン名をログインIDにする.UseVisualStyleBackColor = True
        '
        'ck共用型
        '
        Me.ck共用型.AutoSize = True
        Me.ck共用型.Location = New System.Drawing.Point(172, 465)
        Me.ck共用型.Margin = New System.Windows.Forms.Padding(2)
        Me.ck共用型.Name = "ck共用型"
        Me.ck共用型.Size = New System.Drawing.Size(289, 16)
        Me.ck共用型.TabIndex = 177
        Me.ck共用型.Text = "共用する（このパソコンを複数の利用者で利用する場合）"
        Me.ck共用型.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 126)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 12)
        Me.Label5.TabIndex = 155
        Me.Label5.Text = "年度開始日"
        '
        'txt年度開始日
        '
        Me.txt年度開始日.Location = New System.Drawing.Point(172, 123)
        Me.txt年度開始日.Margin = New System.Windows.Forms.Padding(2)
        Me.txt年度開始日.Name = "txt年度開始日"
        Me.txt年度開始日.Size = New System.Drawing.Size(200, 19)
        Me.txt年度開始日.TabIndex = 154
        '
        'btn購入チェック製品
        '
        Me.btn購入チェック製品.Location = New System.Drawing.Point(378, 420)
        Me.btn購入チェック製品.Margin = New System.Windows.Forms.Padding(2)
        Me.btn購入チェック製品.Name = "btn購入チェック製品"
        Me.btn購入チェック製品.Size = New System.Drawing.Size(49, 24)
        Me.btn購入チェック製品.TabIndex = 153
        Me.btn購入チェック製品.TabStop = False
        Me.btn購入チェック製品.Text = "製品ID"
        Me.btn購入チェック製品.UseVisualStyleBackColor = True
        '
        'lbl購入チェック製品ID
        '
        Me.lbl購入チェック製品ID.Location = New System.Drawing.Point(256, 426)
        Me.lbl購入チェック製品ID.Name = "lbl購入チェック製品ID"
        Me.lbl購入チェック製品ID.Size = New System.Drawing.Size(116, 15)
        Me.lbl購入チェック製品ID.TabIndex = 152
        Me.lbl購入チェック製品ID.Text = "10,20"
        '
        'ck購入チェック
        '
        Me.ck購入チェック.AutoSize = True
        Me.ck購入チェック.Location = New System.Drawing.Point(172, 425)
        Me.ck購入チェック.Margin = New System.Windows.Forms.Padding(2)
        Me.ck購入チェック.Name = "ck購入チェック"
        Me.ck購入チェック.Size = New System.Drawing.Size(79, 16)
        Me.ck購入チェック.TabIndex = 151
        Me.ck購入チェック.Text = "購入チェック"
        Me.ck購入チェック.UseVisualStyleBackColor = True
        '
        'ck管理者本人がパスワードを設定する
        '
        Me.ck管理者本人がパスワードを設定する.AutoSize = True
        Me.ck管理者本人がパスワードを設定する.Location = New System.Drawing.Point(172, 405)
        Me.ck管理者本人がパスワードを設定する.Margin = New System.Windows.Forms.Padding(2)
        Me.ck管理者本人がパスワードを設定する.Name = "ck管理者本人がパスワードを設定する"
        Me.ck管理者本人がパスワードを設定する.Size = New System.Drawing.Size(193, 16)
        Me.ck管理者本人がパスワードを設定する.TabIndex = 12
        Me.ck管理者本人がパスワードを設定する.Text = "管理者本人がパスワードを設定する"
        Me.ck管理者本人がパスワードを設定する.UseVisualStyleBackColor = True
        '
        'ck利用者本人がパスワードを設定する
        '
        Me.ck利用者本人がパスワードを設定する.AutoSize = True
        Me.ck利用者本人がパスワードを設定する.Location = New System.Drawing.Point(172, 385)
        Me.ck利用者本人がパスワードを設定する.Margin = New System.Windows.Forms.Padding(2)
        Me.ck利用者本人がパスワードを設定する.Name = "ck利用者本人がパスワードを設定する"
        Me.ck利用者本人がパスワードを設定する.Size = New System.Drawing.Size(193, 16)
        Me.ck利用者本人がパスワードを設定する.TabIndex = 11
        Me.ck利用者本人がパスワードを設定する.Text = "利用者本人がパスワードを設定する"
        Me.ck利用者本人がパスワードを設定する.UseVisualStyleBackColor = True
        '
        'ck個人情報を登録しない
        '
        Me.ck個人情報を登録しない.AutoSize = True
        Me.ck個人情報を登録しない.Location = New System.Drawing.Point(172, 325)
        Me.ck個人情報を登録しない.Margin = New System.Windows.Forms.Padding(2)
        Me.ck個人情報を登録しない.Name = "ck個人情報を登録しない"
        Me.ck個人情報を登録しない.Size = New System.Drawing.Size(134, 16)
        Me.ck個人情報を登録しない.TabIndex = 9
        Me.ck個人情報を登録しない.Text = "個人情報を登録しない"
        Me.ck個人情報を登録しない.UseVisualStyleBackColor = True
        '
        'cmb利用者登録区分
        '
        Me.cmb利用者登録区分.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb利用者登録区分.FormattingEnabled = True
        Me.cmb利用者登録区分.Items.AddRange(New Object() {"不可", "可（制限あり）", "可（制限なし）"})
        Me.cmb利用者登録区分.Location = New System.Drawing.Point(172, 281)
        Me.cmb利用者登録区分.Margin = New System.Windows.Forms.Padding(2)
        Me.cmb利用者登録区分.Name = "cmb利用者登録区分"
        Me.cmb利用者登録区分.Size = New System.Drawing.Size(200, 20)
        Me.cmb利用者登録区分.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 284)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 12)
        Me.Label10.TabIndex = 140
        Me.Label10.Text = "利用者登録区分"
        '
        'btn更新
        '
        Me.btn更新.BackColor = System.Drawing.Color.White
        Me.btn更新.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btn更新.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn更新.Location = New System.Drawing.Point(9, 908)
        Me.btn更新.Margin = New System.Windows.Forms.Padding(2)
        Me.btn更新.Name = "btn更新"
        Me.btn更新.Size = New System.Drawing.Size(60, 24)
        Me.btn更新.TabIndex = 10
        Me.btn更新.Text = "更新"
        Me.btn更新.UseVisualStyleBackColor = True
        '
        'btn変更
        '
        Me.btn変更.Location = New System.Drawing.Point(378, 74)
        Me.btn変更.Margin = New System.Windows.Forms.Padding(2)
        Me.btn変更.Name = "btn変更"
        Me.btn変更.Size = New System.Drawing.Size(49, 24)
        Me.btn変更.TabIndex = 11
        Me.btn変更.TabStop = False
        Me.btn変更.Text = "変更"
        Me.btn変更.UseVisualStyleBackColor = True
        '
        'ck利用禁止
        '
        Me.ck利用禁止.AutoSize = True
        Me.ck利用禁止.Location = New System.Drawing.Point(172, 305)
        Me.ck利用禁止.Margin = New System.Windows.Forms.Padding(2)
        Me.ck利用禁止.Name = "ck利用禁止"
        Me.ck利用禁止.Size = New System.Drawing.Size(72, 16)
        Me.ck利用禁止.TabIndex = 8
        Me.ck利用禁止.Text = "利用禁止"
        Me.ck利用禁止.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 149)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 12)
        Me.Label7.TabIndex = 134
        Me.Label7.Text = "契約終了日"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 103)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 12)
        Me.Label6.TabIndex = 133
        Me.Label6.Text = "契約開始日"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 80)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(114, 12)
        Me.Label4.TabIndex = 131
        Me.Label4.Text = "メイン運用者パスワード"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 57)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 12)
        Me.Label3.TabIndex = 130
        Me.Label3.Text = "メイン運用者名"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 34)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 12)
        Me.Label2.TabIndex = 129
        Me.Label2.Text = "スクール名"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 128
        Me.Label1.Text = "スクールID"
        '
        'txt契約終了日
        '
        Me.txt契約終了日.Location = New System.Drawing.Point(172, 146)
        Me.txt契約終了日.Margin = New System.Windows.Forms.Padding(2)
        Me.txt契約終了日.Name = "txt契約終了日"
        Me.txt契約終了日.Size = New System.Drawing.Size(200, 19)
        Me.txt契約終了日.TabIndex = 5
        '
        'txt契約開始日
        '
        Me.txt契約開始日.Location = New System.Drawing.Point(172, 100)
        Me.txt契約開始日.Margin = New System.Windows.Forms.Padding(2)
        Me.txt契約開始日.Name = "txt契約開始日"
        Me.txt契約開始日.Size = New System.Drawing.Size(200, 19)
        Me.txt契約開始日.TabIndex = 4
        '
        'txt登録日
        '
        Me.txt登録日.Location = New System.Drawing.Point(172, 911)
        Me.txt登録日.Margin = New System.Windows.Forms.Padding(2)
        Me.txt登録日.Name = "txt登録日"
        Me.txt登録日.ReadOnly = True
        Me.txt登録日.Size = New System.Drawing.Size(200, 19)
        Me.txt登録日.TabIndex = 19
        Me.txt登録日.TabStop = False
        '
        'txtメイン運用者パスワード
        '
        Me.txtメイン運用者パスワード.Location = New System.Drawing.Point(172, 77)
        Me.txtメイン運用者パスワード.Margin = New System.Windows.Forms.Padding(2)
        Me.txtメイン運用者パスワード.Name = "txtメイン運用者パスワード"
        Me.txtメイン運用者パスワード.Size = New System.Drawing.Size(200, 19)
        Me.txtメイン運用者パスワード.TabIndex = 3
        '
        'txtメイン運用者名
        '
        Me.txtメイン運用者名.Location = New System.Drawing.Point(172, 54)
        Me.txtメイン運用者名.Margin = New System.Windows.Forms.Padding(2)
        Me.txtメイン運用者名.Name = "txtメイン運用者名"
        Me.txtメイン運用者名.Size = New System.Drawing.Size(200, 19)
        Me.txtメイン運用者名.TabIndex = 2
        '
        'txtスクール名
        '
        Me.txtスクール名.Location = New System.Drawing.Point(172, 31)
        Me.txtスクール名.Margin = New System.Windows.Forms.Padding(2)
        Me.txtスクール名.Name = "txtスクール名"
        Me.txtスクール名.Size = New System.Drawing.Size(200, 19)
        Me.txtスクール名.TabIndex = 1
        '
        'txtスクールID
        '
        Me.txtスクールID.Location = New System.Drawing.Point(172, 8)
        Me.txtスクールID.Margin = New System.Windows.Forms.Padding(2)
        Me.txtスクールID.Name = "txtスクールID"
        Me.txtスクールID.ReadOnly = True
        Me.txtスクールID.Size = New System.Drawing.Size(200, 19)
        Me.txtスクールID.TabIndex = 0
        Me.txtスクールID.TabStop = False
        '
        'menu購入チェック製品を変更
        '
        Me.menu購入チェック製品を変更.Name = "menu購入チェック製品を変更"
        Me.menu購入チェック製品を変更.Size = New System.Drawing.Size(295, 22)
        Me.menu購入チェック製品を変更.Text = "購入チェック製品を変更"
        '
        'psスタッフツール
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1002, 701)
        Me.ContextMenuStrip = Me.Contextツールs
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.タイトル)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "psスタッフツール"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "スタッフツール"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Contextツールs.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.pnスクール明細.ResumeLayout(False)
        Me.pnスクール明細.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
