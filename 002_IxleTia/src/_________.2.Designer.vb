Partial Class アップデートと同期
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btn同期_疑似実行 = New System.Windows.Forms.Button()
        Me.btnツール = New System.Windows.Forms.Button()
        Me.btn同期 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.gpアップデート区分 = New System.Windows.Forms.GroupBox()
        Me.rb自動アップデートすべて = New System.Windows.Forms.RadioButton()
        Me.rbアップデートすべて = New System.Windows.Forms.RadioButton()
        Me.rb自動アップデート = New System.Windows.Forms.RadioButton()
        Me.rbアップデート = New System.Windows.Forms.RadioButton()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.cmb表示件数 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbフィルタコンテナ名 = New System.Windows.Forms.ComboBox()
        Me.cmbフィルタ科目ID = New System.Windows.Forms.ComboBox()
        Me.cmbフィルタアップデート区分 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rb表示区分同期済 = New System.Windows.Forms.RadioButton()
        Me.rb表示区分未同期 = New System.Windows.Forms.RadioButton()
        Me.rb表示区分すべて = New System.Windows.Forms.RadioButton()
        Me.Contextツール = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu複製 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu追加 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuアップデート概要詳細を設定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuアップデート概要詳細を取消 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu自動アップデート_設定_取消 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu自動アップデートメッセージ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu自動アップデートメッセージ_スタッフ専用 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu準自動アップデート_設定_取消 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu準自動アップデートメッセージ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu準自動アップデートメッセージ_スタッフ専用 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu再同期 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuブロブをダウンロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu同期時刻 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCSV出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuお知らせメール = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnアップデート = New System.Windows.Forms.Panel()
        Me.lvアップデート = New System.Windows.Forms.ListView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.ck準自動アップデート = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtアップデート詳細 = New System.Windows.Forms.TextBox()
        Me.ck自動アップデート = New System.Windows.Forms.CheckBox()
        Me.btn更新 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtスタッフコメント = New System.Windows.Forms.TextBox()
        Me.txtアップデート概要 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Context同期 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu同期_実行_アップデート = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu同期_実行_自動アップデート = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu同期_実行_準自動アップデート = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context同期_疑似実行 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu同期_疑似実行_アップデート = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu同期_疑似実行_自動アップデート = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu同期_疑似実行_準自動アップデート = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.gpアップデート区分.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Contextツール.SuspendLayout()
        Me.pnアップデート.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Context同期.SuspendLayout()
        Me.Context同期_疑似実行.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btn同期_疑似実行)
        Me.Panel2.Controls.Add(Me.btnツール)
        Me.Panel2.Controls.Add(Me.btn同期)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 699)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1088, 37)
        Me.Panel2.TabIndex = 1
        '
        'btn同期_疑似実行
        '
        Me.btn同期_疑似実行.BackColor = System.Drawing.Color.White
        Me.btn同期_疑似実行.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btn同期_疑似実行.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn同期_疑似実行.Location = New System.Drawing.Point(68, 6)
        Me.btn同期_疑似実行.Name = "btn同期_疑似実行"
        Me.btn同期_疑似実行.Size = New System.Drawing.Size(108, 24)
        Me.btn同期_疑似実行.TabIndex = 124
        Me.btn同期_疑似実行.TabStop = False
        Me.btn同期_疑似実行.Text = "同期（疑似実行）"
        Me.btn同期_疑似実行.UseVisualStyleBackColor = True
        '
        'btnツール
        '
        Me.btnツール.BackColor = System.Drawing.Color.White
        Me.btnツール.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btnツール.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnツール.Location = New System.Drawing.Point(182, 6)
        Me.btnツール.Name = "btnツール"
        Me.btnツール.Size = New System.Drawing.Size(50, 24)
        Me.btnツール.TabIndex = 123
        Me.btnツール.TabStop = False
        Me.btnツール.Text = "ツール"
        Me.btnツール.UseVisualStyleBackColor = True
        '
        'btn同期
        '
        Me.btn同期.BackColor = System.Drawing.Color.White
        Me.btn同期.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btn同期.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn同期.Location = New System.Drawing.Point(12, 6)
        Me.btn同期.Name = "btn同期"
        Me.btn同期.Size = New System.Drawing.Size(50, 24)
        Me.btn同期.TabIndex = 122
        Me.btn同期.TabStop = False
        Me.btn同期.Text = "同期"
        Me.btn同期.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.gpアップデート区分)
        Me.Panel1.Controls.Add(Me.lbl表示件数)
        Me.Panel1.Controls.Add(Me.cmb表示件数)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.cmbフィルタコンテナ名)
        Me.Panel1.Controls.Add(Me.cmbフィルタ科目ID)
        Me.Panel1.Controls.Add(Me.cmbフィルタアップデート区分)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1088, 87)
        Me.Panel1.TabIndex = 0
        '
        'gpアップデート区分
        '
        Me.gpアップデート区分.Controls.Add(Me.rb自動アップデートすべて)
        Me.gpアップデート区分.Controls.Add(Me.rbアップデートすべて)
        Me.gpアップデート区分.Controls.Add(Me.rb自動アップデート)
        Me.gpアップデート区分.Controls.Add(Me.rbアップデート)
        Me.gpアップデート区分.Location = New System.Drawing.Point(12, 12)
        Me.gpアップデート区分.Name = "gpアップデート区分"
        Me.gpアップデート区分.Size = New System.Drawing.Size(446, 41)
        Me.gpアップデート区分.TabIndex = 8
        Me.gpアップデート区分.TabStop = False
        Me.gpアップデート区分.Text = "アップデート区分"
        '
        'rb自動アップデートすべて
        '
        Me.rb自動アップデートすべて.AutoSize = True
        Me.rb自動アップデートすべて.Location = New System.Drawing.Point(305, 17)
        Me.rb自動アップデートすべて.Name = "rb自動アップデートすべて"
        Me.rb自動アップデートすべて.Size = New System.Drawing.Size(129, 16)
        Me.rb自動アップデートすべて.TabIndex = 5
        Me.rb自動アップデートすべて.Text = "自動アップデートすべて"
        Me.rb自動アップデートすべて.UseVisualStyleBackColor = True
        '
        'rbアップデートすべて
        '
        Me.rbアップデートすべて.AutoSize = True
        Me.rbアップデートすべて.Location = New System.Drawing.Point(88, 17)
        Me.rbアップデートすべて.Name = "rbアップデートすべて"
        Me.rbアップデートすべて.Size = New System.Drawing.Size(105, 16)
        Me.rbアップデートすべて.TabIndex = 4
        Me.rbアップデートすべて.Text = "アップデートすべて"
        Me.rbアップデートすべて.UseVisualStyleBackColor = True
        '
        'rb自動アップデート
        '
        Me.rb自動アップデート.AutoSize = True
        Me.rb自動アップデート.Location = New System.Drawing.Point(199, 17)
        Me.rb自動アップデート.Name = "rb自動アップデート"
        Me.rb自動アップデート.Size = New System.Drawing.Size(100, 16)
        Me.rb自動アップデート.TabIndex = 2
        Me.rb自動アップデート.Text = "自動アップデート"
        Me.rb自動アップデート.UseVisualStyleBackColor = True
        '
        'rbアップデート
        '
        Me.rbアップデート.AutoSize = True
        Me.rbアップデート.Checked = True
        Me.rbアップデート.Location = New System.Drawing.Point(6, 17)
        Me.rbアップデート.Name = "rbアップデート"
        Me.rbアップデート.Size = New System.Drawing.Size(76, 16)
        Me.rbアップデート.TabIndex = 1
        Me.rbアップデート.TabStop = True
        Me.rbアップデート.Text = "アップデート"
        Me.rbアップデート.UseVisualStyleBackColor = True
        '
        'lbl表示件数
        '
        Me.lbl表示件数.AutoSize = True
        Me.lbl表示件数.Location = New System.Drawing.Point(551, 64)
        Me.lbl表示件数.Name = "lbl表示件数"
        Me.lbl表示件数.Size = New System.Drawing.Size(59, 12)
        Me.lbl表示件数.TabIndex = 7
        Me.lbl表示件数.Text = "表示件数："
        '
        'cmb表示件数
        '
        Me.cmb表示件数.FormattingEnabled = True
        Me.cmb表示件数.Items.AddRange(New Object() {"すべて", "1000", "500", "100"})
        Me.cmb表示件数.Location = New System.Drawing.Point(75, 61)
        Me.cmb表示件数.Name = "cmb表示件数"
        Me.cmb表示件数.Size = New System.Drawing.Size(74, 20)
        Me.cmb表示件数.TabIndex = 6
        Me.cmb表示件数.Text = "100"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "表示件数："
        '
        'cmbフィルタコンテナ名
        '
        Me.cmbフィルタコンテナ名.FormattingEnabled = True
        Me.cmbフィルタコンテナ名.Items.AddRange(New Object() {"== コンテナ名 ==", "commondata", "demo", "guide", "instruction", "learningitems", "programfiles", "resource", "simulation"})
        Me.cmbフィルタコンテナ名.Location = New System.Drawing.Point(435, 61)
        Me.cmbフィルタコンテナ名.Name = "cmbフィルタコンテナ名"
        Me.cmbフィルタコンテナ名.Size = New System.Drawing.Size(110, 20)
        Me.cmbフィルタコンテナ名.TabIndex = 3
        Me.cmbフィルタコンテナ名.Text = "== コンテナ名 =="
        '
        'cmbフィルタ科目ID
        '
        Me.cmbフィルタ科目ID.FormattingEnabled = True
        Me.cmbフィルタ科目ID.Items.AddRange(New Object() {"== 科目ID =="})
        Me.cmbフィルタ科目ID.Location = New System.Drawing.Point(297, 61)
        Me.cmbフィルタ科目ID.Name = "cmbフィルタ科目ID"
        Me.cmbフィルタ科目ID.Size = New System.Drawing.Size(132, 20)
        Me.cmbフィルタ科目ID.TabIndex = 2
        Me.cmbフィルタ科目ID.Text = "== 科目ID =="
        '
        'cmbフィルタアップデート区分
        '
        Me.cmbフィルタアップデート区分.FormattingEnabled = True
        Me.cmbフィルタアップデート区分.Items.AddRange(New Object() {"== アップデート区分 ==", "ProgramData", "QuestionData", "SubjectData", "SubjectDataDelete"})
        Me.cmbフィルタアップデート区分.Location = New System.Drawing.Point(155, 61)
        Me.cmbフィルタアップデート区分.Name = "cmbフィルタアップデート区分"
        Me.cmbフィルタアップデート区分.Size = New System.Drawing.Size(136, 20)
        Me.cmbフィルタアップデート区分.TabIndex = 1
        Me.cmbフィルタアップデート区分.Text = "== アップデート区分 =="
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rb表示区分同期済)
        Me.GroupBox1.Controls.Add(Me.rb表示区分未同期)
        Me.GroupBox1.Controls.Add(Me.rb表示区分すべて)
        Me.GroupBox1.Location = New System.Drawing.Point(464, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(218, 41)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "表示区分"
        '
        'rb表示区分同期済
        '
        Me.rb表示区分同期済.AutoSize = True
        Me.rb表示区分同期済.Location = New System.Drawing.Point(129, 18)
        Me.rb表示区分同期済.Name = "rb表示区分同期済"
        Me.rb表示区分同期済.Size = New System.Drawing.Size(59, 16)
        Me.rb表示区分同期済.TabIndex = 2
        Me.rb表示区分同期済.Text = "同期済"
        Me.rb表示区分同期済.UseVisualStyleBackColor = True
        '
        'rb表示区分未同期
        '
        Me.rb表示区分未同期.AutoSize = True
        Me.rb表示区分未同期.Location = New System.Drawing.Point(64, 18)
        Me.rb表示区分未同期.Name = "rb表示区分未同期"
        Me.rb表示区分未同期.Size = New System.Drawing.Size(59, 16)
        Me.rb表示区分未同期.TabIndex = 1
        Me.rb表示区分未同期.Text = "未同期"
        Me.rb表示区分未同期.UseVisualStyleBackColor = True
        '
        'rb表示区分すべて
        '
        Me.rb表示区分すべて.AutoSize = True
        Me.rb表示区分すべて.Checked = True
        Me.rb表示区分すべて.Location = New System.Drawing.Point(6, 18)
        Me.rb表示区分すべて.Name = "rb表示区分すべて"
        Me.rb表示区分すべて.Size = New System.Drawing.Size(52, 16)
        Me.rb表示区分すべて.TabIndex = 0
        Me.rb表示区分すべて.TabStop = True
        Me.rb表示区分すべて.Text = "すべて"
        Me.rb表示区分すべて.UseVisualStyleBackColor = True
        '
        'Contextツール
        '
        Me.Contextツール.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu複製, Me.menu追加, Me.menu削除, Me.ToolStripSeparator2, Me.menuアップデート概要詳細を設定, Me.menuアップデート概要詳細を取消, Me.ToolStripSeparator3, Me.menu自動アップデート_設定_取消, Me.menu自動アップデートメッセージ, Me.menu自動アップデートメッセージ_スタッフ専用, Me.ToolStripSeparator1, Me.menu準自動アップデート_設定_取消, Me.menu準自動アップデートメッセージ, Me.menu準自動アップデートメッセージ_スタッフ専用, Me.ToolStripSeparator4, Me.menu再同期, Me.menuブロブをダウンロード, Me.menu同期時刻, Me.menuCSV出力, Me.menuお知らせメール})
        Me.Contextツール.Name = "Contextツール"
        Me.Contextツール.Size = New System.Drawing.Size(286, 380)
        '
        'menu複製
        '
        Me.menu複製.Name = "menu複製"
        Me.menu複製.Size = New System.Drawing.Size(285, 22)
        Me.menu複製.Text = "複製"
        '
        'menu追加
        '
        Me.menu追加.Name = "menu追加"
        Me.menu追加.Size = New System.Drawing.Size(285, 22)
        Me.menu追加.Text = "追加"
        '
        'menu削除
        '
        Me.menu削除.Name = "menu削除"
        Me.menu削除.Size = New System.Drawing.Size(285, 22)
        Me.menu削除.Text = "削除"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(282, 6)
        '
        'menuアップデート概要詳細を設定
        '
        Me.menuアップデート概要詳細を設定.Name = "menuアップデート概要詳細を設定"
        Me.menuアップデート概要詳細を設定.Size = New System.Drawing.Size(285, 22)
        Me.menuアップデート概要詳細を設定.Text = "アップデート概要・詳細を設定"
        '
        'menuアップデート概要詳細を取消
        '
        Me.menuアップデート概要詳細を取消.Name = "menuアップデート概要詳細を取消"
        Me.menuアップデート概要詳細を取消.Size = New System.Drawing.Size(285, 22)
        Me.menuアップデート概要詳細を取消.Text = "アップデート概要・詳細を取消"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(282, 6)
        '
        'menu自動アップデート_設定_取消
        '
        Me.menu自動アップデート_設定_取消.Name = "menu自動アップデート_設定_取消"
        Me.menu自動アップデート_設定_取消.Size = New System.Drawing.Size(285, 22)
        Me.menu自動アップデート_設定_取消.Text = "自動アップデート（設定/取消）"
        '
        'menu自動アップデートメッセージ
        '
        Me.menu自動アップデートメッセージ.Name = "menu自動アップデートメッセージ"
        Me.menu自動アップデートメッセージ.Size = New System.Drawing.Size(285, 22)
        Me.menu自動アップデートメッセージ.Text = "自動アップデートメッセージ"
        '
        'menu自動アップデートメッセージ_スタッフ専用
        '
        Me.menu自動アップデートメッセージ_スタッフ専用.Name = "menu自動アップデートメッセージ_スタッフ専用"
        Me.menu自動アップデートメッセージ_スタッフ専用.Size = New System.Drawing.Size(285, 22)
        Me.menu自動アップデートメッセージ_スタッフ専用.Text = "自動アップデートメッセージ（スタッフ専用）"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(282, 6)
        '
        'menu準自動アップデート_設定_取消
        '
        Me.menu準自動アップデート_設定_取消.Name = "menu準自動アップデート_設定_取消"
        Me.menu準自動アップデート_設定_取消.Size = New System.Drawing.Size(285, 22)
        Me.menu準自動アップデート_設定_取消.Text = "準自動アップデート（設定/取消）"
        '
        'menu準自動アップデートメッセージ
        '
        Me.menu準自動アップデートメッセージ.Name = "menu準自動アップデートメッセージ"
        Me.menu準自動アップデートメッセージ.Size = New System.Drawing.Size(285, 22)
        Me.menu準自動アップデートメッセージ.Text = "準自動アップデートメッセージ"
        '
        'menu準自動アップデートメッセージ_スタッフ専用
        '
        Me.menu準自動アップデートメッセージ_スタッフ専用.Name = "menu準自動アップデートメッセージ_スタッフ専用"
        Me.menu準自動アップデートメッセージ_スタッフ専用.Size = New System.Drawing.Size(285, 22)
        Me.menu準自動アップデートメッセージ_スタッフ専用.Text = "準自動アップデートメッセージ（スタッフ専用）"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(282, 6)
        '
        'menu再同期
        '
        Me.menu再同期.Name = "menu再同期"
        Me.menu再同期.Size = New System.Drawing.Size(285, 22)
        Me.menu再同期.Text = "再同期"
        '
        'menuブロブをダウンロード
        '
        Me.menuブロブをダウンロード.Name = "menuブロブをダウンロード"
        Me.menuブロブをダウンロード.Size = New System.Drawing.Size(285, 22)
        Me.menuブロブをダウンロード.Text = "ブロブをダウンロード"
        '
        'menu同期時刻
        '
        Me.menu同期時刻.Name = "menu同期時刻"
        Me.menu同期時刻.Size = New System.Drawing.Size(285, 22)
        Me.menu同期時刻.Text = "同期時刻"
        '
        'menuCSV出力
        '
        Me.menuCSV出力.Name = "menuCSV出力"
        Me.menuCSV出力.Size = New System.Drawing.Size(285, 22)
        Me.menuCSV出力.Text = "CSV出力"
        '
        'menuお知らせメール
        '
        Me.menuお知らせメール.Name = "menuお知らせメール"
        Me.menuお知らせメール.Size = New System.Drawing.Size(285, 22)
        Me.menuお知らせメール.Text = "お知らせメール"
        '
        'pnアップデート
        '
        Me.pnアップデート.Controls.Add(Me.lvアップデート)
        Me.pnアップデート.Controls.Add(Me.Panel5)
        Me.pnアップデート.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnアップデート.Location = New System.Drawing.Point(0, 87)
        Me.pnアップデート.Name = "pnアップデート"
        Me.pnアップデート.Size = New System.Drawing.Size(1088, 612)
        Me.pnアップデート.TabIndex = 89
        '
        'lvアップデート
        '
        Me.lvアップデート.ContextMenuStrip = Me.Contextツール
        Me.lvアップデート.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvアップデート.FullRowSelect = True
        Me.lvアップデート.GridLines = True
        Me.lvアップデート.HideSelection = False
        Me.lvアップデート.Location = New System.Drawing.Point(0, 0)
        Me.lvアップデート.Name = "lvアップデート"
        Me.lvアップデート.Size = New System.Drawing.Size(1088, 425)
        Me.lvアップデート.TabIndex = 93
        Me.lvアップデート.UseCompatibleStateImageBehavior = False
        Me.lvアップデート.View = System.Windows.Forms.View.Details
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.ck準自動アップデート)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.txtアップデート詳細)
        Me.Panel5.Controls.Add(Me.ck自動アップデート)
        Me.Panel5.Controls.Add(Me.btn更新)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.txtスタッフコメント)
        Me.Panel5.Controls.Add(Me.txtアップデート概要)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 425)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1088, 187)
        Me.Panel5.TabIndex = 95
        '
        'ck準自動アップデート
        '
        Me.ck準自動アップデート.AutoSize = True
        Me.ck準自動アップデート.Location = New System.Drawing.Point(198, 119)
        Me.ck準自動アップデート.Name = "ck準自動アップデート"
        Me.ck準自動アップデート.Size = New System.Drawing.Size(113, 16)
        Me.ck準自動アップデート.TabIndex = 129
        Me.ck準自動アップデート.Text = "準自動アップデート"
        Me.ck準自動アップデート.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 12)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "アップデート詳細"
        '
        'txtアップデート詳細
        '
        Me.txtアップデート詳細.Location = New System.Drawing.Point(91, 57)
        Me.txtアップデート詳細.Multiline = True
        Me.txtアップデート詳細.Name = "txtアップデート詳細"
        Me.txtアップデート詳細.Size = New System.Drawing.Size(574, 56)
        Me.txtアップデート詳細.TabIndex = 127
        '
        'ck自動アップデート
        '
        Me.ck自動アップデート.AutoSize = True
        Me.ck自動アップデート.Location = New System.Drawing.Point(91, 119)
        Me.ck自動アップデート.Name = "ck自動アップデート"
        Me.ck自動アップデート.Size = New System.Drawing.Size(101, 16)
        Me.ck自動アップデート.TabIndex = 126
        Me.ck自動アップデート.Text = "自動アップデート"
        Me.ck自動アップデート.UseVisualStyleBackColor = True
        '
        'btn更新
        '
        Me.btn更新.BackColor = System.Drawing.Color.White
        Me.btn更新.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btn更新.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn更新.Location = New System.Drawing.Point(91, 141)
        Me.btn更新.Name = "btn更新"
        Me.btn更新.Size = New System.Drawing.Size(50, 24)
        Me.btn更新.TabIndex = 125
        Me.btn更新.TabStop = False
        Me.btn更新.Text = "更新"
        Me.btn更新.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "スタッフコメント"
        '
        'txtスタッフコメント
        '
        Me.txtスタッフコメント.Location = New System.Drawing.Point(91, 6)
        Me.txtスタッフコメント.Name = "txtスタッフコメント"
        Me.txtスタッフコメント.Size = New System.Drawing.Size(574, 19)
        Me.txtスタッフコメント.TabIndex = 2
        '
        'txtアップデート概要
        '
        Me.txtアップデート概要.Location = New System.Drawing.Point(91, 31)
        Me.txtアップデート概要.Name = "txtアップデート概要"
        Me.txtアップデート概要.Size = New System.Drawing.Size(574, 19)
        Me.txtアップデート概要.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "アップデート概要"
        '
        'Context同期
        '
        Me.Context同期.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu同期_実行_アップデート, Me.menu同期_実行_自動アップデート, Me.menu同期_実行_準自動アップデート})
        Me.Context同期.Name = "Context同期"
        Me.Context同期.Size = New System.Drawing.Size(161, 70)
        '
        'menu同期_実行_アップデート
        '
        Me.menu同期_実行_アップデート.Name = "menu同期_実行_アップデート"
        Me.menu同期_実行_アップデート.Size = New System.Drawing.Size(160, 22)
        Me.menu同期_実行_アップデート.Text = "アップデート"
        '
        'menu同期_実行_自動アップデート
        '
        Me.menu同期_実行_自動アップデート.Name = "menu同期_実行_自動アップデート"
        Me.menu同期_実行_自動アップデート.Size = New System.Drawing.Size(160, 22)
        Me.menu同期_実行_自動アップデート.Text = "自動アップデート"
        '
        'menu同期_実行_準自動アップデート
        '
        Me.menu同期_実行_準自動アップデート.Name = "menu同期_実行_準自動アップデート"
        Me.menu同期_実行_準自動アップデート.Size = New System.Drawing.Size(160, 22)
        Me.menu同期_実行_準自動アップデート.Text = "準自動アップデート"
        '
        'Context同期_疑似実行
        '
        Me.Context同期_疑似実行.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu同期_疑似実行_アップデート, Me.menu同期_疑似実行_自動アップデート, Me.menu同期_疑似実行_準自動アップデート})
        Me.Context同期_疑似実行.Name = "context同期_疑似実行"
        Me.Context同期_疑似実行.Size = New System.Drawing.Size(161, 70)
        '
        'menu同期_疑似実行_アップデート
        '
        Me.menu同期_疑似実行_アップデート.Name = "menu同期_疑似実行_アップデート"
        Me.menu同期_疑似実行_アップデート.Size = New System.Drawing.Size(160, 22)
        Me.menu同期_疑似実行_アップデート.Text = "アップデート"
        '
        'menu同期_疑似実行_自動アップデート
        '
        Me.menu同期_疑似実行_自動アップデート.Name = "menu同期_疑似実行_自動アップデート"
        Me.menu同期_疑似実行_自動アップデート.Size = New System.Drawing.Size(160, 22)
        Me.menu同期_疑似実行_自動アップデート.Text = "自動アップデート"
        '
        'menu同期_疑似実行_準自動アップデート
        '
        Me.menu同期_疑似実行_準自動アップデート.Name = "menu同期_疑似実行_準自動アップデート"
        Me.menu同期_疑似実行_準自動アップデート.Size = New System.Drawing.Size(160, 22)
        Me.menu同期_疑似実行_準自動アップデート.Text = "準自動アップデート"
        '
        'アップデートと同期
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1088, 736)
        Me.Controls.Add(Me.pnアップデート)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "アップデートと同期"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "アップデートと同期"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.gpアップデート区分.ResumeLayout(False)
        Me.gpアップデート区分.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Contextツール.ResumeLayout(False)
        Me.pnアップデート.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Context同期.ResumeLayout(False)
        Me.Context同期_疑似実行.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn同期 As System.Windows.Forms.Button
    Friend WithEvents btnツール As System.Windows.Forms.Button
    Friend WithEvents Contextツール As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rb表示区分同期済 As System.Windows.Forms.RadioButton
End Class
