Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Windows.Forms.DataVisualization.Charting
Imports Ionic.Zip


Partial Public Class CAT可視化ツール
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.llbl複数コース名 = New System.Windows.Forms.LinkLabel()
        Me.lblコース名 = New System.Windows.Forms.Label()
        Me.タイトル = New System.Windows.Forms.Label()
        Me.lblダウンロード期間 = New System.Windows.Forms.Label()
        Me.lblダウンロード時刻 = New System.Windows.Forms.Label()
        Me.btn最新のCATログに更新 = New System.Windows.Forms.Button()
        Me.gpOffice区分 = New System.Windows.Forms.GroupBox()
        Me.PowerPoint = New System.Windows.Forms.RadioButton()
        Me.Excel = New System.Windows.Forms.RadioButton()
        Me.Word = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tpグラフ = New System.Windows.Forms.TabPage()
        Me.ChartMain = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.contextグラフツール = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuグラフをクリップボードにコピー = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuグラフをファイルに保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuグラフを印刷 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuグラフデータを表示 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuグラフデータをCSV出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu統計量表示 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu開くg = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu名前を付けて保存g = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu上書き保存g = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.llblグラフの設定 = New System.Windows.Forms.LinkLabel()
        Me.gpグラフ区分 = New System.Windows.Forms.GroupBox()
        Me.ck1度しか試験を実施していない利用者を含める = New System.Windows.Forms.CheckBox()
        Me.ck最初最高差 = New System.Windows.Forms.CheckBox()
        Me.ck最初最後差 = New System.Windows.Forms.CheckBox()
        Me.ck最高 = New System.Windows.Forms.CheckBox()
        Me.ck最後 = New System.Windows.Forms.CheckBox()
        Me.ck最初 = New System.Windows.Forms.CheckBox()
        Me.rb成長性 = New System.Windows.Forms.RadioButton()
        Me.rb能力値 = New System.Windows.Forms.RadioButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnグラフツール = New System.Windows.Forms.Button()
        Me.tpデータ = New System.Windows.Forms.TabPage()
        Me.lvデータ = New System.Windows.Forms.ListView()
        Me.contextデータツール = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuデータ表示 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCSV出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu開く = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu名前を付けて保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu上書き保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btnデータツール = New System.Windows.Forms.Button()
        Me.lbl件数 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.gpデータ区分 = New System.Windows.Forms.GroupBox()
        Me.rb学部データ = New System.Windows.Forms.RadioButton()
        Me.rbすべてのデータ = New System.Windows.Forms.RadioButton()
        Me.rb利用者データ = New System.Windows.Forms.RadioButton()
        Me.Panel1.SuspendLayout()
        Me.gpOffice区分.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tpグラフ.SuspendLayout()
        CType(Me.ChartMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contextグラフツール.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.gpグラフ区分.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.tpデータ.SuspendLayout()
        Me.contextデータツール.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.gpデータ区分.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.llbl複数コース名)
        Me.Panel1.Controls.Add(Me.lblコース名)
        Me.Panel1.Controls.Add(Me.タイトル)
        Me.Panel1.Controls.Add(Me.lblダウンロード期間)
        Me.Panel1.Controls.Add(Me.lblダウンロード時刻)
        Me.Panel1.Controls.Add(Me.btn最新のCATログに更新)
        Me.Panel1.Controls.Add(Me.gpOffice区分)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1092, 86)
        Me.Panel1.TabIndex = 0
        '
        'llbl複数コース名
        '
        Me.llbl複数コース名.AutoSize = True
        Me.llbl複数コース名.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.llbl複数コース名.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.llbl複数コース名.Location = New System.Drawing.Point(297, 18)
        Me.llbl複数コース名.Name = "llbl複数コース名"
        Me.llbl複数コース名.Size = New System.Drawing.Size(92, 16)
        Me.llbl複数コース名.TabIndex = 86
        Me.llbl複数コース名.TabStop = True
        Me.llbl複数コース名.Text = "複数コース名"
        Me.llbl複数コース名.Visible = False
        '
        'lblコース名
        '
        Me.lblコース名.AutoSize = True
        Me.lblコース名.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblコース名.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblコース名.Location = New System.Drawing.Point(231, 18)
        Me.lblコース名.Name = "lblコース名"
        Me.lblコース名.Size = New System.Drawing.Size(60, 16)
        Me.lblコース名.TabIndex = 85
        Me.lblコース名.Text = "コース名"
        Me.lblコース名.Visible = False
        '
        'タイトル
        '
        Me.タイトル.AutoSize = True
        Me.タイトル.Font = New System.Drawing.Font("MS UI Gothic", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.タイトル.Location = New System.Drawing.Point(12, 9)
        Me.タイトル.Name = "タイトル"
        Me.タイトル.Size = New System.Drawing.Size(208, 27)
        Me.タイトル.TabIndex = 14
        Me.タイトル.Text = "CAT可視化ツール"
        '
        'lblダウンロード期間
        '
        Me.lblダウンロード期間.AutoSize = True
        Me.lblダウンロード期間.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblダウンロード期間.Location = New System.Drawing.Point(389, 65)
        Me.lblダウンロード期間.Name = "lblダウンロード期間"
        Me.lblダウンロード期間.Size = New System.Drawing.Size(84, 12)
        Me.lblダウンロード期間.TabIndex = 13
        Me.lblダウンロード期間.Text = "ダウンロード期間"
        '
        'lblダウンロード時刻
        '
        Me.lblダウンロード時刻.AutoSize = True
        Me.lblダウンロード時刻.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblダウンロード時刻.Location = New System.Drawing.Point(389, 47)
        Me.lblダウンロード時刻.Name = "lblダウンロード時刻"
        Me.lblダウンロード時刻.Size = New System.Drawing.Size(84, 12)
        Me.lblダウンロード時刻.TabIndex = 12
        Me.lblダウンロード時刻.Text = "ダウンロード時刻"
        '
        'btn最新のCATログに更新
        '
        Me.btn最新のCATログに更新.Location = New System.Drawing.Point(240, 54)
        Me.btn最新のCATログに更新.Name = "btn最新のCATログに更新"
        Me.btn最新のCATログに更新.Size = New System.Drawing.Size(143, 23)
        Me.btn最新のCATログに更新.TabIndex = 3
        Me.btn最新のCATログに更新.Text = "最新のCATログに更新"
        Me.btn最新のCATログに更新.UseVisualStyleBackColor = True
        '
        'gpOffice区分
        '
        Me.gpOffice区分.Controls.Add(Me.PowerPoint)
        Me.gpOffice区分.Controls.Add(Me.Excel)
        Me.gpOffice区分.Controls.Add(Me.Word)
        Me.gpOffice区分.Location = New System.Drawing.Point(18, 39)
        Me.gpOffice区分.Name = "gpOffice区分"
        Me.gpOffice区分.Size = New System.Drawing.Size(216, 42)
        Me.gpOffice区分.TabIndex = 2
        Me.gpOffice区分.TabStop = False
        Me.gpOffice区分.Text = "Office区分"
        '
        'PowerPoint
        '
        Me.PowerPoint.AutoSize = True
        Me.PowerPoint.Location = New System.Drawing.Point(117, 18)
        Me.PowerPoint.Name = "PowerPoint"
        Me.PowerPoint.Size = New System.Drawing.Size(80, 16)
        Me.PowerPoint.TabIndex = 2
        Me.PowerPoint.Text = "PowerPoint"
        Me.PowerPoint.UseVisualStyleBackColor = True
        '
        'Excel
        '
        Me.Excel.AutoSize = True
        Me.Excel.Location = New System.Drawing.Point(60, 18)
        Me.Excel.Name = "Excel"
        Me.Excel.Size = New System.Drawing.Size(51, 16)
        Me.Excel.TabIndex = 1
        Me.Excel.Text = "Excel"
        Me.Excel.UseVisualStyleBackColor = True
        '
        'Word
        '
        Me.Word.AutoSize = True
        Me.Word.Checked = True
        Me.Word.Location = New System.Drawing.Point(6, 18)
        Me.Word.Name = "Word"
        Me.Word.Size = New System.Drawing.Size(48, 16)
        Me.Word.TabIndex = 0
        Me.Word.TabStop = True
        Me.Word.Text = "Word"
        Me.Word.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 675)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1092, 32)
        Me.Panel2.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpグラフ)
        Me.TabControl1.Controls.Add(Me.tpデータ)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 86)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1092, 589)
        Me.TabControl1.TabIndex = 2
        '
        'tpグラフ
        '
        Me.tpグラフ.Controls.Add(Me.ChartMain)
        Me.tpグラフ.Controls.Add(Me.Panel3)
        Me.tpグラフ.Controls.Add(Me.Panel5)
        Me.tpグラフ.Location = New System.Drawing.Point(4, 22)
        Me.tpグラフ.Name = "tpグラフ"
        Me.tpグラフ.Padding = New System.Windows.Forms.Padding(3)
        Me.tpグラフ.Size = New System.Drawing.Size(1084, 563)
        Me.tpグラフ.TabIndex = 0
        Me.tpグラフ.Text = "グラフ"
        Me.tpグラフ.UseVisualStyleBackColor = True
        '
        'ChartMain
        '
        ChartArea1.Name = "ChartArea1"
        Me.ChartMain.ChartAreas.Add(ChartArea1)
        Me.ChartMain.ContextMenuStrip = Me.contextグラフツール
        Me.ChartMain.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.Name = "Legend1"
        Me.ChartMain.Legends.Add(Legend1)
        Me.ChartMain.Location = New System.Drawing.Point(3, 77)
        Me.ChartMain.Name = "ChartMain"
        Series1.ChartArea = "ChartArea1"
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.ChartMain.Series.Add(Series1)
        Me.ChartMain.Size = New System.Drawing.Size(1078, 451)
        Me.ChartMain.TabIndex = 3
        Me.ChartMain.Text = "Chart1"
        '
        'contextグラフツール
        '
        Me.contextグラフツール.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.contextグラフツール.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuグラフをクリップボードにコピー, Me.menuグラフをファイルに保存, Me.menuグラフを印刷, Me.menuグラフデータを表示, Me.menuグラフデータをCSV出力, Me.ToolStripSeparator1, Me.menu統計量表示, Me.ToolStripSeparator3, Me.menu開くg, Me.menu名前を付けて保存g, Me.menu上書き保存g})
        Me.contextグラフツール.Name = "contextグラフツール"
        Me.contextグラフツール.Size = New System.Drawing.Size(202, 214)
        '
        'menuグラフをクリップボードにコピー
        '
        Me.menuグラフをクリップボードにコピー.Name = "menuグラフをクリップボードにコピー"
        Me.menuグラフをクリップボードにコピー.Size = New System.Drawing.Size(201, 22)
        Me.menuグラフをクリップボードにコピー.Text = "グラフをクリップボードにコピー"
        '
        'menuグラフをファイルに保存
        '
        Me.menuグラフをファイルに保存.Name = "menuグラフをファイルに保存"
        Me.menuグラフをファイルに保存.Size = New System.Drawing.Size(201, 22)
        Me.menuグラフをファイルに保存.Text = "グラフをファイルに保存"
        '
        'menuグラフを印刷
        '
        Me.menuグラフを印刷.Name = "menuグラフを印刷"
        Me.menuグラフを印刷.Size = New System.Drawing.Size(201, 22)
        Me.menuグラフを印刷.Text = "グラフを印刷"
        '
        'menuグラフデータを表示
        '
        Me.menuグラフデータを表示.Name = "menuグラフデータを表示"
        Me.menuグラフデータを表示.Size = New System.Drawing.Size(201, 22)
        Me.menuグラフデータを表示.Text = "グラフデータを表示"
        '
        'menuグラフデータをCSV出力
        '
        Me.menuグラフデータをCSV出力.Name = "menuグラフデータをCSV出力"
        Me.menuグラフデータをCSV出力.Size = New System.Drawing.Size(201, 22)
        Me.menuグラフデータをCSV出力.Text = "グラフデータをCSV出力"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(198, 6)
        '
        'menu統計量表示
        '
        Me.menu統計量表示.Name = "menu統計量表示"
        Me.menu統計量表示.Size = New System.Drawing.Size(201, 22)
        Me.menu統計量表示.Text = "統計量表示"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(198, 6)
        '
        'menu開くg
        '
        Me.menu開くg.Name = "menu開くg"
        Me.menu開くg.Size = New System.Drawing.Size(201, 22)
        Me.menu開くg.Text = "開く"
        '
        'menu名前を付けて保存g
        '
        Me.menu名前を付けて保存g.Name = "menu名前を付けて保存g"
        Me.menu名前を付けて保存g.Size = New System.Drawing.Size(201, 22)
        Me.menu名前を付けて保存g.Text = "名前を付けて保存"
        '
        'menu上書き保存g
        '
        Me.menu上書き保存g.Name = "menu上書き保存g"
        Me.menu上書き保存g.Size = New System.Drawing.Size(201, 22)
        Me.menu上書き保存g.Text = "上書き保存"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.llblグラフの設定)
        Me.Panel3.Controls.Add(Me.gpグラフ区分)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1078, 74)
        Me.Panel3.TabIndex = 0
        '
        'llblグラフの設定
        '
        Me.llblグラフの設定.AutoSize = True
        Me.llblグラフの設定.Location = New System.Drawing.Point(507, 23)
        Me.llblグラフの設定.Name = "llblグラフの設定"
        Me.llblグラフの設定.Size = New System.Drawing.Size(64, 12)
        Me.llblグラフの設定.TabIndex = 15
        Me.llblグラフの設定.TabStop = True
        Me.llblグラフの設定.Text = "グラフの設定"
        '
        'gpグラフ区分
        '
        Me.gpグラフ区分.Controls.Add(Me.ck1度しか試験を実施していない利用者を含める)
        Me.gpグラフ区分.Controls.Add(Me.ck最初最高差)
        Me.gpグラフ区分.Controls.Add(Me.ck最初最後差)
        Me.gpグラフ区分.Controls.Add(Me.ck最高)
        Me.gpグラフ区分.Controls.Add(Me.ck最後)
        Me.gpグラフ区分.Controls.Add(Me.ck最初)
        Me.gpグラフ区分.Controls.Add(Me.rb成長性)
        Me.gpグラフ区分.Controls.Add(Me.rb能力値)
        Me.gpグラフ区分.Location = New System.Drawing.Point(5, 3)
        Me.gpグラフ区分.Name = "gpグラフ区分"
        Me.gpグラフ区分.Size = New System.Drawing.Size(496, 65)
        Me.gpグラフ区分.TabIndex = 3
        Me.gpグラフ区分.TabStop = False
        '
        'ck1度しか試験を実施していない利用者を含める
        '
        Me.ck1度しか試験を実施していない利用者を含める.AutoSize = True
        Me.ck1度しか試験を実施していない利用者を含める.Location = New System.Drawing.Point(240, 19)
        Me.ck1度しか試験を実施していない利用者を含める.Name = "ck1度しか試験を実施していない利用者を含める"
        Me.ck1度しか試験を実施していない利用者を含める.Size = New System.Drawing.Size(242, 16)
        Me.ck1度しか試験を実施していない利用者を含める.TabIndex = 7
        Me.ck1度しか試験を実施していない利用者を含める.Text = "1度しか試験を実施していない利用者を含める"
        Me.ck1度しか試験を実施していない利用者を含める.UseVisualStyleBackColor = True
        '
        'ck最初最高差
        '
        Me.ck最初最高差.AutoSize = True
        Me.ck最初最高差.Checked = True
        Me.ck最初最高差.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck最初最高差.Enabled = False
        Me.ck最初最高差.Location = New System.Drawing.Point(283, 40)
        Me.ck最初最高差.Name = "ck最初最高差"
        Me.ck最初最高差.Size = New System.Drawing.Size(102, 16)
        Me.ck最初最高差.TabIndex = 6
        Me.ck最初最高差.Text = "最初と最高の差"
        Me.ck最初最高差.UseVisualStyleBackColor = True
        '
        'ck最初最後差
        '
        Me.ck最初最後差.AutoSize = True
        Me.ck最初最後差.Checked = True
        Me.ck最初最後差.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck最初最後差.Enabled = False
        Me.ck最初最後差.Location = New System.Drawing.Point(175, 40)
        Me.ck最初最後差.Name = "ck最初最後差"
        Me.ck最初最後差.Size = New System.Drawing.Size(102, 16)
        Me.ck最初最後差.TabIndex = 5
        Me.ck最初最後差.Text = "最初と最後の差"
        Me.ck最初最後差.UseVisualStyleBackColor = True
        '
        'ck最高
        '
        Me.ck最高.AutoSize = True
        Me.ck最高.Checked = True
        Me.ck最高.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck最高.Location = New System.Drawing.Point(114, 40)
        Me.ck最高.Name = "ck最高"
        Me.ck最高.Size = New System.Drawing.Size(48, 16)
        Me.ck最高.TabIndex = 4
        Me.ck最高.Text = "最高"
        Me.ck最高.UseVisualStyleBackColor = True
        '
        'ck最後
        '
        Me.ck最後.AutoSize = True
        Me.ck最後.Checked = True
        Me.ck最後.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck最後.Location = New System.Drawing.Point(60, 40)
        Me.ck最後.Name = "ck最後"
        Me.ck最後.Size = New System.Drawing.Size(48, 16)
        Me.ck最後.TabIndex = 3
        Me.ck最後.Text = "最後"
        Me.ck最後.UseVisualStyleBackColor = True
        '
        'ck最初
        '
        Me.ck最初.AutoSize = True
        Me.ck最初.Checked = True
        Me.ck最初.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck最初.Location = New System.Drawing.Point(6, 40)
        Me.ck最初.Name = "ck最初"
        Me.ck最初.Size = New System.Drawing.Size(48, 16)
        Me.ck最初.TabIndex = 2
        Me.ck最初.Text = "最初"
        Me.ck最初.UseVisualStyleBackColor = True
        '
        'rb成長性
        '
        Me.rb成長性.AutoSize = True
        Me.rb成長性.Location = New System.Drawing.Point(175, 18)
        Me.rb成長性.Name = "rb成長性"
        Me.rb成長性.Size = New System.Drawing.Size(59, 16)
        Me.rb成長性.TabIndex = 1
        Me.rb成長性.Text = "成長性"
        Me.rb成長性.UseVisualStyleBackColor = True
        '
        'rb能力値
        '
        Me.rb能力値.AutoSize = True
        Me.rb能力値.Checked = True
        Me.rb能力値.Location = New System.Drawing.Point(6, 18)
        Me.rb能力値.Name = "rb能力値"
        Me.rb能力値.Size = New System.Drawing.Size(59, 16)
        Me.rb能力値.TabIndex = 0
        Me.rb能力値.TabStop = True
        Me.rb能力値.Text = "能力値"
        Me.rb能力値.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.btnグラフツール)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(3, 528)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1078, 32)
        Me.Panel5.TabIndex = 2
        '
        'btnグラフツール
        '
        Me.btnグラフツール.Location = New System.Drawing.Point(5, 6)
        Me.btnグラフツール.Name = "btnグラフツール"
        Me.btnグラフツール.Size = New System.Drawing.Size(75, 23)
        Me.btnグラフツール.TabIndex = 2
        Me.btnグラフツール.Text = "ツール"
        Me.btnグラフツール.UseVisualStyleBackColor = True
        '
        'tpデータ
        '
        Me.tpデータ.Controls.Add(Me.lvデータ)
        Me.tpデータ.Controls.Add(Me.Panel6)
        Me.tpデータ.Controls.Add(Me.Panel4)
        Me.tpデータ.Location = New System.Drawing.Point(4, 22)
        Me.tpデータ.Name = "tpデータ"
        Me.tpデータ.Padding = New System.Windows.Forms.Padding(3)
        Me.tpデータ.Size = New System.Drawing.Size(1084, 545)
        Me.tpデータ.TabIndex = 1
        Me.tpデータ.Text = "データ"
        Me.tpデータ.UseVisualStyleBackColor = True
        '
        'lvデータ
        '
        Me.lvデータ.ContextMenuStrip = Me.contextデータツール
        Me.lvデータ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvデータ.FullRowSelect = True
        Me.lvデータ.GridLines = True
        Me.lvデータ.HideSelection = False
        Me.lvデータ.Location = New System.Drawing.Point(3, 55)
        Me.lvデータ.Name = "lvデータ"
        Me.lvデータ.Size = New System.Drawing.Size(1078, 455)
        Me.lvデータ.TabIndex = 3
        Me.lvデータ.UseCompatibleStateImageBehavior = False
        Me.lvデータ.View = System.Windows.Forms.View.Details
        '
        'contextデータツール
        '
        Me.contextデータツール.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.contextデータツール.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuデータ表示, Me.menuCSV出力, Me.ToolStripSeparator2, Me.menu開く, Me.menu名前を付けて保存, Me.menu上書き保存})
        Me.contextデータツール.Name = "contextCATログ"
        Me.contextデータツール.Size = New System.Drawing.Size(162, 120)
        '
        'menuデータ表示
        '
        Me.menuデータ表示.Name = "menuデータ表示"
        Me.menuデータ表示.Size = New System.Drawing.Size(161, 22)
        Me.menuデータ表示.Text = "データ表示"
        '
        'menuCSV出力
        '
        Me.menuCSV出力.Name = "menuCSV出力"
        Me.menuCSV出力.Size = New System.Drawing.Size(161, 22)
        Me.menuCSV出力.Text = "CSV出力"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(158, 6)
        '
        'menu開く
        '
        Me.menu開く.Name = "menu開く"
        Me.menu開く.Size = New System.Drawing.Size(161, 22)
        Me.menu開く.Text = "開く"
        '
        'menu名前を付けて保存
        '
        Me.menu名前を付けて保存.Name = "menu名前を付けて保存"
        Me.menu名前を付けて保存.Size = New System.Drawing.Size(161, 22)
        Me.menu名前を付けて保存.Text = "名前を付けて保存"
        '
        'menu上書き保存
        '
        Me.menu上書き保存.Name = "menu上書き保存"
        Me.menu上書き保存.Size = New System.Drawing.Size(161, 22)
        Me.menu上書き保存.Text = "上書き保存"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.btnデータツール)
        Me.Panel6.Controls.Add(Me.lbl件数)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(3, 510)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1078, 32)
        Me.Panel6.TabIndex = 2
        '
        'btnデータツール
        '
        Me.btnデータツール.Location = New System.Drawing.Point(5, 3)
        Me.btnデータツール.Name = "btnデータツール"
        Me.btnデータツール.Size = New System.Drawing.Size(70, 23)
        Me.btnデータツール.TabIndex = 7
        Me.btnデータツール.Text = "ツール"
        Me.btnデータツール.UseVisualStyleBackColor = True
        '
        'lbl件数
        '
        Me.lbl件数.AutoSize = True
        Me.lbl件数.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl件数.Location = New System.Drawing.Point(81, 8)
        Me.lbl件数.Name = "lbl件数"
        Me.lbl件数.Size = New System.Drawing.Size(29, 12)
        Me.lbl件数.TabIndex = 6
        Me.lbl件数.Text = "件数"
        Me.lbl件数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.gpデータ区分)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1078, 52)
        Me.Panel4.TabIndex = 1
        '
        'gpデータ区分
        '
        Me.gpデータ区分.Controls.Add(Me.rb学部データ)
        Me.gpデータ区分.Controls.Add(Me.rbすべてのデータ)
        Me.gpデータ区分.Controls.Add(Me.rb利用者データ)
        Me.gpデータ区分.Location = New System.Drawing.Point(5, 3)
        Me.gpデータ区分.Name = "gpデータ区分"
        Me.gpデータ区分.Size = New System.Drawing.Size(302, 42)
        Me.gpデータ区分.TabIndex = 3
        Me.gpデータ区分.TabStop = False
        '
        'rb学部データ
        '
        Me.rb学部データ.AutoSize = True
        Me.rb学部データ.Location = New System.Drawing.Point(99, 17)
        Me.rb学部データ.Name = "rb学部データ"
        Me.rb学部データ.Size = New System.Drawing.Size(75, 16)
        Me.rb学部データ.TabIndex = 2
        Me.rb学部データ.Text = "学部データ"
        Me.rb学部データ.UseVisualStyleBackColor = True
        '
        'rbすべてのデータ
        '
        Me.rbすべてのデータ.AutoSize = True
        Me.rbすべてのデータ.Location = New System.Drawing.Point(180, 17)
        Me.rbすべてのデータ.Name = "rbすべてのデータ"
        Me.rbすべてのデータ.Size = New System.Drawing.Size(90, 16)
        Me.rbすべてのデータ.TabIndex = 1
        Me.rbすべてのデータ.Text = "すべてのデータ"
        Me.rbすべてのデータ.UseVisualStyleBackColor = True
        '
        'rb利用者データ
        '
        Me.rb利用者データ.AutoSize = True
        Me.rb利用者データ.Checked = True
        Me.rb利用者データ.Location = New System.Drawing.Point(6, 18)
        Me.rb利用者データ.Name = "rb利用者データ"
        Me.rb利用者データ.Size = New System.Drawing.Size(87, 16)
        Me.rb利用者データ.TabIndex = 0
        Me.rb利用者データ.TabStop = True
        Me.rb利用者データ.Text = "利用者データ"
        Me.rb利用者データ.UseVisualStyleBackColor = True
        '
        'CAT可視化ツール
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1092, 707)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "CAT可視化ツール"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CAT可視化ツール"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.gpOffice区分.ResumeLayout(False)
        Me.gpOffice区分.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tpグラフ.ResumeLayout(False)
        CType(Me.ChartMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contextグラフツール.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.gpグラフ区分.ResumeLayout(False)
        Me.gpグラフ区分.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.tpデータ.ResumeLayout(False)
        Me.contextデータツール.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.gpデータ区分.ResumeLayout(False)
        Me.gpデータ区分.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
