Partial Class セットアップBuilder
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ck準自動 = New System.Windows.Forms.CheckBox()
        Me.llblDLFiles = New System.Windows.Forms.LinkLabel()
        Me.ckスクールIDを個別に登録する = New System.Windows.Forms.CheckBox()
        Me.ck仮想デスクトップ有効 = New System.Windows.Forms.CheckBox()
        Me.btnクラウド科目を指定する = New System.Windows.Forms.Button()
        Me.txtクラウド科目を指定する = New System.Windows.Forms.TextBox()
        Me.ckクラウド科目を指定する = New System.Windows.Forms.CheckBox()
        Me.ck利用者による認証取消不可 = New System.Windows.Forms.CheckBox()
        Me.cmb利用者自動登録スクールID = New System.Windows.Forms.ComboBox()
        Me.ck利用者自動登録有効 = New System.Windows.Forms.CheckBox()
        Me.ckクラウド製品 = New System.Windows.Forms.CheckBox()
        Me.llblAddress = New System.Windows.Forms.LinkLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnアップロード_アップロード = New System.Windows.Forms.Button()
        Me.btn削除_アップロード = New System.Windows.Forms.Button()
        Me.cmbテンプレート_アップロード = New System.Windows.Forms.ComboBox()
        Me.btn追加_アップロード = New System.Windows.Forms.Button()
        Me.cmbインストールする製品を指定する = New System.Windows.Forms.ComboBox()
        Me.ckインストールする製品を指定する = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtフォルダ名 = New System.Windows.Forms.TextBox()
        Me.cmb登録するスクールID = New System.Windows.Forms.ComboBox()
        Me.ckスクールIDを登録する = New System.Windows.Forms.CheckBox()
        Me.cmb配置する製品を指定する = New System.Windows.Forms.ComboBox()
        Me.ck配置する製品を指定する = New System.Windows.Forms.CheckBox()
        Me.cmb利用者識別区分 = New System.Windows.Forms.ComboBox()
        Me.ck利用者識別有効 = New System.Windows.Forms.CheckBox()
        Me.ck認証済科目有効 = New System.Windows.Forms.CheckBox()
        Me.txt認証済科目 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtライセンス認証を表示しない有効URL = New System.Windows.Forms.TextBox()
        Me.lblスーパー管理者 = New System.Windows.Forms.Label()
        Me.txtスーパー管理者情報 = New System.Windows.Forms.TextBox()
        Me.ckスーパー管理者有効 = New System.Windows.Forms.CheckBox()
        Me.ckライセンス認証を表示しない有効 = New System.Windows.Forms.CheckBox()
        Me.ck自動アップデート有効 = New System.Windows.Forms.CheckBox()
        Me.ck研究開発有効 = New System.Windows.Forms.CheckBox()
        Me.ck正解を含める = New System.Windows.Forms.CheckBox()
        Me.ckプレミアムシステムの無効化を禁ずる = New System.Windows.Forms.CheckBox()
        Me.btn更新 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn追加 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbテンプレート = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbカルチャ = New System.Windows.Forms.ComboBox()
        Me.ckスタートアップスキルチェック大学生協専用 = New System.Windows.Forms.CheckBox()
        Me.cmbスタートアップスキルチェック科目 = New System.Windows.Forms.ComboBox()
        Me.ckスタートアップスキルチェック有効 = New System.Windows.Forms.CheckBox()
        Me.ckプレミアムシステム専用ロックをしない = New System.Windows.Forms.CheckBox()
        Me.ckプレミアムシステム有効 = New System.Windows.Forms.CheckBox()
        Me.ckOfficeのバージョン制約 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbインストールタイプ = New System.Windows.Forms.ComboBox()
        Me.ckオフライン認証 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt備考 = New System.Windows.Forms.TextBox()
        Me.lv製品 = New System.Windows.Forms.ListView()
        Me.Contextツール = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuパッケージを圧縮 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuパッケージフォルダを開く = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuパッケージをアップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuパッケージ一括処理 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuパッケージ一括処理_ビルド = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuパッケージ一括処理_圧縮 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuパッケージ一括処理_アップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuパッケージ一括処理_すべて = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuDLファイル = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuオンラインショップ一括処理 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu科目データをビルド = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu科目データ同期チェック = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu科目データデモを退避 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuサービスパックをビルド = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu緊急アップデートをビルド = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuテンプレートを出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.btnツール = New System.Windows.Forms.Button()
        Me.ckパッケージを圧縮する = New System.Windows.Forms.CheckBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.lv科目 = New System.Windows.Forms.ListView()
        Me.Panel1.SuspendLayout()
        Me.Contextツール.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ck準自動)
        Me.Panel1.Controls.Add(Me.llblDLFiles)
        Me.Panel1.Controls.Add(Me.ckスクールIDを個別に登録する)
        Me.Panel1.Controls.Add(Me.ck仮想デスクトップ有効)
        Me.Panel1.Controls.Add(Me.btnクラウド科目を指定する)
        Me.Panel1.Controls.Add(Me.txtクラウド科目を指定する)
        Me.Panel1.Controls.Add(Me.ckクラウド科目を指定する)
        Me.Panel1.Controls.Add(Me.ck利用者による認証取消不可)
        Me.Panel1.Controls.Add(Me.cmb利用者自動登録スクールID)
        Me.Panel1.Controls.Add(Me.ck利用者自動登録有効)
        Me.Panel1.Controls.Add(Me.ckクラウド製品)
        Me.Panel1.Controls.Add(Me.llblAddress)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.btnアップロード_アップロード)
        Me.Panel1.Controls.Add(Me.btn削除_アップロード)
        Me.Panel1.Controls.Add(Me.cmbテンプレート_アップロード)
        Me.Panel1.Controls.Add(Me.btn追加_アップロード)
        Me.Panel1.Controls.Add(Me.cmbインストールする製品を指定する)
        Me.Panel1.Controls.Add(Me.ckインストールする製品を指定する)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtフォルダ名)
        Me.Panel1.Controls.Add(Me.cmb登録するスクールID)
        Me.Panel1.Controls.Add(Me.ckスクールIDを登録する)
        Me.Panel1.Controls.Add(Me.cmb配置する製品を指定する)
        Me.Panel1.Controls.Add(Me.ck配置する製品を指定する)
        Me.Panel1.Controls.Add(Me.cmb利用者識別区分)
        Me.Panel1.Controls.Add(Me.ck利用者識別有効)
        Me.Panel1.Controls.Add(Me.ck認証済科目有効)
        Me.Panel1.Controls.Add(Me.txt認証済科目)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtライセンス認証を表示しない有効URL)
        Me.Panel1.Controls.Add(Me.lblスーパー管理者)
        Me.Panel1.Controls.Add(Me.txtスーパー管理者情報)
        Me.Panel1.Controls.Add(Me.ckスーパー管理者有効)
        Me.Panel1.Controls.Add(Me.ckライセンス認証を表示しない有効)
        Me.Panel1.Controls.Add(Me.ck自動アップデート有効)
        Me.Panel1.Controls.Add(Me.ck研究開発有効)
        Me.Panel1.Controls.Add(Me.ck正解を含める)
        Me.Panel1.Controls.Add(Me.ckプレミアムシステムの無効化を禁ずる)
        Me.Panel1.Controls.Add(Me.btn更新)
        Me.Panel1.Controls.Add(Me.btn削除)
        Me.Panel1.Controls.Add(Me.btn追加)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.cmbテンプレート)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.cmbカルチャ)
        Me.Panel1.Controls.Add(Me.ckスタートアップスキルチェック大学生協専用)
        Me.Panel1.Controls.Add(Me.cmbスタートアップスキルチェック科目)
        Me.Panel1.Controls.Add(Me.ckスタートアップスキルチェック有効)
        Me.Panel1.Controls.Add(Me.ckプレミアムシステム専用ロックをしない)
        Me.Panel1.Controls.Add(Me.ckプレミアムシステム有効)
        Me.Panel1.Controls.Add(Me.ckOfficeのバージョン制約)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.cmbインストールタイプ)
        Me.Panel1.Controls.Add(Me.ckオフライン認証)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txt備考)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(733, 735)
        Me.Panel1.TabIndex = 0
        '
        'ck準自動
        '
        Me.ck準自動.AutoSize = True
        Me.ck準自動.Enabled = False
        Me.ck準自動.Location = New System.Drawing.Point(235, 423)
        Me.ck準自動.Name = "ck準自動"
        Me.ck準自動.Size = New System.Drawing.Size(60, 16)
        Me.ck準自動.TabIndex = 153
        Me.ck準自動.Text = "準自動"
        Me.ck準自動.UseVisualStyleBackColor = True
        '
        'llblDLFiles
        '
        Me.llblDLFiles.AutoSize = True
        Me.llblDLFiles.Location = New System.Drawing.Point(103, 667)
        Me.llblDLFiles.Name = "llblDLFiles"
        Me.llblDLFiles.Size = New System.Drawing.Size(105, 12)
        Me.llblDLFiles.TabIndex = 152
        Me.llblDLFiles.TabStop = True
        Me.llblDLFiles.Text = "DLファイルに追加する"
        '
        'ckスクールIDを個別に登録する
        '
        Me.ckスクールIDを個別に登録する.AutoSize = True
        Me.ckスクールIDを個別に登録する.Enabled = False
        Me.ckスクールIDを個別に登録する.Location = New System.Drawing.Point(234, 597)
        Me.ckスクールIDを個別に登録する.Name = "ckスクールIDを個別に登録する"
        Me.ckスクールIDを個別に登録する.Size = New System.Drawing.Size(157, 16)
        Me.ckスクールIDを個別に登録する.TabIndex = 151
        Me.ckスクールIDを個別に登録する.Text = "スクールIDを個別に登録する"
        Me.ckスクールIDを個別に登録する.UseVisualStyleBackColor = True
        '
        'ck仮想デスクトップ有効
        '
        Me.ck仮想デスクトップ有効.AutoSize = True
        Me.ck仮想デスクトップ有効.Location = New System.Drawing.Point(105, 597)
        Me.ck仮想デスクトップ有効.Name = "ck仮想デスクトップ有効"
        Me.ck仮想デスクトップ有効.Size = New System.Drawing.Size(123, 16)
        Me.ck仮想デスクトップ有効.TabIndex = 150
        Me.ck仮想デスクトップ有効.Text = "仮想デスクトップ有効"
        Me.ck仮想デスクトップ有効.UseVisualStyleBackColor = True
        '
        'btnクラウド科目を指定する
        '
        Me.btnクラウド科目を指定する.Enabled = False
        Me.btnクラウド科目を指定する.Location = New System.Drawing.Point(660, 157)
        Me.btnクラウド科目を指定する.Name = "btnクラウド科目を指定する"
        Me.btnクラウド科目を指定する.Size = New System.Drawing.Size(60, 23)
        Me.btnクラウド科目を指定する.TabIndex = 149
        Me.btnクラウド科目を指定する.Text = "指定"
        Me.btnクラウド科目を指定する.UseVisualStyleBackColor = True
        '
        'txtクラウド科目を指定する
        '
        Me.txtクラウド科目を指定する.Enabled = False
        Me.txtクラウド科目を指定する.Location = New System.Drawing.Point(282, 161)
        Me.txtクラウド科目を指定する.Name = "txtクラウド科目を指定する"
        Me.txtクラウド科目を指定する.Size = New System.Drawing.Size(372, 19)
        Me.txtクラウド科目を指定する.TabIndex = 148
        '
        'ckクラウド科目を指定する
        '
        Me.ckクラウド科目を指定する.AutoSize = True
        Me.ckクラウド科目を指定する.Enabled = False
        Me.ckクラウド科目を指定する.Location = New System.Drawing.Point(104, 164)
        Me.ckクラウド科目を指定する.Name = "ckクラウド科目を指定する"
        Me.ckクラウド科目を指定する.Size = New System.Drawing.Size(134, 16)
        Me.ckクラウド科目を指定する.TabIndex = 147
        Me.ckクラウド科目を指定する.Text = "クラウド科目を指定する"
        Me.ckクラウド科目を指定する.UseVisualStyleBackColor = True
        '
        'ck利用者による認証取消不可
        '
        Me.ck利用者による認証取消不可.AutoSize = True
        Me.ck利用者による認証取消不可.Location = New System.Drawing.Point(104, 575)
        Me.ck利用者による認証取消不可.Name = "ck利用者による認証取消不可"
        Me.ck利用者による認証取消不可.Size = New System.Drawing.Size(159, 16)
        Me.ck利用者による認証取消不可.TabIndex = 146
        Me.ck利用者による認証取消不可.Text = "利用者による認証取消不可"
        Me.ck利用者による認証取消不可.UseVisualStyleBackColor = True
        '
        'cmb利用者自動登録スクールID
        '
        Me.cmb利用者自動登録スクールID.Enabled = False
        Me.cmb利用者自動登録スクールID.FormattingEnabled = True
        Me.cmb利用者自動登録スクールID.Location = New System.Drawing.Point(282, 551)
        Me.cmb利用者自動登録スクールID.MaxDropDownItems = 40
        Me.cmb利用者自動登録スクールID.Name = "cmb利用者自動登録スクールID"
        Me.cmb利用者自動登録スクールID.Size = New System.Drawing.Size(438, 20)
        Me.cmb利用者自動登録スクールID.TabIndex = 145
        '
        'ck利用者自動登録有効
        '
        Me.ck利用者自動登録有効.AutoSize = True
        Me.ck利用者自動登録有効.Location = New System.Drawing.Point(104, 553)
        Me.ck利用者自動登録有効.Name = "ck利用者自動登録有効"
        Me.ck利用者自動登録有効.Size = New System.Drawing.Size(132, 16)
        Me.ck利用者自動登録有効.TabIndex = 144
        Me.ck利用者自動登録有効.Text = "利用者自動登録有効"
        Me.ck利用者自動登録有効.UseVisualStyleBackColor = True
        '
        'ckクラウド製品
        '
        Me.ckクラウド製品.AutoSize = True
        Me.ckクラウド製品.Location = New System.Drawing.Point(104, 142)
        Me.ckクラウド製品.Name = "ckクラウド製品"
        Me.ckクラウド製品.Size = New System.Drawing.Size(82, 16)
        Me.ckクラウド製品.TabIndex = 143
        Me.ckクラウド製品.Text = "クラウド製品"
        Me.ckクラウド製品.UseVisualStyleBackColor = True
        '
        'llblAddress
        '
        Me.llblAddress.AutoSize = True
        Me.llblAddress.Location = New System.Drawing.Point(103, 645)
        Me.llblAddress.Name = "llblAddress"
        Me.llblAddress.Size = New System.Drawing.Size(62, 12)
        Me.llblAddress.TabIndex = 142
        Me.llblAddress.TabStop = True
        Me.llblAddress.Text = "llblAddress"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 625)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 12)
        Me.Label8.TabIndex = 141
        Me.Label8.Text = "アップロード："
        '
        'btnアップロード_アップロード
        '
        Me.btnアップロード_アップロード.Location = New System.Drawing.Point(645, 620)
        Me.btnアップロード_アップロード.Name = "btnアップロード_アップロード"
        Me.btnアップロード_アップロード.Size = New System.Drawing.Size(77, 23)
        Me.btnアップロード_アップロード.TabIndex = 140
        Me.btnアップロード_アップロード.Text = "アップロード"
        Me.btnアップロード_アップロード.UseVisualStyleBackColor = True
        '
        'btn削除_アップロード
        '
        Me.btn削除_アップロード.Location = New System.Drawing.Point(577, 620)
        Me.btn削除_アップロード.Name = "btn削除_アップロード"
        Me.btn削除_アップロード.Size = New System.Drawing.Size(60, 23)
        Me.btn削除_アップロード.TabIndex = 139
        Me.btn削除_アップロード.Text = "削除"
        Me.btn削除_アップロード.UseVisualStyleBackColor = True
        '
        'cmbテンプレート_アップロード
        '
        Me.cmbテンプレート_アップロード.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbテンプレート_アップロード.FormattingEnabled = True
        Me.cmbテンプレート_アップロード.Location = New System.Drawing.Point(104, 622)
        Me.cmbテンプレート_アップロード.Name = "cmbテンプレート_アップロード"
        Me.cmbテンプレート_アップロード.Size = New System.Drawing.Size(401, 20)
        Me.cmbテンプレート_アップロード.TabIndex = 137
        '
        'btn追加_アップロード
        '
        Me.btn追加_アップロード.Location = New System.Drawing.Point(511, 620)
        Me.btn追加_アップロード.Name = "btn追加_アップロード"
        Me.btn追加_アップロード.Size = New System.Drawing.Size(60, 23)
        Me.btn追加_アップロード.TabIndex = 138
        Me.btn追加_アップロード.Text = "追加"
        Me.btn追加_アップロード.UseVisualStyleBackColor = True
        '
        'cmbインストールする製品を指定する
        '
        Me.cmbインストールする製品を指定する.Enabled = False
        Me.cmbインストールする製品を指定する.FormattingEnabled = True
        Me.cmbインストールする製品を指定する.Location = New System.Drawing.Point(283, 186)
        Me.cmbインストールする製品を指定する.MaxDropDownItems = 40
        Me.cmbインストールする製品を指定する.Name = "cmbインストールする製品を指定する"
        Me.cmbインストールする製品を指定する.Size = New System.Drawing.Size(438, 20)
        Me.cmbインストールする製品を指定する.TabIndex = 136
        '
        'ckインストールする製品を指定する
        '
        Me.ckインストールする製品を指定する.AutoSize = True
        Me.ckインストールする製品を指定する.Location = New System.Drawing.Point(105, 188)
        Me.ckインストールする製品を指定する.Margin = New System.Windows.Forms.Padding(2)
        Me.ckインストールする製品を指定する.Name = "ckインストールする製品を指定する"
        Me.ckインストールする製品を指定する.Size = New System.Drawing.Size(174, 16)
        Me.ckインストールする製品を指定する.TabIndex = 135
        Me.ckインストールする製品を指定する.Text = "インストールする製品を指定する"
        Me.ckインストールする製品を指定する.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 12)
        Me.Label2.TabIndex = 134
        Me.Label2.Text = "フォルダ名："
        '
        'txtフォルダ名
        '
        Me.txtフォルダ名.Location = New System.Drawing.Point(104, 90)
        Me.txtフォルダ名.Name = "txtフォルダ名"
        Me.txtフォルダ名.ReadOnly = True
        Me.txtフォルダ名.Size = New System.Drawing.Size(617, 19)
        Me.txtフォルダ名.TabIndex = 133
        '
        'cmb登録するスクールID
        '
        Me.cmb登録するスクールID.Enabled = False
        Me.cmb登録するスクールID.FormattingEnabled = True
        Me.cmb登録するスクールID.Location = New System.Drawing.Point(284, 268)
        Me.cmb登録するスクールID.MaxDropDownItems = 40
        Me.cmb登録するスクールID.Name = "cmb登録するスクールID"
        Me.cmb登録するスクールID.Size = New System.Drawing.Size(438, 20)
        Me.cmb登録するスクールID.TabIndex = 132
        '
        'ckスクールIDを登録する
        '
        Me.ckスクールIDを登録する.AutoSize = True
        Me.ckスクールIDを登録する.Enabled = False
        Me.ckスクールIDを登録する.Location = New System.Drawing.Point(130, 269)
        Me.ckスクールIDを登録する.Margin = New System.Windows.Forms.Padding(2)
        Me.ckスクールIDを登録する.Name = "ckスクールIDを登録する"
        Me.ckスクールIDを登録する.Size = New System.Drawing.Size(124, 16)
        Me.ckスクールIDを登録する.TabIndex = 131
        Me.ckスクールIDを登録する.Text = "スクールIDを登録する"
        Me.ckスクールIDを登録する.UseVisualStyleBackColor = True
        '
        'cmb配置する製品を指定する
        '
        Me.cmb配置する製品を指定する.Enabled = False
        Me.cmb配置する製品を指定する.FormattingEnabled = True
        Me.cmb配置する製品を指定する.Location = New System.Drawing.Point(283, 209)
        Me.cmb配置する製品を指定する.MaxDropDownItems = 40
        Me.cmb配置する製品を指定する.Name = "cmb配置する製品を指定する"
        Me.cmb配置する製品を指定する.Size = New System.Drawing.Size(438, 20)
        Me.cmb配置する製品を指定する.TabIndex = 130
        '
        'ck配置する製品を指定する
        '
        Me.ck配置する製品を指定する.AutoSize = True
        Me.ck配置する製品を指定する.Enabled = False
        Me.ck配置する製品を指定する.Location = New System.Drawing.Point(104, 211)
        Me.ck配置する製品を指定する.Margin = New System.Windows.Forms.Padding(2)
        Me.ck配置する製品を指定する.Name = "ck配置する製品を指定する"
        Me.ck配置する製品を指定する.Size = New System.Drawing.Size(143, 16)
        Me.ck配置する製品を指定する.TabIndex = 129
        Me.ck配置する製品を指定する.Text = "配置する製品を指定する"
        Me.ck配置する製品を指定する.UseVisualStyleBackColor = True
        '
        'cmb利用者識別区分
        '
        Me.cmb利用者識別区分.Enabled = False
        Me.cmb利用者識別区分.FormattingEnabled = True
        Me.cmb利用者識別区分.Location = New System.Drawing.Point(284, 525)
        Me.cmb利用者識別区分.Name = "cmb利用者識別区分"
        Me.cmb利用者識別区分.Size = New System.Drawing.Size(221, 20)
        Me.cmb利用者識別区分.TabIndex = 127
        '
        'ck利用者識別有効
        '
        Me.ck利用者識別有効.AutoSize = True
        Me.ck利用者識別有効.Location = New System.Drawing.Point(104, 527)
        Me.ck利用者識別有効.Name = "ck利用者識別有効"
        Me.ck利用者識別有効.Size = New System.Drawing.Size(108, 16)
        Me.ck利用者識別有効.TabIndex = 126
        Me.ck利用者識別有効.Text = "利用者識別有効"
        Me.ck利用者識別有効.UseVisualStyleBackColor = True
        '
        'ck認証済科目有効
        '
        Me.ck認証済科目有効.AutoSize = True
        Me.ck認証済科目有効.Location = New System.Drawing.Point(104, 502)
        Me.ck認証済科目有効.Name = "ck認証済科目有効"
        Me.ck認証済科目有効.Size = New System.Drawing.Size(108, 16)
        Me.ck認証済科目有効.TabIndex = 125
        Me.ck認証済科目有効.Text = "認証済科目有効"
        Me.ck認証済科目有効.UseVisualStyleBackColor = True
        '
        'txt認証済科目
        '
        Me.txt認証済科目.Enabled = False
        Me.txt認証済科目.Location = New System.Drawing.Point(284, 500)
        Me.txt認証済科目.Name = "txt認証済科目"
        Me.txt認証済科目.Size = New System.Drawing.Size(438, 19)
        Me.txt認証済科目.TabIndex = 124
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(295, 444)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(102, 12)
        Me.Label7.TabIndex = 123
        Me.Label7.Text = "ライセンス購入URL："
        '
        'txtライセンス認証を表示しない有効URL
        '
        Me.txtライセンス認証を表示しない有効URL.Enabled = False
        Me.txtライセンス認証を表示しない有効URL.Location = New System.Drawing.Point(403, 441)
        Me.txtライセンス認証を表示しない有効URL.Name = "txtライセンス認証を表示しない有効URL"
        Me.txtライセンス認証を表示しない有効URL.Size = New System.Drawing.Size(319, 19)
        Me.txtライセンス認証を表示しない有効URL.TabIndex = 122
        '
        'lblスーパー管理者
        '
        Me.lblスーパー管理者.AutoSize = True
        Me.lblスーパー管理者.Location = New System.Drawing.Point(282, 485)
        Me.lblスーパー管理者.Name = "lblスーパー管理者"
        Me.lblスーパー管理者.Size = New System.Drawing.Size(223, 12)
        Me.lblスーパー管理者.TabIndex = 121
        Me.lblスーパー管理者.Text = "スクールID,スクールID,スクールID,・・・,スクールID"
        '
        'txtスーパー管理者情報
        '
        Me.txtスーパー管理者情報.Enabled = False
        Me.txtスーパー管理者情報.Location = New System.Drawing.Point(284, 463)
        Me.txtスーパー管理者情報.Name = "txtスーパー管理者情報"
        Me.txtスーパー管理者情報.Size = New System.Drawing.Size(438, 19)
        Me.txtスーパー管理者情報.TabIndex = 120
        '
        'ckスーパー管理者有効
        '
        Me.ckスーパー管理者有効.AutoSize = True
        Me.ckスーパー管理者有効.Location = New System.Drawing.Point(104, 465)
        Me.ckスーパー管理者有効.Name = "ckスーパー管理者有効"
        Me.ckスーパー管理者有効.Size = New System.Drawing.Size(123, 16)
        Me.ckスーパー管理者有効.TabIndex = 119
        Me.ckスーパー管理者有効.Text = "スーパー管理者有効"
        Me.ckスーパー管理者有効.UseVisualStyleBackColor = True
        '
        'ckライセンス認証を表示しない有効
        '
        Me.ckライセンス認証を表示しない有効.AutoSize = True
        Me.ckライセンス認証を表示しない有効.Location = New System.Drawing.Point(104, 443)
        Me.ckライセンス認証を表示しない有効.Name = "ckライセンス認証を表示しない有効"
        Me.ckライセンス認証を表示しない有効.Size = New System.Drawing.Size(179, 16)
        Me.ckライセンス認証を表示しない有効.TabIndex = 117
        Me.ckライセンス認証を表示しない有効.Text = "ライセンス認証を表示しない有効"
        Me.ckライセンス認証を表示しない有効.UseVisualStyleBackColor = True
        '
        'ck自動アップデート有効
        '
        Me.ck自動アップデート有効.AutoSize = True
        Me.ck自動アップデート有効.Location = New System.Drawing.Point(104, 423)
        Me.ck自動アップデート有効.Name = "ck自動アップデート有効"
        Me.ck自動アップデート有効.Size = New System.Drawing.Size(125, 16)
        Me.ck自動アップデート有効.TabIndex = 116
        Me.ck自動アップデート有効.Text = "自動アップデート有効"
        Me.ck自動アップデート有効.UseVisualStyleBackColor = True
        '
        'ck研究開発有効
        '
        Me.ck研究開発有効.AutoSize = True
        Me.ck研究開発有効.Location = New System.Drawing.Point(104, 401)
        Me.ck研究開発有効.Name = "ck研究開発有効"
        Me.ck研究開発有効.Size = New System.Drawing.Size(96, 16)
        Me.ck研究開発有効.TabIndex = 115
        Me.ck研究開発有効.Text = "研究開発有効"
        Me.ck研究開発有効.UseVisualStyleBackColor = True
        '
        'ck正解を含める
        '
        Me.ck正解を含める.AutoSize = True
        Me.ck正解を含める.Enabled = False
        Me.ck正解を含める.Location = New System.Drawing.Point(104, 379)
        Me.ck正解を含める.Name = "ck正解を含める"
        Me.ck正解を含める.Size = New System.Drawing.Size(88, 16)
        Me.ck正解を含める.TabIndex = 114
        Me.ck正解を含める.Text = "正解を含める"
        Me.ck正解を含める.UseVisualStyleBackColor = True
        '
        'ckプレミアムシステムの無効化を禁ずる
        '
        Me.ckプレミアムシステムの無効化を禁ずる.AutoSize = True
        Me.ckプレミアムシステムの無効化を禁ずる.Enabled = False
        Me.ckプレミアムシステムの無効化を禁ずる.Location = New System.Drawing.Point(130, 251)
        Me.ckプレミアムシステムの無効化を禁ずる.Margin = New System.Windows.Forms.Padding(2)
        Me.ckプレミアムシステムの無効化を禁ずる.Name = "ckプレミアムシステムの無効化を禁ずる"
        Me.ckプレミアムシステムの無効化を禁ずる.Size = New System.Drawing.Size(192, 16)
        Me.ckプレミアムシステムの無効化を禁ずる.TabIndex = 113
        Me.ckプレミアムシステムの無効化を禁ずる.Text = "プレミアムシステムの無効化を禁ずる"
        Me.ckプレミアムシステムの無効化を禁ずる.UseVisualStyleBackColor = True
        '
        'btn更新
        '
        Me.btn更新.Location = New System.Drawing.Point(529, 12)
        Me.btn更新.Name = "btn更新"
        Me.btn更新.Size = New System.Drawing.Size(60, 23)
        Me.btn更新.TabIndex = 112
        Me.btn更新.Text = "更新"
        Me.btn更新.UseVisualStyleBackColor = True
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(660, 12)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(60, 23)
        Me.btn削除.TabIndex = 110
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'btn追加
        '
        Me.btn追加.Location = New System.Drawing.Point(594, 12)
        Me.btn追加.Name = "btn追加"
        Me.btn追加.Size = New System.Drawing.Size(60, 23)
        Me.btn追加.TabIndex = 109
        Me.btn追加.Text = "追加"
        Me.btn追加.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 12)
        Me.Label6.TabIndex = 108
        Me.Label6.Text = "テンプレート："
        '
        'cmbテンプレート
        '
        Me.cmbテンプレート.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbテンプレート.FormattingEnabled = True
        Me.cmbテンプレート.Location = New System.Drawing.Point(104, 14)
        Me.cmbテンプレート.MaxDropDownItems = 40
        Me.cmbテンプレート.Name = "cmbテンプレート"
        Me.cmbテンプレート.Size = New System.Drawing.Size(419, 20)
        Me.cmbテンプレート.TabIndex = 107
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 118)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 12)
        Me.Label5.TabIndex = 105
        Me.Label5.Text = "カルチャ："
        '
        'cmbカルチャ
        '
        Me.cmbカルチャ.FormattingEnabled = True
        Me.cmbカルチャ.Items.AddRange(New Object() {"Default", "zh-TW"})
        Me.cmbカルチャ.Location = New System.Drawing.Point(105, 115)
        Me.cmbカルチャ.Name = "cmbカルチャ"
        Me.cmbカルチャ.Size = New System.Drawing.Size(121, 20)
        Me.cmbカルチャ.TabIndex = 104
        Me.cmbカルチャ.Text = "Default"
        '
        'ckスタートアップスキルチェック大学生協専用
        '
        Me.ckスタートアップスキルチェック大学生協専用.AutoSize = True
        Me.ckスタートアップスキルチェック大学生協専用.Enabled = False
        Me.ckスタートアップスキルチェック大学生協専用.Location = New System.Drawing.Point(626, 357)
        Me.ckスタートアップスキルチェック大学生協専用.Name = "ckスタートアップスキルチェック大学生協専用"
        Me.ckスタートアップスキルチェック大学生協専用.Size = New System.Drawing.Size(96, 16)
        Me.ckスタートアップスキルチェック大学生協専用.TabIndex = 103
        Me.ckスタートアップスキルチェック大学生協専用.Text = "大学生協専用"
        Me.ckスタートアップスキルチェック大学生協専用.UseVisualStyleBackColor = True
        '
        'cmbスタートアップスキルチェック科目
        '
        Me.cmbスタートアップスキルチェック科目.Enabled = False
        Me.cmbスタートアップスキルチェック科目.FormattingEnabled = True
        Me.cmbスタートアップスキルチェック科目.Location = New System.Drawing.Point(284, 355)
        Me.cmbスタートアップスキルチェック科目.Name = "cmbスタートアップスキルチェック科目"
        Me.cmbスタートアップスキルチェック科目.Size = New System.Drawing.Size(336, 20)
        Me.cmbスタートアップスキルチェック科目.TabIndex = 102
        '
        'ckスタートアップスキルチェック有効
        '
        Me.ckスタートアップスキルチェック有効.AutoSize = True
        Me.ckスタートアップスキルチェック有効.Location = New System.Drawing.Point(104, 357)
        Me.ckスタートアップスキルチェック有効.Name = "ckスタートアップスキルチェック有効"
        Me.ckスタートアップスキルチェック有効.Size = New System.Drawing.Size(168, 16)
        Me.ckスタートアップスキルチェック有効.TabIndex = 101
        Me.ckスタートアップスキルチェック有効.Text = "スタートアップスキルチェック有効"
        Me.ckスタートアップスキルチェック有効.UseVisualStyleBackColor = True
        '
        'ckプレミアムシステム専用ロックをしない
        '
        Me.ckプレミアムシステム専用ロックをしない.AutoSize = True
        Me.ckプレミアムシステム専用ロックをしない.Location = New System.Drawing.Point(104, 335)
        Me.ckプレミアムシステム専用ロックをしない.Name = "ckプレミアムシステム専用ロックをしない"
        Me.ckプレミアムシステム専用ロックをしない.Size = New System.Drawing.Size(204, 16)
        Me.ckプレミアムシステム専用ロックをしない.TabIndex = 100
        Me.ckプレミアムシステム専用ロックをしない.Text = "プレミアムシステム専用ロックをしない※"
        Me.ckプレミアムシステム専用ロックをしない.UseVisualStyleBackColor = True
        '
        'ckプレミアムシステム有効
        '
        Me.ckプレミアムシステム有効.AutoSize = True
        Me.ckプレミアムシステム有効.Location = New System.Drawing.Point(104, 232)
        Me.ckプレミアムシステム有効.Margin = New System.Windows.Forms.Padding(2)
        Me.ckプレミアムシステム有効.Name = "ckプレミアムシステム有効"
        Me.ckプレミアムシステム有効.Size = New System.Drawing.Size(130, 16)
        Me.ckプレミアムシステム有効.TabIndex = 99
        Me.ckプレミアムシステム有効.Text = "プレミアムシステム有効"
        Me.ckプレミアムシステム有効.UseVisualStyleBackColor = True
        '
        'ckOfficeのバージョン制約
        '
        Me.ckOfficeのバージョン制約.AutoSize = True
        Me.ckOfficeのバージョン制約.Location = New System.Drawing.Point(104, 313)
        Me.ckOfficeのバージョン制約.Name = "ckOfficeのバージョン制約"
        Me.ckOfficeのバージョン制約.Size = New System.Drawing.Size(146, 16)
        Me.ckOfficeのバージョン制約.TabIndex = 95
        Me.ckOfficeのバージョン制約.Text = "Officeのバージョン制約※"
        Me.ckOfficeのバージョン制約.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 12)
        Me.Label3.TabIndex = 93
        Me.Label3.Text = "インストールタイプ："
        '
        'cmbインストールタイプ
        '
        Me.cmbインストールタイプ.FormattingEnabled = True
        Me.cmbインストールタイプ.Items.AddRange(New Object() {"MediaInstall", "Deployment"})
        Me.cmbインストールタイプ.Location = New System.Drawing.Point(104, 39)
        Me.cmbインストールタイプ.Name = "cmbインストールタイプ"
        Me.cmbインストールタイプ.Size = New System.Drawing.Size(121, 20)
        Me.cmbインストールタイプ.TabIndex = 92
        Me.cmbインストールタイプ.Text = "MediaInstall"
        '
        'ckオフライン認証
        '
        Me.ckオフライン認証.AutoSize = True
        Me.ckオフライン認証.Location = New System.Drawing.Point(104, 291)
        Me.ckオフライン認証.Name = "ckオフライン認証"
        Me.ckオフライン認証.Size = New System.Drawing.Size(255, 16)
        Me.ckオフライン認証.TabIndex = 11
        Me.ckオフライン認証.Text = "オフライン認証※プリインストール版のみ設定可能"
        Me.ckオフライン認証.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "備考："
        '
        'txt備考
        '
        Me.txt備考.Location = New System.Drawing.Point(104, 65)
        Me.txt備考.Name = "txt備考"
        Me.txt備考.Size = New System.Drawing.Size(617, 19)
        Me.txt備考.TabIndex = 8
        '
        'lv製品
        '
        Me.lv製品.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lv製品.FullRowSelect = True
        Me.lv製品.GridLines = True
        Me.lv製品.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv製品.HideSelection = False
        Me.lv製品.Location = New System.Drawing.Point(0, 0)
        Me.lv製品.Name = "lv製品"
        Me.lv製品.Size = New System.Drawing.Size(641, 504)
        Me.lv製品.TabIndex = 88
        Me.lv製品.UseCompatibleStateImageBehavior = False
        Me.lv製品.View = System.Windows.Forms.View.Details
        '
        'Contextツール
        '
        Me.Contextツール.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Contextツール.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuパッケージを圧縮, Me.menuパッケージをアップロード, Me.menuパッケージ一括処理, Me.menuDLファイル, Me.menuパッケージフォルダを開く, Me.ToolStripSeparator3, Me.menuオンラインショップ一括処理, Me.ToolStripSeparator4, Me.menu科目データをビルド, Me.menu科目データ同期チェック, Me.menu科目データデモを退避, Me.ToolStripSeparator1, Me.menuサービスパックをビルド, Me.menu緊急アップデートをビルド, Me.ToolStripSeparator2, Me.menuテンプレートを出力})
        Me.Contextツール.Name = "Contextツール"
        Me.Contextツール.Size = New System.Drawing.Size(201, 314)
        '
        'menuパッケージを圧縮
        '
        Me.menuパッケージを圧縮.Name = "menuパッケージを圧縮"
        Me.menuパッケージを圧縮.Size = New System.Drawing.Size(200, 22)
        Me.menuパッケージを圧縮.Text = "パッケージを圧縮"
        '
        'menuパッケージフォルダを開く
        '
        Me.menuパッケージフォルダを開く.Name = "menuパッケージフォルダを開く"
        Me.menuパッケージフォルダを開く.Size = New System.Drawing.Size(200, 22)
        Me.menuパッケージフォルダを開く.Text = "パッケージフォルダを開く"
        '
        'menuパッケージをアップロード
        '
        Me.menuパッケージをアップロード.Name = "menuパッケージをアップロード"
        Me.menuパッケージをアップロード.Size = New System.Drawing.Size(200, 22)
        Me.menuパッケージをアップロード.Text = "パッケージをアップロード"
        '
        'menuパッケージ一括処理
        '
        Me.menuパッケージ一括処理.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuパッケージ一括処理_ビルド, Me.menuパッケージ一括処理_圧縮, Me.menuパッケージ一括処理_アップロード, Me.menuパッケージ一括処理_すべて})
        Me.menuパッケージ一括処理.Name = "menuパッケージ一括処理"
        Me.menuパッケージ一括処理.Size = New System.Drawing.Size(200, 22)
        Me.menuパッケージ一括処理.Text = "パッケージ一括処理"
        '
        'menuパッケージ一括処理_ビルド
        '
        Me.menuパッケージ一括処理_ビルド.Name = "menuパッケージ一括処理_ビルド"
        Me.menuパッケージ一括処理_ビルド.Size = New System.Drawing.Size(129, 22)
        Me.menuパッケージ一括処理_ビルド.Text = "ビルド・圧縮"
        '
        'menuパッケージ一括処理_圧縮
        '
        Me.menuパッケージ一括処理_圧縮.Name = "menuパッケージ一括処理_圧縮"
        Me.menuパッケージ一括処理_圧縮.Size = New System.Drawing.Size(129, 22)
        Me.menuパッケージ一括処理_圧縮.Text = "圧縮"
        '
        'menuパッケージ一括処理_アップロード
        '
        Me.menuパッケージ一括処理_アップロード.Name = "menuパッケージ一括処理_アップロード"
        Me.menuパッケージ一括処理_アップロード.Size = New System.Drawing.Size(129, 22)
        Me.menuパッケージ一括処理_アップロード.Text = "アップロード"
        '
        'menuパッケージ一括処理_すべて
        '
        Me.menuパッケージ一括処理_すべて.Name = "menuパッケージ一括処理_すべて"
        Me.menuパッケージ一括処理_すべて.Size = New System.Drawing.Size(129, 22)
        Me.menuパッケージ一括処理_すべて.Text = "すべて"
        '
        'menuDLファイル
        '
        Me.menuDLファイル.Name = "menuDLファイル"
        Me.menuDLファイル.Size = New System.Drawing.Size(200, 22)
        Me.menuDLファイル.Text = "DLファイル"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(197, 6)
        '
        'menuオンラインショップ一括処理
        '
        Me.menuオンラインショップ一括処理.Name = "menuオンラインショップ一括処理"
        Me.menuオンラインショップ一括処理.Size = New System.Drawing.Size(200, 22)
        Me.menuオンラインショップ一括処理.Text = "オンラインショップ一括処理"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(197, 6)
        '
        'menu科目データをビルド
        '
        Me.menu科目データをビルド.Name = "menu科目データをビルド"
        Me.menu科目データをビルド.Size = New System.Drawing.Size(200, 22)
        Me.menu科目データをビルド.Text = "科目データをビルド"
        '
        'menu科目データ同期チェック
        '
        Me.menu科目データ同期チェック.Name = "menu科目データ同期チェック"
        Me.menu科目データ同期チェック.Size = New System.Drawing.Size(200, 22)
        Me.menu科目データ同期チェック.Text = "科目データ同期チェック"
        '
        'menu科目データデモを退避
        '
        Me.menu科目データデモを退避.Name = "menu科目データデモを退避"
        Me.menu科目データデモを退避.Size = New System.Drawing.Size(200, 22)
        Me.menu科目データデモを退避.Text = "科目データ（デモを退避）"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(197, 6)
        '
        'menuサービスパックをビルド
        '
        Me.menuサービスパックをビルド.Name = "menuサービスパックをビルド"
        Me.menuサービスパックをビルド.Size = New System.Drawing.Size(200, 22)
        Me.menuサービスパックをビルド.Text = "サービスパックをビルド"
        '
        'menu緊急アップデートをビルド
        '
        Me.menu緊急アップデートをビルド.Name = "menu緊急アップデートをビルド"
        Me.menu緊急アップデートをビルド.Size = New System.Drawing.Size(200, 22)
        Me.menu緊急アップデートをビルド.Text = "緊急アップデートをビルド"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(197, 6)
        '
        'menuテンプレートを出力
        '
        Me.menuテンプレートを出力.Name = "menuテンプレートを出力"
        Me.menuテンプレートを出力.Size = New System.Drawing.Size(200, 22)
        Me.menuテンプレートを出力.Text = "テンプレートを出力"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnOK)
        Me.Panel2.Controls.Add(Me.btnキャンセル)
        Me.Panel2.Controls.Add(Me.btnツール)
        Me.Panel2.Controls.Add(Me.ckパッケージを圧縮する)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 735)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1378, 42)
        Me.Panel2.TabIndex = 119
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(3, 13)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnキャンセル
        '
        Me.btnキャンセル.Location = New System.Drawing.Point(84, 13)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(75, 23)
        Me.btnキャンセル.TabIndex = 91
        Me.btnキャンセル.Text = "キャンセル"
        Me.btnキャンセル.UseVisualStyleBackColor = True
        '
        'btnツール
        '
        Me.btnツール.Location = New System.Drawing.Point(165, 13)
        Me.btnツール.Name = "btnツール"
        Me.btnツール.Size = New System.Drawing.Size(75, 23)
        Me.btnツール.TabIndex = 96
        Me.btnツール.Text = "ツール"
        Me.btnツール.UseVisualStyleBackColor = True
        '
        'ckパッケージを圧縮する
        '
        Me.ckパッケージを圧縮する.AutoSize = True
        Me.ckパッケージを圧縮する.Location = New System.Drawing.Point(246, 17)
        Me.ckパッケージを圧縮する.Name = "ckパッケージを圧縮する"
        Me.ckパッケージを圧縮する.Size = New System.Drawing.Size(122, 16)
        Me.ckパッケージを圧縮する.TabIndex = 97
        Me.ckパッケージを圧縮する.Text = "パッケージを圧縮する"
        Me.ckパッケージを圧縮する.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(1378, 735)
        Me.SplitContainer1.SplitterDistance = 733
        Me.SplitContainer1.TabIndex = 120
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
        Me.SplitContainer2.Panel1.Controls.Add(Me.lv製品)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.lv科目)
        Me.SplitContainer2.Size = New System.Drawing.Size(641, 735)
        Me.SplitContainer2.SplitterDistance = 504
        Me.SplitContainer2.TabIndex = 89
        '
        'lv科目
        '
        Me.lv科目.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lv科目.FullRowSelect = True
        Me.lv科目.GridLines = True
        Me.lv科目.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv科目.HideSelection = False
        Me.lv科目.Location = New System.Drawing.Point(0, 0)
        Me.lv科目.Name = "lv科目"
        Me.lv科目.Size = New System.Drawing.Size(641, 227)
        Me.lv科目.TabIndex = 89
        Me.lv科目.UseCompatibleStateImageBehavior = False
        Me.lv科目.View = System.Windows.Forms.View.Details
        '
        'セットアップBuilder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1378, 777)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel2)
        Me.MinimizeBox = False
        Me.Name = "セットアップBuilder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "セットアップビルダ"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Contextツール.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
