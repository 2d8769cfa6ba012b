Partial Class ps研究開発_アイテムバンク
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lvアイテムバンク = New System.Windows.Forms.ListView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lvアイテム = New System.Windows.Forms.ListView()
        Me.contextアイテム = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu新規 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu除外 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu除外取消 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuインポート = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuCSVファイルに出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu問題制限時間アップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnツール = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.gbOffice区分 = New System.Windows.Forms.GroupBox()
        Me.rbすべて = New System.Windows.Forms.RadioButton()
        Me.rbPowerPoint = New System.Windows.Forms.RadioButton()
        Me.rbExcel = New System.Windows.Forms.RadioButton()
        Me.rbWord = New System.Windows.Forms.RadioButton()
        Me.lblアイテム = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt問題制限時間 = New System.Windows.Forms.TextBox()
        Me.txt元アイテム = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtOffice区分 = New System.Windows.Forms.TextBox()
        Me.ck除外 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt平均学習時間 = New System.Windows.Forms.TextBox()
        Me.txt難易度誤差 = New System.Windows.Forms.TextBox()
        Me.txt難易度 = New System.Windows.Forms.TextBox()
        Me.txt識別力誤差 = New System.Windows.Forms.TextBox()
        Me.txt識別力 = New System.Windows.Forms.TextBox()
        Me.txtアプリケーション区分 = New System.Windows.Forms.TextBox()
        Me.txt学習内容 = New System.Windows.Forms.TextBox()
        Me.txt問題ID = New System.Windows.Forms.TextBox()
        Me.btn更新 = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lblThetaTotal = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ck開始能力値を指定 = New System.Windows.Forms.CheckBox()
        Me.txt開始能力値 = New System.Windows.Forms.TextBox()
        Me.gp終了方法 = New System.Windows.Forms.GroupBox()
        Me.ck収束値 = New System.Windows.Forms.CheckBox()
        Me.ck項目数 = New System.Windows.Forms.CheckBox()
        Me.txt項目数 = New System.Windows.Forms.TextBox()
        Me.txt収束値 = New System.Windows.Forms.TextBox()
        Me.cmb真の能力 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btn既定値にする = New System.Windows.Forms.Button()
        Me.gb表示内容 = New System.Windows.Forms.GroupBox()
        Me.rb識別力 = New System.Windows.Forms.RadioButton()
        Me.rb学習内容 = New System.Windows.Forms.RadioButton()
        Me.rb難易度 = New System.Windows.Forms.RadioButton()
        Me.rb問題ID = New System.Windows.Forms.RadioButton()
        Me.rb情報 = New System.Windows.Forms.RadioButton()
        Me.rb反応 = New System.Windows.Forms.RadioButton()
        Me.rb能力 = New System.Windows.Forms.RadioButton()
        Me.btnシミュレーション実行 = New System.Windows.Forms.Button()
        Me.gbアイテムバンク = New System.Windows.Forms.GroupBox()
        Me.rb既定 = New System.Windows.Forms.RadioButton()
        Me.rb疑似的 = New System.Windows.Forms.RadioButton()
        Me.rbアイテムバンク = New System.Windows.Forms.RadioButton()
        Me.txt桁数 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txt人数 = New System.Windows.Forms.TextBox()
        Me.gb項目への反応方法 = New System.Windows.Forms.GroupBox()
        Me.rb正誤を指定 = New System.Windows.Forms.RadioButton()
        Me.rb正誤交互 = New System.Windows.Forms.RadioButton()
        Me.rb常に誤答 = New System.Windows.Forms.RadioButton()
        Me.rb常に正答 = New System.Windows.Forms.RadioButton()
        Me.rbランダム = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnCSVファイルに出力 = New System.Windows.Forms.Button()
        Me.lvシミュレーション = New System.Windows.Forms.ListView()
        Me.lvシミュレーションサマリ = New System.Windows.Forms.ListView()
        Me.contextアイテムセット = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuアイテムセット_新規 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuアイテムセット_削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.contextアイテムセット要素 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuアイテムセット要素_追加 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuアイテムセット要素_削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuアイテムセット要素_インポート = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuアイテムセット要素_エクスポート = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu参照元問題IDをインポート = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.contextアイテム.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.gbOffice区分.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gp終了方法.SuspendLayout()
        Me.gb表示内容.SuspendLayout()
        Me.gbアイテムバンク.SuspendLayout()
        Me.gb項目への反応方法.SuspendLayout()
        Me.contextアイテムセット.SuspendLayout()
        Me.contextアイテムセット要素.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lvアイテムバンク)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lvアイテム)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel4)
        Me.SplitContainer1.Size = New System.Drawing.Size(1094, 300)
        Me.SplitContainer1.SplitterDistance = 247
        Me.SplitContainer1.TabIndex = 1
        '
        'lvアイテムバンク
        '
        Me.lvアイテムバンク.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvアイテムバンク.FullRowSelect = True
        Me.lvアイテムバンク.GridLines = True
        Me.lvアイテムバンク.Location = New System.Drawing.Point(0, 76)
        Me.lvアイテムバンク.MultiSelect = False
        Me.lvアイテムバンク.Name = "lvアイテムバンク"
        Me.lvアイテムバンク.Size = New System.Drawing.Size(247, 192)
        Me.lvアイテムバンク.TabIndex = 9
        Me.lvアイテムバンク.UseCompatibleStateImageBehavior = False
        Me.lvアイテムバンク.View = System.Windows.Forms.View.Details
        '
        'Panel5
        '
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 268)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(247, 32)
        Me.Panel5.TabIndex = 10
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(247, 76)
        Me.Panel2.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "アイテムバンク"
        '
        'lvアイテム
        '
        Me.lvアイテム.ContextMenuStrip = Me.contextアイテム
        Me.lvアイテム.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvアイテム.FullRowSelect = True
        Me.lvアイテム.GridLines = True
        Me.lvアイテム.Location = New System.Drawing.Point(0, 76)
        Me.lvアイテム.Name = "lvアイテム"
        Me.lvアイテム.Size = New System.Drawing.Size(562, 192)
        Me.lvアイテム.TabIndex = 10
        Me.lvアイテム.UseCompatibleStateImageBehavior = False
        Me.lvアイテム.View = System.Windows.Forms.View.Details
        '
        'contextアイテム
        '
        Me.contextアイテム.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu新規, Me.menu削除, Me.ToolStripSeparator1, Me.menu除外, Me.menu除外取消, Me.ToolStripSeparator2, Me.menuインポート, Me.menu参照元問題IDをインポート, Me.ToolStripSeparator3, Me.menuCSVファイルに出力, Me.ToolStripSeparator4, Me.menu問題制限時間アップロード})
        Me.contextアイテム.Name = "contextアイテム"
        Me.contextアイテム.Size = New System.Drawing.Size(199, 226)
        '
        'menu新規
        '
        Me.menu新規.Name = "menu新規"
        Me.menu新規.Size = New System.Drawing.Size(198, 22)
        Me.menu新規.Text = "新規"
        '
        'menu削除
        '
        Me.menu削除.Name = "menu削除"
        Me.menu削除.Size = New System.Drawing.Size(198, 22)
        Me.menu削除.Text = "削除"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(195, 6)
        '
        'menu除外
        '
        Me.menu除外.Name = "menu除外"
        Me.menu除外.Size = New System.Drawing.Size(198, 22)
        Me.menu除外.Text = "除外"
        '
        'menu除外取消
        '
        Me.menu除外取消.Name = "menu除外取消"
        Me.menu除外取消.Size = New System.Drawing.Size(198, 22)
        Me.menu除外取消.Text = "除外取消"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(195, 6)
        '
        'menuインポート
        '
        Me.menuインポート.Name = "menuインポート"
        Me.menuインポート.Size = New System.Drawing.Size(198, 22)
        Me.menuインポート.Text = "インポート"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(195, 6)
        '
        'menuCSVファイルに出力
        '
        Me.menuCSVファイルに出力.Name = "menuCSVファイルに出力"
        Me.menuCSVファイルに出力.Size = New System.Drawing.Size(198, 22)
        Me.menuCSVファイルに出力.Text = "CSVファイルに出力"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(195, 6)
        '
        'menu問題制限時間アップロード
        '
        Me.menu問題制限時間アップロード.Name = "menu問題制限時間アップロード"
        Me.menu問題制限時間アップロード.Size = New System.Drawing.Size(198, 22)
        Me.menu問題制限時間アップロード.Text = "問題制限時間アップロード"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnツール)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 268)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(562, 32)
        Me.Panel1.TabIndex = 11
        '
        'btnツール
        '
        Me.btnツール.Location = New System.Drawing.Point(3, 2)
        Me.btnツール.Name = "btnツール"
        Me.btnツール.Size = New System.Drawing.Size(75, 23)
        Me.btnツール.TabIndex = 4
        Me.btnツール.Text = "ツール"
        Me.btnツール.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.gbOffice区分)
        Me.Panel3.Controls.Add(Me.lblアイテム)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(562, 76)
        Me.Panel3.TabIndex = 3
        '
        'gbOffice区分
        '
        Me.gbOffice区分.Controls.Add(Me.rbすべて)
        Me.gbOffice区分.Controls.Add(Me.rbPowerPoint)
        Me.gbOffice区分.Controls.Add(Me.rbExcel)
        Me.gbOffice区分.Controls.Add(Me.rbWord)
        Me.gbOffice区分.Location = New System.Drawing.Point(3, 3)
        Me.gbOffice区分.Name = "gbOffice区分"
        Me.gbOffice区分.Size = New System.Drawing.Size(261, 50)
        Me.gbOffice区分.TabIndex = 3
        Me.gbOffice区分.TabStop = False
        Me.gbOffice区分.Text = "Office区分"
        '
        'rbすべて
        '
        Me.rbすべて.AutoSize = True
        Me.rbすべて.Location = New System.Drawing.Point(204, 18)
        Me.rbすべて.Name = "rbすべて"
        Me.rbすべて.Size = New System.Drawing.Size(52, 16)
        Me.rbすべて.TabIndex = 3
        Me.rbすべて.Text = "すべて"
        Me.rbすべて.UseVisualStyleBackColor = True
        '
        'rbPowerPoint
        '
        Me.rbPowerPoint.AutoSize = True
        Me.rbPowerPoint.Location = New System.Drawing.Point(118, 18)
        Me.rbPowerPoint.Name = "rbPowerPoint"
        Me.rbPowerPoint.Size = New System.Drawing.Size(80, 16)
        Me.rbPowerPoint.TabIndex = 2
        Me.rbPowerPoint.Text = "PowerPoint"
        Me.rbPowerPoint.UseVisualStyleBackColor = True
        '
        'rbExcel
        '
        Me.rbExcel.AutoSize = True
        Me.rbExcel.Location = New System.Drawing.Point(61, 18)
        Me.rbExcel.Name = "rbExcel"
        Me.rbExcel.Size = New System.Drawing.Size(51, 16)
        Me.rbExcel.TabIndex = 1
        Me.rbExcel.Text = "Excel"
        Me.rbExcel.UseVisualStyleBackColor = True
        '
        'rbWord
        '
        Me.rbWord.AutoSize = True
        Me.rbWord.Checked = True
        Me.rbWord.Location = New System.Drawing.Point(7, 19)
        Me.rbWord.Name = "rbWord"
        Me.rbWord.Size = New System.Drawing.Size(48, 16)
        Me.rbWord.TabIndex = 0
        Me.rbWord.TabStop = True
        Me.rbWord.Text = "Word"
        Me.rbWord.UseVisualStyleBackColor = True
        '
        'lblアイテム
        '
        Me.lblアイテム.AutoSize = True
        Me.lblアイテム.Location = New System.Drawing.Point(8, 61)
        Me.lblアイテム.Name = "lblアイテム"
        Me.lblアイテム.Size = New System.Drawing.Size(35, 12)
        Me.lblアイテム.TabIndex = 0
        Me.lblアイテム.Text = "科目："
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.txt問題制限時間)
        Me.Panel4.Controls.Add(Me.txt元アイテム)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.txtOffice区分)
        Me.Panel4.Controls.Add(Me.ck除外)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.txt平均学習時間)
        Me.Panel4.Controls.Add(Me.txt難易度誤差)
        Me.Panel4.Controls.Add(Me.txt難易度)
        Me.Panel4.Controls.Add(Me.txt識別力誤差)
        Me.Panel4.Controls.Add(Me.txt識別力)
        Me.Panel4.Controls.Add(Me.txtアプリケーション区分)
        Me.Panel4.Controls.Add(Me.txt学習内容)
        Me.Panel4.Controls.Add(Me.txt問題ID)
        Me.Panel4.Controls.Add(Me.btn更新)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(562, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(281, 300)
        Me.Panel4.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 256)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 12)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "問題制限時間"
        '
        'txt問題制限時間
        '
        Me.txt問題制限時間.Location = New System.Drawing.Point(113, 253)
        Me.txt問題制限時間.Name = "txt問題制限時間"
        Me.txt問題制限時間.Size = New System.Drawing.Size(100, 19)
        Me.txt問題制限時間.TabIndex = 33
        Me.txt問題制限時間.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt元アイテム
        '
        Me.txt元アイテム.Location = New System.Drawing.Point(113, 228)
        Me.txt元アイテム.Name = "txt元アイテム"
        Me.txt元アイテム.ReadOnly = True
        Me.txt元アイテム.Size = New System.Drawing.Size(100, 19)
        Me.txt元アイテム.TabIndex = 32
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 231)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 12)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "元アイテム"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 206)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 12)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "Office区分"
        '
        'txtOffice区分
        '
        Me.txtOffice区分.Location = New System.Drawing.Point(113, 203)
        Me.txtOffice区分.Name = "txtOffice区分"
        Me.txtOffice区分.Size = New System.Drawing.Size(100, 19)
        Me.txtOffice区分.TabIndex = 29
        Me.txtOffice区分.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ck除外
        '
        Me.ck除外.AutoSize = True
        Me.ck除外.Location = New System.Drawing.Point(113, 278)
        Me.ck除外.Name = "ck除外"
        Me.ck除外.Size = New System.Drawing.Size(48, 16)
        Me.ck除外.TabIndex = 28
        Me.ck除外.Text = "除外"
        Me.ck除外.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 181)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(101, 12)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "平均学習時間（秒）"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 156)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 12)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "難易度誤差"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 131)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 12)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "難易度"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 106)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 12)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "識別力誤差"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 81)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 12)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "識別力"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 12)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "アプリケーション区分"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "学習内容"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 12)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "問題ID"
        '
        'txt平均学習時間
        '
        Me.txt平均学習時間.Location = New System.Drawing.Point(113, 178)
        Me.txt平均学習時間.Name = "txt平均学習時間"
        Me.txt平均学習時間.Size = New System.Drawing.Size(100, 19)
        Me.txt平均学習時間.TabIndex = 19
        Me.txt平均学習時間.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt難易度誤差
        '
        Me.txt難易度誤差.Location = New System.Drawing.Point(113, 153)
        Me.txt難易度誤差.Name = "txt難易度誤差"
        Me.txt難易度誤差.Size = New System.Drawing.Size(100, 19)
        Me.txt難易度誤差.TabIndex = 18
        Me.txt難易度誤差.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt難易度
        '
        Me.txt難易度.Location = New System.Drawing.Point(113, 128)
        Me.txt難易度.Name = "txt難易度"
        Me.txt難易度.Size = New System.Drawing.Size(100, 19)
        Me.txt難易度.TabIndex = 17
        Me.txt難易度.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt識別力誤差
        '
        Me.txt識別力誤差.Location = New System.Drawing.Point(113, 103)
        Me.txt識別力誤差.Name = "txt識別力誤差"
        Me.txt識別力誤差.Size = New System.Drawing.Size(100, 19)
        Me.txt識別力誤差.TabIndex = 16
        Me.txt識別力誤差.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt識別力
        '
        Me.txt識別力.Location = New System.Drawing.Point(113, 78)
        Me.txt識別力.Name = "txt識別力"
        Me.txt識別力.Size = New System.Drawing.Size(100, 19)
        Me.txt識別力.TabIndex = 15
        Me.txt識別力.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtアプリケーション区分
        '
        Me.txtアプリケーション区分.Location = New System.Drawing.Point(113, 53)
        Me.txtアプリケーション区分.Name = "txtアプリケーション区分"
        Me.txtアプリケーション区分.ReadOnly = True
        Me.txtアプリケーション区分.Size = New System.Drawing.Size(100, 19)
        Me.txtアプリケーション区分.TabIndex = 14
        '
        'txt学習内容
        '
        Me.txt学習内容.Location = New System.Drawing.Point(113, 28)
        Me.txt学習内容.Name = "txt学習内容"
        Me.txt学習内容.ReadOnly = True
        Me.txt学習内容.Size = New System.Drawing.Size(100, 19)
        Me.txt学習内容.TabIndex = 13
        '
        'txt問題ID
        '
        Me.txt問題ID.Location = New System.Drawing.Point(113, 3)
        Me.txt問題ID.Name = "txt問題ID"
        Me.txt問題ID.ReadOnly = True
        Me.txt問題ID.Size = New System.Drawing.Size(100, 19)
        Me.txt問題ID.TabIndex = 12
        '
        'btn更新
        '
        Me.btn更新.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn更新.Location = New System.Drawing.Point(6, 274)
        Me.btn更新.Name = "btn更新"
        Me.btn更新.Size = New System.Drawing.Size(75, 23)
        Me.btn更新.TabIndex = 11
        Me.btn更新.Text = "更新"
        Me.btn更新.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.lblThetaTotal)
        Me.Panel6.Controls.Add(Me.GroupBox1)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 300)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1094, 192)
        Me.Panel6.TabIndex = 2
        '
        'lblThetaTotal
        '
        Me.lblThetaTotal.AutoSize = True
        Me.lblThetaTotal.Location = New System.Drawing.Point(10, 172)
        Me.lblThetaTotal.Name = "lblThetaTotal"
        Me.lblThetaTotal.Size = New System.Drawing.Size(59, 12)
        Me.lblThetaTotal.TabIndex = 18
        Me.lblThetaTotal.Text = "能力合計："
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.gp終了方法)
        Me.GroupBox1.Controls.Add(Me.cmb真の能力)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.btn既定値にする)
        Me.GroupBox1.Controls.Add(Me.gb表示内容)
        Me.GroupBox1.Controls.Add(Me.btnシミュレーション実行)
        Me.GroupBox1.Controls.Add(Me.gbアイテムバンク)
        Me.GroupBox1.Controls.Add(Me.txt桁数)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txt人数)
        Me.GroupBox1.Controls.Add(Me.gb項目への反応方法)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.btnCSVファイルに出力)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1070, 158)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "シミュレーション"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ck開始能力値を指定)
        Me.GroupBox2.Controls.Add(Me.txt開始能力値)
        Me.GroupBox2.Location = New System.Drawing.Point(784, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(138, 106)
        Me.GroupBox2.TabIndex = 23
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "開始能力値"
        '
        'ck開始能力値を指定
        '
        Me.ck開始能力値を指定.AutoSize = True
        Me.ck開始能力値を指定.Location = New System.Drawing.Point(6, 18)
        Me.ck開始能力値を指定.Name = "ck開始能力値を指定"
        Me.ck開始能力値を指定.Size = New System.Drawing.Size(117, 16)
        Me.ck開始能力値を指定.TabIndex = 0
        Me.ck開始能力値を指定.Text = "開始能力値を指定"
        Me.ck開始能力値を指定.UseVisualStyleBackColor = True
        '
        'txt開始能力値
        '
        Me.txt開始能力値.Location = New System.Drawing.Point(25, 40)
        Me.txt開始能力値.Name = "txt開始能力値"
        Me.txt開始能力値.Size = New System.Drawing.Size(52, 19)
        Me.txt開始能力値.TabIndex = 3
        Me.txt開始能力値.Text = "0"
        Me.txt開始能力値.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gp終了方法
        '
        Me.gp終了方法.Controls.Add(Me.ck収束値)
        Me.gp終了方法.Controls.Add(Me.ck項目数)
        Me.gp終了方法.Controls.Add(Me.txt項目数)
        Me.gp終了方法.Controls.Add(Me.txt収束値)
        Me.gp終了方法.Location = New System.Drawing.Point(640, 19)
        Me.gp終了方法.Name = "gp終了方法"
        Me.gp終了方法.Size = New System.Drawing.Size(138, 106)
        Me.gp終了方法.TabIndex = 22
        Me.gp終了方法.TabStop = False
        Me.gp終了方法.Text = "終了方法"
        '
        'ck収束値
        '
        Me.ck収束値.AutoSize = True
        Me.ck収束値.Location = New System.Drawing.Point(6, 45)
        Me.ck収束値.Name = "ck収束値"
        Me.ck収束値.Size = New System.Drawing.Size(60, 16)
        Me.ck収束値.TabIndex = 4
        Me.ck収束値.Text = "収束値"
        Me.ck収束値.UseVisualStyleBackColor = True
        '
        'ck項目数
        '
        Me.ck項目数.AutoSize = True
        Me.ck項目数.Location = New System.Drawing.Point(6, 18)
        Me.ck項目数.Name = "ck項目数"
        Me.ck項目数.Size = New System.Drawing.Size(60, 16)
        Me.ck項目数.TabIndex = 0
        Me.ck項目数.Text = "項目数"
        Me.ck項目数.UseVisualStyleBackColor = True
        '
        'txt項目数
        '
        Me.txt項目数.Location = New System.Drawing.Point(72, 18)
        Me.txt項目数.Name = "txt項目数"
        Me.txt項目数.Size = New System.Drawing.Size(52, 19)
        Me.txt項目数.TabIndex = 3
        Me.txt項目数.Text = "25"
        Me.txt項目数.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt収束値
        '
        Me.txt収束値.Location = New System.Drawing.Point(72, 43)
        Me.txt収束値.Name = "txt収束値"
        Me.txt収束値.Size = New System.Drawing.Size(52, 19)
        Me.txt収束値.TabIndex = 4
        Me.txt収束値.Text = "0.001"
        Me.txt収束値.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmb真の能力
        '
        Me.cmb真の能力.FormattingEnabled = True
        Me.cmb真の能力.Items.AddRange(New Object() {"-4", "-3", "-2", "-1", "0", "1", "2", "3", "4"})
        Me.cmb真の能力.Location = New System.Drawing.Point(1005, 84)
        Me.cmb真の能力.Name = "cmb真の能力"
        Me.cmb真の能力.Size = New System.Drawing.Size(52, 20)
        Me.cmb真の能力.TabIndex = 21
        Me.cmb真の能力.Text = "1"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(946, 87)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(51, 12)
        Me.Label15.TabIndex = 20
        Me.Label15.Text = "真の能力"
        '
        'btn既定値にする
        '
        Me.btn既定値にする.Location = New System.Drawing.Point(266, 131)
        Me.btn既定値にする.Name = "btn既定値にする"
        Me.btn既定値にする.Size = New System.Drawing.Size(124, 23)
        Me.btn既定値にする.TabIndex = 19
        Me.btn既定値にする.Text = "既定値にする"
        Me.btn既定値にする.UseVisualStyleBackColor = True
        '
        'gb表示内容
        '
        Me.gb表示内容.Controls.Add(Me.rb識別力)
        Me.gb表示内容.Controls.Add(Me.rb学習内容)
        Me.gb表示内容.Controls.Add(Me.rb難易度)
        Me.gb表示内容.Controls.Add(Me.rb問題ID)
        Me.gb表示内容.Controls.Add(Me.rb情報)
        Me.gb表示内容.Controls.Add(Me.rb反応)
        Me.gb表示内容.Controls.Add(Me.rb能力)
        Me.gb表示内容.Location = New System.Drawing.Point(6, 75)
        Me.gb表示内容.Name = "gb表示内容"
        Me.gb表示内容.Size = New System.Drawing.Size(449, 50)
        Me.gb表示内容.TabIndex = 18
        Me.gb表示内容.TabStop = False
        Me.gb表示内容.Text = "表示内容"
        '
        'rb識別力
        '
        Me.rb識別力.AutoSize = True
        Me.rb識別力.Location = New System.Drawing.Point(294, 18)
        Me.rb識別力.Name = "rb識別力"
        Me.rb識別力.Size = New System.Drawing.Size(59, 16)
        Me.rb識別力.TabIndex = 17
        Me.rb識別力.Text = "識別力"
        Me.rb識別力.UseVisualStyleBackColor = True
        '
        'rb学習内容
        '
        Me.rb学習内容.AutoSize = True
        Me.rb学習内容.Location = New System.Drawing.Point(359, 18)
        Me.rb学習内容.Name = "rb学習内容"
        Me.rb学習内容.Size = New System.Drawing.Size(71, 16)
        Me.rb学習内容.TabIndex = 16
        Me.rb学習内容.Text = "学習内容"
        Me.rb学習内容.UseVisualStyleBackColor = True
        '
        'rb難易度
        '
        Me.rb難易度.AutoSize = True
        Me.rb難易度.Location = New System.Drawing.Point(229, 18)
        Me.rb難易度.Name = "rb難易度"
        Me.rb難易度.Size = New System.Drawing.Size(59, 16)
        Me.rb難易度.TabIndex = 15
        Me.rb難易度.Text = "難易度"
        Me.rb難易度.UseVisualStyleBackColor = True
        '
        'rb問題ID
        '
        Me.rb問題ID.AutoSize = True
        Me.rb問題ID.Location = New System.Drawing.Point(165, 18)
        Me.rb問題ID.Name = "rb問題ID"
        Me.rb問題ID.Size = New System.Drawing.Size(58, 16)
        Me.rb問題ID.TabIndex = 14
        Me.rb問題ID.Text = "問題ID"
        Me.rb問題ID.UseVisualStyleBackColor = True
        '
        'rb情報
        '
        Me.rb情報.AutoSize = True
        Me.rb情報.Location = New System.Drawing.Point(112, 18)
        Me.rb情報.Name = "rb情報"
        Me.rb情報.Size = New System.Drawing.Size(47, 16)
        Me.rb情報.TabIndex = 13
        Me.rb情報.Text = "情報"
        Me.rb情報.UseVisualStyleBackColor = True
        '
        'rb反応
        '
        Me.rb反応.AutoSize = True
        Me.rb反応.Location = New System.Drawing.Point(59, 18)
        Me.rb反応.Name = "rb反応"
        Me.rb反応.Size = New System.Drawing.Size(47, 16)
        Me.rb反応.TabIndex = 12
        Me.rb反応.Text = "反応"
        Me.rb反応.UseVisualStyleBackColor = True
        '
        'rb能力
        '
        Me.rb能力.AutoSize = True
        Me.rb能力.Checked = True
        Me.rb能力.Location = New System.Drawing.Point(6, 18)
        Me.rb能力.Name = "rb能力"
        Me.rb能力.Size = New System.Drawing.Size(47, 16)
        Me.rb能力.TabIndex = 11
        Me.rb能力.TabStop = True
        Me.rb能力.Text = "能力"
        Me.rb能力.UseVisualStyleBackColor = True
        '
        'btnシミュレーション実行
        '
        Me.btnシミュレーション実行.Location = New System.Drawing.Point(6, 131)
        Me.btnシミュレーション実行.Name = "btnシミュレーション実行"
        Me.btnシミュレーション実行.Size = New System.Drawing.Size(124, 23)
        Me.btnシミュレーション実行.TabIndex = 10
        Me.btnシミュレーション実行.Text = "シミュレーション実行"
        Me.btnシミュレーション実行.UseVisualStyleBackColor = True
        '
        'gbアイテムバンク
        '
        Me.gbアイテムバンク.Controls.Add(Me.rb既定)
        Me.gbアイテムバンク.Controls.Add(Me.rb疑似的)
        Me.gbアイテムバンク.Controls.Add(Me.rbアイテムバンク)
        Me.gbアイテムバンク.Location = New System.Drawing.Point(6, 19)
        Me.gbアイテムバンク.Name = "gbアイテムバンク"
        Me.gbアイテムバンク.Size = New System.Drawing.Size(229, 50)
        Me.gbアイテムバンク.TabIndex = 17
        Me.gbアイテムバンク.TabStop = False
        Me.gbアイテムバンク.Text = "アイテムバンク"
        '
        'rb既定
        '
        Me.rb既定.AutoSize = True
        Me.rb既定.Location = New System.Drawing.Point(165, 19)
        Me.rb既定.Name = "rb既定"
        Me.rb既定.Size = New System.Drawing.Size(47, 16)
        Me.rb既定.TabIndex = 2
        Me.rb既定.Text = "既定"
        Me.rb既定.UseVisualStyleBackColor = True
        Me.rb既定.Visible = False
        '
        'rb疑似的
        '
        Me.rb疑似的.AutoSize = True
        Me.rb疑似的.Location = New System.Drawing.Point(100, 19)
        Me.rb疑似的.Name = "rb疑似的"
        Me.rb疑似的.Size = New System.Drawing.Size(59, 16)
        Me.rb疑似的.TabIndex = 1
        Me.rb疑似的.Text = "ランダム"
        Me.rb疑似的.UseVisualStyleBackColor = True
        '
        'rbアイテムバンク
        '
        Me.rbアイテムバンク.AutoSize = True
        Me.rbアイテムバンク.Checked = True
        Me.rbアイテムバンク.Location = New System.Drawing.Point(7, 19)
        Me.rbアイテムバンク.Name = "rbアイテムバンク"
        Me.rbアイテムバンク.Size = New System.Drawing.Size(87, 16)
        Me.rbアイテムバンク.TabIndex = 0
        Me.rbアイテムバンク.TabStop = True
        Me.rbアイテムバンク.Text = "アイテムバンク"
        Me.rbアイテムバンク.UseVisualStyleBackColor = True
        '
        'txt桁数
        '
        Me.txt桁数.Location = New System.Drawing.Point(1005, 59)
        Me.txt桁数.Name = "txt桁数"
        Me.txt桁数.Size = New System.Drawing.Size(52, 19)
        Me.txt桁数.TabIndex = 16
        Me.txt桁数.Text = "4"
        Me.txt桁数.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(946, 62)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 12)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "桁数"
        '
        'txt人数
        '
        Me.txt人数.Location = New System.Drawing.Point(1005, 34)
        Me.txt人数.Name = "txt人数"
        Me.txt人数.Size = New System.Drawing.Size(52, 19)
        Me.txt人数.TabIndex = 14
        Me.txt人数.Text = "10"
        Me.txt人数.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gb項目への反応方法
        '
        Me.gb項目への反応方法.Controls.Add(Me.rb正誤を指定)
        Me.gb項目への反応方法.Controls.Add(Me.rb正誤交互)
        Me.gb項目への反応方法.Controls.Add(Me.rb常に誤答)
        Me.gb項目への反応方法.Controls.Add(Me.rb常に正答)
        Me.gb項目への反応方法.Controls.Add(Me.rbランダム)
        Me.gb項目への反応方法.Location = New System.Drawing.Point(241, 19)
        Me.gb項目への反応方法.Name = "gb項目への反応方法"
        Me.gb項目への反応方法.Size = New System.Drawing.Size(393, 50)
        Me.gb項目への反応方法.TabIndex = 2
        Me.gb項目への反応方法.TabStop = False
        Me.gb項目への反応方法.Text = "項目への反応方法"
        '
        'rb正誤を指定
        '
        Me.rb正誤を指定.AutoSize = True
        Me.rb正誤を指定.Location = New System.Drawing.Point(297, 19)
        Me.rb正誤を指定.Name = "rb正誤を指定"
        Me.rb正誤を指定.Size = New System.Drawing.Size(80, 16)
        Me.rb正誤を指定.TabIndex = 4
        Me.rb正誤を指定.Text = "正誤を指定"
        Me.rb正誤を指定.UseVisualStyleBackColor = True
        '
        'rb正誤交互
        '
        Me.rb正誤交互.AutoSize = True
        Me.rb正誤交互.Location = New System.Drawing.Point(220, 19)
        Me.rb正誤交互.Name = "rb正誤交互"
        Me.rb正誤交互.Size = New System.Drawing.Size(71, 16)
        Me.rb正誤交互.TabIndex = 3
        Me.rb正誤交互.Text = "正誤交互"
        Me.rb正誤交互.UseVisualStyleBackColor = True
        '
        'rb常に誤答
        '
        Me.rb常に誤答.AutoSize = True
        Me.rb常に誤答.Location = New System.Drawing.Point(146, 19)
        Me.rb常に誤答.Name = "rb常に誤答"
        Me.rb常に誤答.Size = New System.Drawing.Size(68, 16)
        Me.rb常に誤答.TabIndex = 2
        Me.rb常に誤答.Text = "常に誤答"
        Me.rb常に誤答.UseVisualStyleBackColor = True
        '
        'rb常に正答
        '
        Me.rb常に正答.AutoSize = True
        Me.rb常に正答.Location = New System.Drawing.Point(72, 19)
        Me.rb常に正答.Name = "rb常に正答"
        Me.rb常に正答.Size = New System.Drawing.Size(68, 16)
        Me.rb常に正答.TabIndex = 1
        Me.rb常に正答.Text = "常に正答"
        Me.rb常に正答.UseVisualStyleBackColor = True
        '
        'rbランダム
        '
        Me.rbランダム.AutoSize = True
        Me.rbランダム.Checked = True
        Me.rbランダム.Location = New System.Drawing.Point(7, 19)
        Me.rbランダム.Name = "rbランダム"
        Me.rbランダム.Size = New System.Drawing.Size(59, 16)
        Me.rbランダム.TabIndex = 0
        Me.rbランダム.TabStop = True
        Me.rbランダム.Text = "ランダム"
        Me.rbランダム.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(946, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "人数"
        '
        'btnCSVファイルに出力
        '
        Me.btnCSVファイルに出力.Location = New System.Drawing.Point(136, 131)
        Me.btnCSVファイルに出力.Name = "btnCSVファイルに出力"
        Me.btnCSVファイルに出力.Size = New System.Drawing.Size(124, 23)
        Me.btnCSVファイルに出力.TabIndex = 12
        Me.btnCSVファイルに出力.Text = "CSVファイルに出力"
        Me.btnCSVファイルに出力.UseVisualStyleBackColor = True
        '
        'lvシミュレーション
        '
        Me.lvシミュレーション.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvシミュレーション.FullRowSelect = True
        Me.lvシミュレーション.GridLines = True
        Me.lvシミュレーション.Location = New System.Drawing.Point(0, 492)
        Me.lvシミュレーション.MultiSelect = False
        Me.lvシミュレーション.Name = "lvシミュレーション"
        Me.lvシミュレーション.Size = New System.Drawing.Size(1094, 341)
        Me.lvシミュレーション.TabIndex = 10
        Me.lvシミュレーション.UseCompatibleStateImageBehavior = False
        Me.lvシミュレーション.View = System.Windows.Forms.View.Details
        '
        'lvシミュレーションサマリ
        '
        Me.lvシミュレーションサマリ.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lvシミュレーションサマリ.FullRowSelect = True
        Me.lvシミュレーションサマリ.GridLines = True
        Me.lvシミュレーションサマリ.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvシミュレーションサマリ.Location = New System.Drawing.Point(0, 833)
        Me.lvシミュレーションサマリ.MultiSelect = False
        Me.lvシミュレーションサマリ.Name = "lvシミュレーションサマリ"
        Me.lvシミュレーションサマリ.Size = New System.Drawing.Size(1094, 95)
        Me.lvシミュレーションサマリ.TabIndex = 11
        Me.lvシミュレーションサマリ.UseCompatibleStateImageBehavior = False
        Me.lvシミュレーションサマリ.View = System.Windows.Forms.View.Details
        '
        'contextアイテムセット
        '
        Me.contextアイテムセット.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuアイテムセット_新規, Me.menuアイテムセット_削除})
        Me.contextアイテムセット.Name = "contextアイテムセット"
        Me.contextアイテムセット.Size = New System.Drawing.Size(99, 48)
        '
        'menuアイテムセット_新規
        '
        Me.menuアイテムセット_新規.Name = "menuアイテムセット_新規"
        Me.menuアイテムセット_新規.Size = New System.Drawing.Size(98, 22)
        Me.menuアイテムセット_新規.Text = "新規"
        '
        'menuアイテムセット_削除
        '
        Me.menuアイテムセット_削除.Name = "menuアイテムセット_削除"
        Me.menuアイテムセット_削除.Size = New System.Drawing.Size(98, 22)
        Me.menuアイテムセット_削除.Text = "削除"
        '
        'contextアイテムセット要素
        '
        Me.contextアイテムセット要素.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuアイテムセット要素_追加, Me.menuアイテムセット要素_削除, Me.menuアイテムセット要素_インポート, Me.menuアイテムセット要素_エクスポート})
        Me.contextアイテムセット要素.Name = "contextアイテムセット要素"
        Me.contextアイテムセット要素.Size = New System.Drawing.Size(128, 92)
        '
        'menuアイテムセット要素_追加
        '
        Me.menuアイテムセット要素_追加.Name = "menuアイテムセット要素_追加"
        Me.menuアイテムセット要素_追加.Size = New System.Drawing.Size(127, 22)
        Me.menuアイテムセット要素_追加.Text = "追加"
        '
        'menuアイテムセット要素_削除
        '
        Me.menuアイテムセット要素_削除.Name = "menuアイテムセット要素_削除"
        Me.menuアイテムセット要素_削除.Size = New System.Drawing.Size(127, 22)
        Me.menuアイテムセット要素_削除.Text = "削除"
        '
        'menuアイテムセット要素_インポート
        '
        Me.menuアイテムセット要素_インポート.Name = "menuアイテムセット要素_インポート"
        Me.menuアイテムセット要素_インポート.Size = New System.Drawing.Size(127, 22)
        Me.menuアイテムセット要素_インポート.Text = "インポート"
        '
        'menuアイテムセット要素_エクスポート
        '
        Me.menuアイテムセット要素_エクスポート.Name = "menuアイテムセット要素_エクスポート"
        Me.menuアイテムセット要素_エクスポート.Size = New System.Drawing.Size(127, 22)
        Me.menuアイテムセット要素_エクスポート.Text = "エクスポート"
        '
        'menu参照元問題IDをインポート
        '
        Me.menu参照元問題IDをインポート.Name = "menu参照元問題IDをインポート"
        Me.menu参照元問題IDをインポート.Size = New System.Drawing.Size(198, 22)
        Me.menu参照元問題IDをインポート.Text = "参照元問題IDをインポート"
        '
        'ps研究開発_アイテムバンク
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1094, 928)
        Me.Controls.Add(Me.lvシミュレーション)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.lvシミュレーションサマリ)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "ps研究開発_アイテムバンク"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ps研究開発_アイテムバンク"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.contextアイテム.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.gbOffice区分.ResumeLayout(False)
        Me.gbOffice区分.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gp終了方法.ResumeLayout(False)
        Me.gp終了方法.PerformLayout()
        Me.gb表示内容.ResumeLayout(False)
        Me.gb表示内容.PerformLayout()
        Me.gbアイテムバンク.ResumeLayout(False)
        Me.gbアイテムバンク.PerformLayout()
        Me.gb項目への反応方法.ResumeLayout(False)
        Me.gb項目への反応方法.PerformLayout()
        Me.contextアイテムセット.ResumeLayout(False)
        Me.contextアイテムセット要素.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
