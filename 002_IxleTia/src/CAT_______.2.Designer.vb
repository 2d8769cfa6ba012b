Partial Class CATログ分析ツール
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.gpOffice区分 = New System.Windows.Forms.GroupBox()
        Me.すべて = New System.Windows.Forms.RadioButton()
        Me.PowerPoint = New System.Windows.Forms.RadioButton()
        Me.Excel = New System.Windows.Forms.RadioButton()
        Me.Word = New System.Windows.Forms.RadioButton()
        Me.lblダウンロード時刻 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btn最新のCATログに更新 = New System.Windows.Forms.Button()
        Me.lvCATログ = New System.Windows.Forms.ListView()
        Me.contextツール = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu削除_完全_取消 = New System.Windows.Forms.ToolStripMenuItem()
        Me.separator削除 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu対象外 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu対象 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuCATログモデルを比較編集 = New System.Windows.Forms.ToolStripMenuItem()
        Me.separatorCATログモデル = New System.Windows.Forms.ToolStripSeparator()
        Me.menuデータ表示 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu統計量表示 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu統計量表示_能力値 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu統計量表示_情報量 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuアンケート表示 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuフィルタ条件をコピー = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCSV出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCSV出力_CATログ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCSV出力_学習記録 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCSV出力_CAT詳細ログ = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu開く = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu名前を付けて保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu上書き保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.separatorUnivcoop = New System.Windows.Forms.ToolStripSeparator()
        Me.menu大学生協スタッフ管理 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblリストメッセージ = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btn最新のランキング = New System.Windows.Forms.Button()
        Me.btn分析ツール = New System.Windows.Forms.Button()
        Me.lbl件数 = New System.Windows.Forms.Label()
        Me.btnツール = New System.Windows.Forms.Button()
        Me.gpフィルタ = New System.Windows.Forms.GroupBox()
        Me.rbフィルタ_無効 = New System.Windows.Forms.RadioButton()
        Me.rbフィルタ_有効 = New System.Windows.Forms.RadioButton()
        Me.btnフィルタ_適用 = New System.Windows.Forms.Button()
        Me.ckフィルタ条件_中断したログを含めない = New System.Windows.Forms.CheckBox()
        Me.ckフィルタ条件_対象外を含めない = New System.Windows.Forms.CheckBox()
        Me.gpフィルタ条件_利用者毎にログを抽出する = New System.Windows.Forms.GroupBox()
        Me.rbフィルタ条件_偏差値が最も高いログ = New System.Windows.Forms.RadioButton()
        Me.rbフィルタ条件_最後に実施した試験 = New System.Windows.Forms.RadioButton()
        Me.rbフィルタ条件_最初に実施した試験 = New System.Windows.Forms.RadioButton()
        Me.ckフィルタ条件_学年を指定する = New System.Windows.Forms.CheckBox()
        Me.ckListフィルタ条件_学年を指定する = New System.Windows.Forms.CheckedListBox()
        Me.SplitContainerMain = New System.Windows.Forms.SplitContainer()
        Me.lblダウンロード期間 = New System.Windows.Forms.Label()
        Me.gpフィルタ条件 = New System.Windows.Forms.GroupBox()
        Me.ckフィルタ条件_企業を対象外にする = New System.Windows.Forms.CheckBox()
        Me.lbl期間注記 = New System.Windows.Forms.Label()
        Me.btn既定値 = New System.Windows.Forms.Button()
        Me.btn期間_削除 = New System.Windows.Forms.Button()
        Me.btn期間_追加 = New System.Windows.Forms.Button()
        Me.ckフィルタ条件_期間を指定する = New System.Windows.Forms.CheckBox()
        Me.lblフィルタ条件_実施時間が短いログを含めない = New System.Windows.Forms.Label()
        Me.cmbフィルタ条件_実施時間が短いログを含めない = New System.Windows.Forms.ComboBox()
        Me.ckフィルタ条件_実施時間が短いログを含めない = New System.Windows.Forms.CheckBox()
        Me.ckフィルタ条件_利用者毎にログを抽出する = New System.Windows.Forms.CheckBox()
        Me.lblフィルタ条件_対象外のスクールを指定する = New System.Windows.Forms.Label()
        Me.txtフィルタ条件_対象外のスクールを指定する = New System.Windows.Forms.TextBox()
        Me.ckフィルタ条件_対象外のスクールを指定する = New System.Windows.Forms.CheckBox()
        Me.フィルタ条件_期間 = New System.Windows.Forms.ListBox()
        Me.SplitContainerSub1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainerSub2 = New System.Windows.Forms.SplitContainer()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tpCATLogDetail = New System.Windows.Forms.TabPage()
        Me.lvCAT詳細ログ = New System.Windows.Forms.ListView()
        Me.tpCATLogDetail_Graph = New System.Windows.Forms.TabPage()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ckグラフのスケールを揃える = New System.Windows.Forms.CheckBox()
        Me.lv学習記録 = New System.Windows.Forms.ListView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.llbl複数コース名 = New System.Windows.Forms.LinkLabel()
        Me.lblコース名 = New System.Windows.Forms.Label()
        Me.タイトル = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.gp表示方法 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt上位表示_割合 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt上位表示_人数 = New System.Windows.Forms.TextBox()
        Me.rb上位表示方法_割合 = New System.Windows.Forms.RadioButton()
        Me.rb上位表示方法_人数 = New System.Windows.Forms.RadioButton()
        Me.ck上位表示 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.context分析ツール = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuアンケート分析 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuグラフ分析 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuアイテム分析 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu情報量分析 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuOffice区分相関分析 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu終了条件分析 = New System.Windows.Forms.ToolStripMenuItem()
        Me.gpOffice区分.SuspendLayout()
        Me.contextツール.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.gpフィルタ.SuspendLayout()
        Me.gpフィルタ条件_利用者毎にログを抽出する.SuspendLayout()
        CType(Me.SplitContainerMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerMain.Panel1.SuspendLayout()
        Me.SplitContainerMain.Panel2.SuspendLayout()
        Me.SplitContainerMain.SuspendLayout()
        Me.gpフィルタ条件.SuspendLayout()
        CType(Me.SplitContainerSub1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerSub1.Panel1.SuspendLayout()
        Me.SplitContainerSub1.Panel2.SuspendLayout()
        Me.SplitContainerSub1.SuspendLayout()
        CType(Me.SplitContainerSub2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerSub2.Panel1.SuspendLayout()
        Me.SplitContainerSub2.Panel2.SuspendLayout()
        Me.SplitContainerSub2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tpCATLogDetail.SuspendLayout()
        Me.tpCATLogDetail_Graph.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.gp表示方法.SuspendLayout()
        Me.context分析ツール.SuspendLayout()
        Me.SuspendLayout()
        '
        'gpOffice区分
        '
        Me.gpOffice区分.Controls.Add(Me.すべて)
        Me.gpOffice区分.Controls.Add(Me.PowerPoint)
        Me.gpOffice区分.Controls.Add(Me.Excel)
        Me.gpOffice区分.Controls.Add(Me.Word)
        Me.gpOffice区分.Location = New System.Drawing.Point(12, 88)
        Me.gpOffice区分.Name = "gpOffice区分"
        Me.gpOffice区分.Size = New System.Drawing.Size(270, 42)
        Me.gpOffice区分.TabIndex = 1
        Me.gpOffice区分.TabStop = False
        Me.gpOffice区分.Text = "Office区分"
        '
        'すべて
        '
        Me.すべて.AutoSize = True
        Me.すべて.Location = New System.Drawing.Point(203, 18)
        Me.すべて.Name = "すべて"
        Me.すべて.Size = New System.Drawing.Size(52, 16)
        Me.すべて.TabIndex = 4
        Me.すべて.Text = "すべて"
        Me.すべて.UseVisualStyleBackColor = True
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
        'lblダウンロード時刻
        '
        Me.lblダウンロード時刻.AutoSize = True
        Me.lblダウンロード時刻.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblダウンロード時刻.Location = New System.Drawing.Point(10, 39)
        Me.lblダウンロード時刻.Name = "lblダウンロード時刻"
        Me.lblダウンロード時刻.Size = New System.Drawing.Size(84, 12)
        Me.lblダウンロード時刻.TabIndex = 0
        Me.lblダウンロード時刻.Text = "ダウンロード時刻"
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 798)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1218, 34)
        Me.Panel2.TabIndex = 1
        '
        'btn最新のCATログに更新
        '
        Me.btn最新のCATログに更新.Location = New System.Drawing.Point(12, 13)
        Me.btn最新のCATログに更新.Name = "btn最新のCATログに更新"
        Me.btn最新のCATログに更新.Size = New System.Drawing.Size(143, 23)
        Me.btn最新のCATログに更新.TabIndex = 1
        Me.btn最新のCATログに更新.Text = "最新のCATログに更新"
        Me.btn最新のCATログに更新.UseVisualStyleBackColor = True
        '
        'lvCATログ
        '
        Me.lvCATログ.ContextMenuStrip = Me.contextツール
        Me.lvCATログ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvCATログ.FullRowSelect = True
        Me.lvCATログ.GridLines = True
        Me.lvCATログ.HideSelection = False
        Me.lvCATログ.Location = New System.Drawing.Point(0, 0)
        Me.lvCATログ.Margin = New System.Windows.Forms.Padding(2)
        Me.lvCATログ.Name = "lvCATログ"
        Me.lvCATログ.Size = New System.Drawing.Size(922, 350)
        Me.lvCATログ.TabIndex = 2
        Me.lvCATログ.UseCompatibleStateImageBehavior = False
        Me.lvCATログ.View = System.Windows.Forms.View.Details
        '
        'contextツール
        '
        Me.contextツール.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.contextツール.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu削除, Me.menu削除_完全_取消, Me.separator削除, Me.menu対象外, Me.menu対象, Me.ToolStripSeparator1, Me.menuCATログモデルを比較編集, Me.separatorCATログモデル, Me.menuデータ表示, Me.menu統計量表示, Me.menuアンケート表示, Me.menuフィルタ条件をコピー, Me.menuCSV出力, Me.ToolStripSeparator2, Me.menu開く, Me.menu名前を付けて保存, Me.menu上書き保存, Me.separatorUnivcoop, Me.menu大学生協スタッフ管理})
        Me.contextツール.Name = "contextCATログ"
        Me.contextツール.Size = New System.Drawing.Size(229, 342)
        '
        'menu削除
        '
        Me.menu削除.Name = "menu削除"
        Me.menu削除.Size = New System.Drawing.Size(239, 22)
        Me.menu削除.Text = "削除"
        '
        'menu削除_完全_取消
        '
        Me.menu削除_完全_取消.Name = "menu削除_完全_取消"
        Me.menu削除_完全_取消.Size = New System.Drawing.Size(239, 22)
        Me.menu削除_完全_取消.Text = "削除（完全・取消）"
        Me.menu削除_完全_取消.Visible = False
        '
        'separator削除
        '
        Me.separator削除.Name = "separator削除"
        Me.separator削除.Size = New System.Drawing.Size(236, 6)
        '
        'menu対象外
        '
        Me.menu対象外.Name = "menu対象外"
        Me.menu対象外.Size = New System.Drawing.Size(239, 22)
        Me.menu対象外.Text = "対象外"
        '
        'menu対象
        '
        Me.menu対象.Name = "menu対象"
        Me.menu対象.Size = New System.Drawing.Size(239, 22)
        Me.menu対象.Text = "対象"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(236, 6)
        '
        'menuCATログモデルを比較編集
        '
        Me.menuCATログモデルを比較編集.Name = "menuCATログモデルを比較編集"
        Me.menuCATログモデルを比較編集.Size = New System.Drawing.Size(228, 22)
        Me.menuCATログモデルを比較編集.Text = "CATログ（モデル）を比較・編集"
        '
        'separatorCATログモデル
        '
        Me.separatorCATログモデル.Name = "separatorCATログモデル"
        Me.separatorCATログモデル.Size = New System.Drawing.Size(236, 6)
        '
        'menuデータ表示
        '
        Me.menuデータ表示.Name = "menuデータ表示"
        Me.menuデータ表示.Size = New System.Drawing.Size(239, 22)
        Me.menuデータ表示.Text = "データ表示"
        '
        'menu統計量表示
        '
        Me.menu統計量表示.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu統計量表示_能力値, Me.menu統計量表示_情報量})
        Me.menu統計量表示.Name = "menu統計量表示"
        Me.menu統計量表示.Size = New System.Drawing.Size(239, 22)
        Me.menu統計量表示.Text = "統計量表示"
        '
        'menu統計量表示_能力値
        '
        Me.menu統計量表示_能力値.Name = "menu統計量表示_能力値"
        Me.menu統計量表示_能力値.Size = New System.Drawing.Size(110, 22)
        Me.menu統計量表示_能力値.Text = "能力値"
        '
        'menu統計量表示_情報量
        '
        Me.menu統計量表示_情報量.Name = "menu統計量表示_情報量"
        Me.menu統計量表示_情報量.Size = New System.Drawing.Size(110, 22)
        Me.menu統計量表示_情報量.Text = "情報量"
        '
        'menuアンケート表示
        '
        Me.menuアンケート表示.Name = "menuアンケート表示"
        Me.menuアンケート表示.Size = New System.Drawing.Size(239, 22)
        Me.menuアンケート表示.Text = "アンケート表示"
        '
        'menuフィルタ条件をコピー
        '
        Me.menuフィルタ条件をコピー.Name = "menuフィルタ条件をコピー"
        Me.menuフィルタ条件をコピー.Size = New System.Drawing.Size(239, 22)
        Me.menuフィルタ条件をコピー.Text = "フィルタ条件をコピー"
        '
        'menuCSV出力
        '
        Me.menuCSV出力.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuCSV出力_CATログ, Me.menuCSV出力_学習記録, Me.menuCSV出力_CAT詳細ログ})
        Me.menuCSV出力.Name = "menuCSV出力"
        Me.menuCSV出力.Size = New System.Drawing.Size(239, 22)
        Me.menuCSV出力.Text = "CSV出力"
        '
        'menuCSV出力_CATログ
        '
        Me.menuCSV出力_CATログ.Name = "menuCSV出力_CATログ"
        Me.menuCSV出力_CATログ.Size = New System.Drawing.Size(137, 22)
        Me.menuCSV出力_CATログ.Text = "CATログ"
        '
        'menuCSV出力_学習記録
        '
        Me.menuCSV出力_学習記録.Name = "menuCSV出力_学習記録"
        Me.menuCSV出力_学習記録.Size = New System.Drawing.Size(137, 22)
        Me.menuCSV出力_学習記録.Text = "学習記録"
        '
        'menuCSV出力_CAT詳細ログ
        '
        Me.menuCSV出力_CAT詳細ログ.Name = "menuCSV出力_CAT詳細ログ"
        Me.menuCSV出力_CAT詳細ログ.Size = New System.Drawing.Size(137, 22)
        Me.menuCSV出力_CAT詳細ログ.Text = "CAT詳細ログ"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(236, 6)
        '
        'menu開く
        '
        Me.menu開く.Name = "menu開く"
        Me.menu開く.Size = New System.Drawing.Size(239, 22)
        Me.menu開く.Text = "開く"
        '
        'menu名前を付けて保存
        '
        Me.menu名前を付けて保存.Name = "menu名前を付けて保存"
        Me.menu名前を付けて保存.Size = New System.Drawing.Size(239, 22)
        Me.menu名前を付けて保存.Text = "名前を付けて保存"
        '
        'menu上書き保存
        '
        Me.menu上書き保存.Name = "menu上書き保存"
        Me.menu上書き保存.Size = New System.Drawing.Size(239, 22)
        Me.menu上書き保存.Text = "上書き保存"
        '
        'separatorUnivcoop
        '
        Me.separatorUnivcoop.Name = "separatorUnivcoop"
        Me.separatorUnivcoop.Size = New System.Drawing.Size(236, 6)
        Me.separatorUnivcoop.Visible = False
        '
        'menu大学生協スタッフ管理
        '
        Me.menu大学生協スタッフ管理.Name = "menu大学生協スタッフ管理"
        Me.menu大学生協スタッフ管理.Size = New System.Drawing.Size(239, 22)
        Me.menu大学生協スタッフ管理.Text = "大学生協スタッフ管理"
        Me.menu大学生協スタッフ管理.Visible = False
        '
        'lblリストメッセージ
        '
        Me.lblリストメッセージ.AutoSize = True
        Me.lblリストメッセージ.BackColor = System.Drawing.Color.White
        Me.lblリストメッセージ.Location = New System.Drawing.Point(327, 109)
        Me.lblリストメッセージ.Name = "lblリストメッセージ"
        Me.lblリストメッセージ.Size = New System.Drawing.Size(319, 12)
        Me.lblリストメッセージ.TabIndex = 3
        Me.lblリストメッセージ.Text = "CATログがありません。[最新のCATログに更新]を実行してください。"
        Me.lblリストメッセージ.Visible = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.btn最新のランキング)
        Me.Panel5.Controls.Add(Me.btn分析ツール)
        Me.Panel5.Controls.Add(Me.lbl件数)
        Me.Panel5.Controls.Add(Me.btnツール)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 350)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(922, 34)
        Me.Panel5.TabIndex = 4
        '
        'btn最新のランキング
        '
        Me.btn最新のランキング.Location = New System.Drawing.Point(6, 5)
        Me.btn最新のランキング.Name = "btn最新のランキング"
        Me.btn最新のランキング.Size = New System.Drawing.Size(100, 23)
        Me.btn最新のランキング.TabIndex = 7
        Me.btn最新のランキング.Text = "最新のランキング"
        Me.btn最新のランキング.UseVisualStyleBackColor = True
        '
        'btn分析ツール
        '
        Me.btn分析ツール.Location = New System.Drawing.Point(112, 5)
        Me.btn分析ツール.Name = "btn分析ツール"
        Me.btn分析ツール.Size = New System.Drawing.Size(75, 23)
        Me.btn分析ツール.TabIndex = 6
        Me.btn分析ツール.Text = "分析ツール"
        Me.btn分析ツール.UseVisualStyleBackColor = True
        '
        'lbl件数
        '
        Me.lbl件数.AutoSize = True
        Me.lbl件数.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl件数.Location = New System.Drawing.Point(269, 10)
        Me.lbl件数.Name = "lbl件数"
        Me.lbl件数.Size = New System.Drawing.Size(29, 12)
        Me.lbl件数.TabIndex = 5
        Me.lbl件数.Text = "件数"
        Me.lbl件数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnツール
        '
        Me.btnツール.Location = New System.Drawing.Point(193, 5)
        Me.btnツール.Name = "btnツール"
        Me.btnツール.Size = New System.Drawing.Size(70, 23)
        Me.btnツール.TabIndex = 1
        Me.btnツール.Text = "ツール"
        Me.btnツール.UseVisualStyleBackColor = True
        '
        'gpフィルタ
        '
        Me.gpフィルタ.Controls.Add(Me.rbフィルタ_無効)
        Me.gpフィルタ.Controls.Add(Me.rbフィルタ_有効)
        Me.gpフィルタ.Location = New System.Drawing.Point(12, 136)
        Me.gpフィルタ.Name = "gpフィルタ"
        Me.gpフィルタ.Size = New System.Drawing.Size(270, 45)
        Me.gpフィルタ.TabIndex = 3
        Me.gpフィルタ.TabStop = False
        Me.gpフィルタ.Text = "フィルタ"
        '
        'rbフィルタ_無効
        '
        Me.rbフィルタ_無効.AutoSize = True
        Me.rbフィルタ_無効.Checked = True
        Me.rbフィルタ_無効.Location = New System.Drawing.Point(6, 18)
        Me.rbフィルタ_無効.Name = "rbフィルタ_無効"
        Me.rbフィルタ_無効.Size = New System.Drawing.Size(47, 16)
        Me.rbフィルタ_無効.TabIndex = 2
        Me.rbフィルタ_無効.TabStop = True
        Me.rbフィルタ_無効.Text = "無効"
        Me.rbフィルタ_無効.UseVisualStyleBackColor = True
        '
        'rbフィルタ_有効
        '
        Me.rbフィルタ_有効.AutoSize = True
        Me.rbフィルタ_有効.Location = New System.Drawing.Point(59, 18)
        Me.rbフィルタ_有効.Name = "rbフィルタ_有効"
        Me.rbフィルタ_有効.Size = New System.Drawing.Size(47, 16)
        Me.rbフィルタ_有効.TabIndex = 1
        Me.rbフィルタ_有効.Text = "有効"
        Me.rbフィルタ_有効.UseVisualStyleBackColor = True
        '
        'btnフィルタ_適用
        '
        Me.btnフィルタ_適用.Enabled = False
        Me.btnフィルタ_適用.Location = New System.Drawing.Point(6, 600)
        Me.btnフィルタ_適用.Name = "btnフィルタ_適用"
        Me.btnフィルタ_適用.Size = New System.Drawing.Size(75, 23)
        Me.btnフィルタ_適用.TabIndex = 3
        Me.btnフィルタ_適用.Text = "適用"
        Me.btnフィルタ_適用.UseVisualStyleBackColor = True
        '
        'ckフィルタ条件_中断したログを含めない
        '
        Me.ckフィルタ条件_中断したログを含めない.AutoSize = True
        Me.ckフィルタ条件_中断したログを含めない.Location = New System.Drawing.Point(6, 18)
        Me.ckフィルタ条件_中断したログを含めない.Name = "ckフィルタ条件_中断したログを含めない"
        Me.ckフィルタ条件_中断したログを含めない.Size = New System.Drawing.Size(135, 16)
        Me.ckフィルタ条件_中断したログを含めない.TabIndex = 3
        Me.ckフィルタ条件_中断したログを含めない.Text = "中断したログを含めない"
        Me.ckフィルタ条件_中断したログを含めない.UseVisualStyleBackColor = True
        '
        'ckフィルタ条件_対象外を含めない
        '
        Me.ckフィルタ条件_対象外を含めない.AutoSize = True
        Me.ckフィルタ条件_対象外を含めない.Location = New System.Drawing.Point(6, 40)
        Me.ckフィルタ条件_対象外を含めない.Name = "ckフィルタ条件_対象外を含めない"
        Me.ckフィルタ条件_対象外を含めない.Size = New System.Drawing.Size(111, 16)
        Me.ckフィルタ条件_対象外を含めない.TabIndex = 4
        Me.ckフィルタ条件_対象外を含めない.Text = "対象外を含めない"
        Me.ckフィルタ条件_対象外を含めない.UseVisualStyleBackColor = True
        '
        'gpフィルタ条件_利用者毎にログを抽出する
        '
        Me.gpフィルタ条件_利用者毎にログを抽出する.Controls.Add(Me.rbフィルタ条件_偏差値が最も高いログ)
        Me.gpフィルタ条件_利用者毎にログを抽出する.Controls.Add(Me.rbフィルタ条件_最後に実施した試験)
        Me.gpフィルタ条件_利用者毎にログを抽出する.Controls.Add(Me.rbフィルタ条件_最初に実施した試験)
        Me.gpフィルタ条件_利用者毎にログを抽出する.Enabled = False
        Me.gpフィルタ条件_利用者毎にログを抽出する.Location = New System.Drawing.Point(22, 124)
        Me.gpフィルタ条件_利用者毎にログを抽出する.Name = "gpフィルタ条件_利用者毎にログを抽出する"
        Me.gpフィルタ条件_利用者毎にログを抽出する.Size = New System.Drawing.Size(233, 89)
        Me.gpフィルタ条件_利用者毎にログを抽出する.TabIndex = 5
        Me.gpフィルタ条件_利用者毎にログを抽出する.TabStop = False
        '
        'rbフィルタ条件_偏差値が最も高いログ
        '
        Me.rbフィルタ条件_偏差値が最も高いログ.AutoSize = True
        Me.rbフィルタ条件_偏差値が最も高いログ.Location = New System.Drawing.Point(6, 62)
        Me.rbフィルタ条件_偏差値が最も高いログ.Name = "rbフィルタ条件_偏差値が最も高いログ"
        Me.rbフィルタ条件_偏差値が最も高いログ.Size = New System.Drawing.Size(130, 16)
        Me.rbフィルタ条件_偏差値が最も高いログ.TabIndex = 3
        Me.rbフィルタ条件_偏差値が最も高いログ.Text = "偏差値が最も高いログ"
        Me.rbフィルタ条件_偏差値が最も高いログ.UseVisualStyleBackColor = True
        '
        'rbフィルタ条件_最後に実施した試験
        '
        Me.rbフィルタ条件_最後に実施した試験.AutoSize = True
        Me.rbフィルタ条件_最後に実施した試験.Location = New System.Drawing.Point(6, 40)
        Me.rbフィルタ条件_最後に実施した試験.Name = "rbフィルタ条件_最後に実施した試験"
        Me.rbフィルタ条件_最後に実施した試験.Size = New System.Drawing.Size(116, 16)
        Me.rbフィルタ条件_最後に実施した試験.TabIndex = 1
        Me.rbフィルタ条件_最後に実施した試験.Text = "最後に実施したログ"
        Me.rbフィルタ条件_最後に実施した試験.UseVisualStyleBackColor = True
        '
        'rbフィルタ条件_最初に実施した試験
        '
        Me.rbフィルタ条件_最初に実施した試験.AutoSize = True
        Me.rbフィルタ条件_最初に実施した試験.Checked = True
        Me.rbフィルタ条件_最初に実施した試験.Location = New System.Drawing.Point(6, 18)
        Me.rbフィルタ条件_最初に実施した試験.Name = "rbフィルタ条件_最初に実施した試験"
        Me.rbフィルタ条件_最初に実施した試験.Size = New System.Drawing.Size(116, 16)
        Me.rbフィルタ条件_最初に実施した試験.TabIndex = 0
        Me.rbフィルタ条件_最初に実施した試験.TabStop = True
        Me.rbフィルタ条件_最初に実施した試験.Text = "最初に実施したログ"
        Me.rbフィルタ条件_最初に実施した試験.UseVisualStyleBackColor = True
        '
        'ckフィルタ条件_学年を指定する
        '
        Me.ckフィルタ条件_学年を指定する.AutoSize = True
        Me.ckフィルタ条件_学年を指定する.Location = New System.Drawing.Point(6, 219)
        Me.ckフィルタ条件_学年を指定する.Name = "ckフィルタ条件_学年を指定する"
        Me.ckフィルタ条件_学年を指定する.Size = New System.Drawing.Size(100, 16)
        Me.ckフィルタ条件_学年を指定する.TabIndex = 6
        Me.ckフィルタ条件_学年を指定する.Text = "学年を指定する"
        Me.ckフィルタ条件_学年を指定する.UseVisualStyleBackColor = True
        '
        'ckListフィルタ条件_学年を指定する
        '
        Me.ckListフィルタ条件_学年を指定する.CheckOnClick = True
        Me.ckListフィルタ条件_学年を指定する.Enabled = False
        Me.ckListフィルタ条件_学年を指定する.FormattingEnabled = True
        Me.ckListフィルタ条件_学年を指定する.Items.AddRange(New Object() {"1年（入学前）", "1年（入学後）", "2年", "3年", "4年", "その他", "わからない", "答えたくない"})
        Me.ckListフィルタ条件_学年を指定する.Location = New System.Drawing.Point(22, 241)
        Me.ckListフィルタ条件_学年を指定する.Name = "ckListフィルタ条件_学年を指定する"
        Me.ckListフィルタ条件_学年を指定する.Size = New System.Drawing.Size(233, 116)
        Me.ckListフィルタ条件_学年を指定する.TabIndex = 7
        '
        'SplitContainerMain
        '
        Me.SplitContainerMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerMain.Name = "SplitContainerMain"
        '
        'SplitContainerMain.Panel1
        '
        Me.SplitContainerMain.Panel1.AutoScroll = True
        Me.SplitContainerMain.Panel1.Controls.Add(Me.lblダウンロード期間)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.gpフィルタ条件)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.gpフィルタ)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.btn最新のCATログに更新)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.lblダウンロード時刻)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.gpOffice区分)
        '
        'SplitContainerMain.Panel2
        '
        Me.SplitContainerMain.Panel2.Controls.Add(Me.SplitContainerSub1)
        Me.SplitContainerMain.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainerMain.Size = New System.Drawing.Size(1218, 798)
        Me.SplitContainerMain.SplitterDistance = 292
        Me.SplitContainerMain.TabIndex = 5
        '
        'lblダウンロード期間
        '
        Me.lblダウンロード期間.AutoSize = True
        Me.lblダウンロード期間.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblダウンロード期間.Location = New System.Drawing.Point(10, 56)
        Me.lblダウンロード期間.Name = "lblダウンロード期間"
        Me.lblダウンロード期間.Size = New System.Drawing.Size(84, 12)
        Me.lblダウンロード期間.TabIndex = 11
        Me.lblダウンロード期間.Text = "ダウンロード期間"
        '
        'gpフィルタ条件
        '
        Me.gpフィルタ条件.Controls.Add(Me.ckフィルタ条件_企業を対象外にする)
        Me.gpフィルタ条件.Controls.Add(Me.lbl期間注記)
        Me.gpフィルタ条件.Controls.Add(Me.btn既定値)
        Me.gpフィルタ条件.Controls.Add(Me.btn期間_削除)
        Me.gpフィルタ条件.Controls.Add(Me.btn期間_追加)
        Me.gpフィルタ条件.Controls.Add(Me.ckフィルタ条件_期間を指定する)
        Me.gpフィルタ条件.Controls.Add(Me.lblフィルタ条件_実施時間が短いログを含めない)
        Me.gpフィルタ条件.Controls.Add(Me.cmbフィルタ条件_実施時間が短いログを含めない)
        Me.gpフィルタ条件.Controls.Add(Me.ckフィルタ条件_実施時間が短いログを含めない)
        Me.gpフィルタ条件.Controls.Add(Me.btnフィルタ_適用)
        Me.gpフィルタ条件.Controls.Add(Me.ckフィルタ条件_利用者毎にログを抽出する)
        Me.gpフィルタ条件.Controls.Add(Me.lblフィルタ条件_対象外のスクールを指定する)
        Me.gpフィルタ条件.Controls.Add(Me.ckListフィルタ条件_学年を指定する)
        Me.gpフィルタ条件.Controls.Add(Me.txtフィルタ条件_対象外のスクールを指定する)
        Me.gpフィルタ条件.Controls.Add(Me.ckフィルタ条件_対象外を含めない)
        Me.gpフィルタ条件.Controls.Add(Me.ckフィルタ条件_対象外のスクールを指定する)
        Me.gpフィルタ条件.Controls.Add(Me.ckフィルタ条件_学年を指定する)
        Me.gpフィルタ条件.Controls.Add(Me.gpフィルタ条件_利用者毎にログを抽出する)
        Me.gpフィルタ条件.Controls.Add(Me.ckフィルタ条件_中断したログを含めない)
        Me.gpフィルタ条件.Controls.Add(Me.フィルタ条件_期間)
        Me.gpフィルタ条件.Enabled = False
        Me.gpフィルタ条件.Location = New System.Drawing.Point(12, 187)
        Me.gpフィルタ条件.Name = "gpフィルタ条件"
        Me.gpフィルタ条件.Size = New System.Drawing.Size(270, 633)
        Me.gpフィルタ条件.TabIndex = 10
        Me.gpフィルタ条件.TabStop = False
        Me.gpフィルタ条件.Text = "フィルタ条件"
        '
        'ckフィルタ条件_企業を対象外にする
        '
        Me.ckフィルタ条件_企業を対象外にする.AutoSize = True
        Me.ckフィルタ条件_企業を対象外にする.Location = New System.Drawing.Point(6, 578)
        Me.ckフィルタ条件_企業を対象外にする.Name = "ckフィルタ条件_企業を対象外にする"
        Me.ckフィルタ条件_企業を対象外にする.Size = New System.Drawing.Size(121, 16)
        Me.ckフィルタ条件_企業を対象外にする.TabIndex = 30
        Me.ckフィルタ条件_企業を対象外にする.Text = "企業を対象外にする"
        Me.ckフィルタ条件_企業を対象外にする.UseVisualStyleBackColor = True
        '
        'lbl期間注記
        '
        Me.lbl期間注記.AutoSize = True
        Me.lbl期間注記.Location = New System.Drawing.Point(192, 364)
        Me.lbl期間注記.Name = "lbl期間注記"
        Me.lbl期間注記.Size = New System.Drawing.Size(63, 12)
        Me.lbl期間注記.TabIndex = 29
        Me.lbl期間注記.Text = "2019.4.16～"
        Me.lbl期間注記.Visible = False
        '
        'btn既定値
        '
        Me.btn既定値.Enabled = False
        Me.btn既定値.Location = New System.Drawing.Point(87, 600)
        Me.btn既定値.Name = "btn既定値"
        Me.btn既定値.Size = New System.Drawing.Size(75, 23)
        Me.btn既定値.TabIndex = 28
        Me.btn既定値.Text = "既定値"
        Me.btn既定値.UseVisualStyleBackColor = True
        '
        'btn期間_削除
        '
        Me.btn期間_削除.Enabled = False
        Me.btn期間_削除.Location = New System.Drawing.Point(88, 487)
        Me.btn期間_削除.Name = "btn期間_削除"
        Me.btn期間_削除.Size = New System.Drawing.Size(60, 23)
        Me.btn期間_削除.TabIndex = 25
        Me.btn期間_削除.Text = "削除"
        Me.btn期間_削除.UseVisualStyleBackColor = True
        '
        'btn期間_追加
        '
        Me.btn期間_追加.Enabled = False
        Me.btn期間_追加.Location = New System.Drawing.Point(22, 487)
        Me.btn期間_追加.Name = "btn期間_追加"
        Me.btn期間_追加.Size = New System.Drawing.Size(60, 23)
        Me.btn期間_追加.TabIndex = 24
        Me.btn期間_追加.Text = "追加"
        Me.btn期間_追加.UseVisualStyleBackColor = True
        '
        'ckフィルタ条件_期間を指定する
        '
        Me.ckフィルタ条件_期間を指定する.AutoSize = True
        Me.ckフィルタ条件_期間を指定する.Location = New System.Drawing.Point(6, 363)
        Me.ckフィルタ条件_期間を指定する.Name = "ckフィルタ条件_期間を指定する"
        Me.ckフィルタ条件_期間を指定する.Size = New System.Drawing.Size(100, 16)
        Me.ckフィルタ条件_期間を指定する.TabIndex = 19
        Me.ckフィルタ条件_期間を指定する.Text = "期間を指定する"
        Me.ckフィルタ条件_期間を指定する.UseVisualStyleBackColor = True
        '
        'lblフィルタ条件_実施時間が短いログを含めない
        '
        Me.lblフィルタ条件_実施時間が短いログを含めない.AutoSize = True
        Me.lblフィルタ条件_実施時間が短いログを含めない.Enabled = False
        Me.lblフィルタ条件_実施時間が短いログを含めない.Location = New System.Drawing.Point(88, 88)
        Me.lblフィルタ条件_実施時間が短いログを含めない.Name = "lblフィルタ条件_実施時間が短いログを含めない"
        Me.lblフィルタ条件_実施時間が短いログを含めない.Size = New System.Drawing.Size(41, 12)
        Me.lblフィルタ条件_実施時間が短いログを含めない.TabIndex = 17
        Me.lblフィルタ条件_実施時間が短いログを含めない.Text = "分未満"
        '
        'cmbフィルタ条件_実施時間が短いログを含めない
        '
        Me.cmbフィルタ条件_実施時間が短いログを含めない.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbフィルタ条件_実施時間が短いログを含めない.Enabled = False
        Me.cmbフィルタ条件_実施時間が短いログを含めない.FormattingEnabled = True
        Me.cmbフィルタ条件_実施時間が短いログを含めない.Location = New System.Drawing.Point(22, 85)
        Me.cmbフィルタ条件_実施時間が短いログを含めない.Name = "cmbフィルタ条件_実施時間が短いログを含めない"
        Me.cmbフィルタ条件_実施時間が短いログを含めない.Size = New System.Drawing.Size(60, 20)
        Me.cmbフィルタ条件_実施時間が短いログを含めない.TabIndex = 16
        '
        'ckフィルタ条件_実施時間が短いログを含めない
        '
        Me.ckフィルタ条件_実施時間が短いログを含めない.AutoSize = True
        Me.ckフィルタ条件_実施時間が短いログを含めない.Location = New System.Drawing.Point(6, 62)
        Me.ckフィルタ条件_実施時間が短いログを含めない.Name = "ckフィルタ条件_実施時間が短いログを含めない"
        Me.ckフィルタ条件_実施時間が短いログを含めない.Size = New System.Drawing.Size(173, 16)
        Me.ckフィルタ条件_実施時間が短いログを含めない.TabIndex = 15
        Me.ckフィルタ条件_実施時間が短いログを含めない.Text = "実施時間が短いログを含めない"
        Me.ckフィルタ条件_実施時間が短いログを含めない.UseVisualStyleBackColor = True
        '
        'ckフィルタ条件_利用者毎にログを抽出する
        '
        Me.ckフィルタ条件_利用者毎にログを抽出する.AutoSize = True
        Me.ckフィルタ条件_利用者毎にログを抽出する.Location = New System.Drawing.Point(6, 112)
        Me.ckフィルタ条件_利用者毎にログを抽出する.Name = "ckフィルタ条件_利用者毎にログを抽出する"
        Me.ckフィルタ条件_利用者毎にログを抽出する.Size = New System.Drawing.Size(151, 16)
        Me.ckフィルタ条件_利用者毎にログを抽出する.TabIndex = 14
        Me.ckフィルタ条件_利用者毎にログを抽出する.Text = "利用者毎にログを抽出する"
        Me.ckフィルタ条件_利用者毎にログを抽出する.UseVisualStyleBackColor = True
        '
        'lblフィルタ条件_対象外のスクールを指定する
        '
        Me.lblフィルタ条件_対象外のスクールを指定する.AutoSize = True
        Me.lblフィルタ条件_対象外のスクールを指定する.Enabled = False
        Me.lblフィルタ条件_対象外のスクールを指定する.Location = New System.Drawing.Point(21, 560)
        Me.lblフィルタ条件_対象外のスクールを指定する.Name = "lblフィルタ条件_対象外のスクールを指定する"
        Me.lblフィルタ条件_対象外のスクールを指定する.Size = New System.Drawing.Size(123, 12)
        Me.lblフィルタ条件_対象外のスクールを指定する.TabIndex = 13
        Me.lblフィルタ条件_対象外のスクールを指定する.Text = "スクールID,スクールID,・・・"
        '
        'txtフィルタ条件_対象外のスクールを指定する
        '
        Me.txtフィルタ条件_対象外のスクールを指定する.Enabled = False
        Me.txtフィルタ条件_対象外のスクールを指定する.Location = New System.Drawing.Point(22, 538)
        Me.txtフィルタ条件_対象外のスクールを指定する.Name = "txtフィルタ条件_対象外のスクールを指定する"
        Me.txtフィルタ条件_対象外のスクールを指定する.Size = New System.Drawing.Size(233, 19)
        Me.txtフィルタ条件_対象外のスクールを指定する.TabIndex = 12
        '
        'ckフィルタ条件_対象外のスクールを指定する
        '
        Me.ckフィルタ条件_対象外のスクールを指定する.AutoSize = True
        Me.ckフィルタ条件_対象外のスクールを指定する.Enabled = False
        Me.ckフィルタ条件_対象外のスクールを指定する.Location = New System.Drawing.Point(6, 516)
        Me.ckフィルタ条件_対象外のスクールを指定する.Name = "ckフィルタ条件_対象外のスクールを指定する"
        Me.ckフィルタ条件_対象外のスクールを指定する.Size = New System.Drawing.Size(156, 16)
        Me.ckフィルタ条件_対象外のスクールを指定する.TabIndex = 11
        Me.ckフィルタ条件_対象外のスクールを指定する.Text = "次のスクールを対象外にする"
        Me.ckフィルタ条件_対象外のスクールを指定する.UseVisualStyleBackColor = True
        '
        'フィルタ条件_期間
        '
        Me.フィルタ条件_期間.FormattingEnabled = True
        Me.フィルタ条件_期間.ItemHeight = 12
        Me.フィルタ条件_期間.Location = New System.Drawing.Point(22, 383)
        Me.フィルタ条件_期間.Name = "フィルタ条件_期間"
        Me.フィルタ条件_期間.Size = New System.Drawing.Size(233, 100)
        Me.フィルタ条件_期間.TabIndex = 27
        '
        'SplitContainerSub1
        '
        Me.SplitContainerSub1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerSub1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainerSub1.Location = New System.Drawing.Point(0, 105)
        Me.SplitContainerSub1.Name = "SplitContainerSub1"
        Me.SplitContainerSub1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerSub1.Panel1
        '
        Me.SplitContainerSub1.Panel1.Controls.Add(Me.lblリストメッセージ)
        Me.SplitContainerSub1.Panel1.Controls.Add(Me.lvCATログ)
        Me.SplitContainerSub1.Panel1.Controls.Add(Me.Panel5)
        '
        'SplitContainerSub1.Panel2
        '
        Me.SplitContainerSub1.Panel2.Controls.Add(Me.SplitContainerSub2)
        Me.SplitContainerSub1.Size = New System.Drawing.Size(922, 693)
        Me.SplitContainerSub1.SplitterDistance = 384
        Me.SplitContainerSub1.TabIndex = 0
        '
        'SplitContainerSub2
        '
        Me.SplitContainerSub2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerSub2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerSub2.Name = "SplitContainerSub2"
        '
        'SplitContainerSub2.Panel1
        '
        Me.SplitContainerSub2.Panel1.Controls.Add(Me.TabControl1)
        Me.SplitContainerSub2.Panel1.Controls.Add(Me.Panel3)
        '
        'SplitContainerSub2.Panel2
        '
        Me.SplitContainerSub2.Panel2.Controls.Add(Me.lv学習記録)
        Me.SplitContainerSub2.Panel2.Controls.Add(Me.Panel4)
        Me.SplitContainerSub2.Size = New System.Drawing.Size(922, 305)
        Me.SplitContainerSub2.SplitterDistance = 506
        Me.SplitContainerSub2.TabIndex = 5
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpCATLogDetail)
        Me.TabControl1.Controls.Add(Me.tpCATLogDetail_Graph)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ItemSize = New System.Drawing.Size(77, 18)
        Me.TabControl1.Location = New System.Drawing.Point(0, 22)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(506, 283)
        Me.TabControl1.TabIndex = 4
        '
        'tpCATLogDetail
        '
        Me.tpCATLogDetail.Controls.Add(Me.lvCAT詳細ログ)
        Me.tpCATLogDetail.Location = New System.Drawing.Point(4, 22)
        Me.tpCATLogDetail.Name = "tpCATLogDetail"
        Me.tpCATLogDetail.Padding = New System.Windows.Forms.Padding(3)
        Me.tpCATLogDetail.Size = New System.Drawing.Size(498, 257)
        Me.tpCATLogDetail.TabIndex = 0
        Me.tpCATLogDetail.Text = "CAT詳細ログ"
        Me.tpCATLogDetail.UseVisualStyleBackColor = True
        '
        'lvCAT詳細ログ
        '
        Me.lvCAT詳細ログ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvCAT詳細ログ.FullRowSelect = True
        Me.lvCAT詳細ログ.GridLines = True
        Me.lvCAT詳細ログ.HideSelection = False
        Me.lvCAT詳細ログ.Location = New System.Drawing.Point(3, 3)
        Me.lvCAT詳細ログ.Margin = New System.Windows.Forms.Padding(2)
        Me.lvCAT詳細ログ.MultiSelect = False
        Me.lvCAT詳細ログ.Name = "lvCAT詳細ログ"
        Me.lvCAT詳細ログ.Size = New System.Drawing.Size(492, 251)
        Me.lvCAT詳細ログ.TabIndex = 3
        Me.lvCAT詳細ログ.UseCompatibleStateImageBehavior = False
        Me.lvCAT詳細ログ.View = System.Windows.Forms.View.Details
        '
        'tpCATLogDetail_Graph
        '
        Me.tpCATLogDetail_Graph.Controls.Add(Me.Chart1)
        Me.tpCATLogDetail_Graph.Location = New System.Drawing.Point(4, 22)
        Me.tpCATLogDetail_Graph.Name = "tpCATLogDetail_Graph"
        Me.tpCATLogDetail_Graph.Padding = New System.Windows.Forms.Padding(3)
        Me.tpCATLogDetail_Graph.Size = New System.Drawing.Size(498, 257)
        Me.tpCATLogDetail_Graph.TabIndex = 1
        Me.tpCATLogDetail_Graph.Text = "能力（Theta）推移グラフ"
        Me.tpCATLogDetail_Graph.UseVisualStyleBackColor = True
        '
        'Chart1
        '
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart1.Location = New System.Drawing.Point(3, 3)
        Me.Chart1.Name = "Chart1"
        Series1.ChartArea = "ChartArea1"
        Series1.Name = "Series1"
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(492, 251)
        Me.Chart1.TabIndex = 0
        Me.Chart1.Text = "Chart1"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.ckグラフのスケールを揃える)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(506, 22)
        Me.Panel3.TabIndex = 5
        '
        'ckグラフのスケールを揃える
        '
        Me.ckグラフのスケールを揃える.AutoSize = True
        Me.ckグラフのスケールを揃える.Location = New System.Drawing.Point(3, 3)
        Me.ckグラフのスケールを揃える.Name = "ckグラフのスケールを揃える"
        Me.ckグラフのスケールを揃える.Size = New System.Drawing.Size(136, 16)
        Me.ckグラフのスケールを揃える.TabIndex = 0
        Me.ckグラフのスケールを揃える.Text = "グラフのスケールを揃える"
        Me.ckグラフのスケールを揃える.UseVisualStyleBackColor = True
        '
        'lv学習記録
        '
        Me.lv学習記録.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lv学習記録.FullRowSelect = True
        Me.lv学習記録.GridLines = True
        Me.lv学習記録.HideSelection = False
        Me.lv学習記録.Location = New System.Drawing.Point(0, 32)
        Me.lv学習記録.Margin = New System.Windows.Forms.Padding(2)
        Me.lv学習記録.MultiSelect = False
        Me.lv学習記録.Name = "lv学習記録"
        Me.lv学習記録.Size = New System.Drawing.Size(412, 273)
        Me.lv学習記録.TabIndex = 4
        Me.lv学習記録.UseCompatibleStateImageBehavior = False
        Me.lv学習記録.View = System.Windows.Forms.View.Details
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(412, 32)
        Me.Panel4.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "学習記録"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.llbl複数コース名)
        Me.Panel1.Controls.Add(Me.lblコース名)
        Me.Panel1.Controls.Add(Me.タイトル)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(922, 105)
        Me.Panel1.TabIndex = 6
        '
        'llbl複数コース名
        '
        Me.llbl複数コース名.AutoSize = True
        Me.llbl複数コース名.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.llbl複数コース名.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.llbl複数コース名.Location = New System.Drawing.Point(297, 18)
        Me.llbl複数コース名.Name = "llbl複数コース名"
        Me.llbl複数コース名.Size = New System.Drawing.Size(92, 16)
        Me.llbl複数コース名.TabIndex = 89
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
        Me.lblコース名.TabIndex = 88
        Me.lblコース名.Text = "コース名"
        Me.lblコース名.Visible = False
        '
        'タイトル
        '
        Me.タイトル.AutoSize = True
        Me.タイトル.Font = New System.Drawing.Font("MS UI Gothic", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.タイトル.Location = New System.Drawing.Point(3, 9)
        Me.タイトル.Name = "タイトル"
        Me.タイトル.Size = New System.Drawing.Size(222, 27)
        Me.タイトル.TabIndex = 87
        Me.タイトル.Text = "CATログ分析ツール"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.gp表示方法)
        Me.Panel7.Controls.Add(Me.ck上位表示)
        Me.Panel7.Controls.Add(Me.Label4)
        Me.Panel7.Location = New System.Drawing.Point(8, 39)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(729, 56)
        Me.Panel7.TabIndex = 9
        '
        'gp表示方法
        '
        Me.gp表示方法.Controls.Add(Me.Label1)
        Me.gp表示方法.Controls.Add(Me.txt上位表示_割合)
        Me.gp表示方法.Controls.Add(Me.Label3)
        Me.gp表示方法.Controls.Add(Me.txt上位表示_人数)
        Me.gp表示方法.Controls.Add(Me.rb上位表示方法_割合)
        Me.gp表示方法.Controls.Add(Me.rb上位表示方法_人数)
        Me.gp表示方法.Enabled = False
        Me.gp表示方法.Location = New System.Drawing.Point(126, 3)
        Me.gp表示方法.Name = "gp表示方法"
        Me.gp表示方法.Size = New System.Drawing.Size(255, 49)
        Me.gp表示方法.TabIndex = 9
        Me.gp表示方法.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(227, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "%"
        '
        'txt上位表示_割合
        '
        Me.txt上位表示_割合.Location = New System.Drawing.Point(181, 17)
        Me.txt上位表示_割合.Name = "txt上位表示_割合"
        Me.txt上位表示_割合.Size = New System.Drawing.Size(40, 19)
        Me.txt上位表示_割合.TabIndex = 4
        Me.txt上位表示_割合.Text = "20"
        Me.txt上位表示_割合.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(105, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "人"
        '
        'txt上位表示_人数
        '
        Me.txt上位表示_人数.Location = New System.Drawing.Point(59, 17)
        Me.txt上位表示_人数.Name = "txt上位表示_人数"
        Me.txt上位表示_人数.Size = New System.Drawing.Size(40, 19)
        Me.txt上位表示_人数.TabIndex = 2
        Me.txt上位表示_人数.Text = "10"
        Me.txt上位表示_人数.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rb上位表示方法_割合
        '
        Me.rb上位表示方法_割合.AutoSize = True
        Me.rb上位表示方法_割合.Location = New System.Drawing.Point(128, 18)
        Me.rb上位表示方法_割合.Name = "rb上位表示方法_割合"
        Me.rb上位表示方法_割合.Size = New System.Drawing.Size(47, 16)
        Me.rb上位表示方法_割合.TabIndex = 1
        Me.rb上位表示方法_割合.Text = "割合"
        Me.rb上位表示方法_割合.UseVisualStyleBackColor = True
        '
        'rb上位表示方法_人数
        '
        Me.rb上位表示方法_人数.AutoSize = True
        Me.rb上位表示方法_人数.Checked = True
        Me.rb上位表示方法_人数.Location = New System.Drawing.Point(6, 18)
        Me.rb上位表示方法_人数.Name = "rb上位表示方法_人数"
        Me.rb上位表示方法_人数.Size = New System.Drawing.Size(47, 16)
        Me.rb上位表示方法_人数.TabIndex = 0
        Me.rb上位表示方法_人数.TabStop = True
        Me.rb上位表示方法_人数.Text = "人数"
        Me.rb上位表示方法_人数.UseVisualStyleBackColor = True
        '
        'ck上位表示
        '
        Me.ck上位表示.AutoSize = True
        Me.ck上位表示.Location = New System.Drawing.Point(3, 22)
        Me.ck上位表示.Name = "ck上位表示"
        Me.ck上位表示.Size = New System.Drawing.Size(117, 16)
        Me.ck上位表示.TabIndex = 8
        Me.ck上位表示.Text = "得点上位のみ表示"
        Me.ck上位表示.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(387, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(331, 24)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "※見出しをクリックすると並べ替えを行えます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "※複数選択することができます。(Ctrlで複数選択、Sh" &
    "iftで範囲選択)"
        '
        'context分析ツール
        '
        Me.context分析ツール.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuアンケート分析, Me.menuグラフ分析, Me.menuアイテム分析, Me.menu情報量分析, Me.menuOffice区分相関分析, Me.menu終了条件分析})
        Me.context分析ツール.Name = "context分析ツール"
        Me.context分析ツール.Size = New System.Drawing.Size(178, 136)
        '
        'menuアンケート分析
        '
        Me.menuアンケート分析.Name = "menuアンケート分析"
        Me.menuアンケート分析.Size = New System.Drawing.Size(177, 22)
        Me.menuアンケート分析.Text = "アンケート分析"
        '
        'menuグラフ分析
        '
        Me.menuグラフ分析.Name = "menuグラフ分析"
        Me.menuグラフ分析.Size = New System.Drawing.Size(177, 22)
        Me.menuグラフ分析.Text = "グラフ分析"
        '
        'menuアイテム分析
        '
        Me.menuアイテム分析.Name = "menuアイテム分析"
        Me.menuアイテム分析.Size = New System.Drawing.Size(177, 22)
        Me.menuアイテム分析.Text = "アイテム分析"
        '
        'menu情報量分析
        '
        Me.menu情報量分析.Name = "menu情報量分析"
        Me.menu情報量分析.Size = New System.Drawing.Size(177, 22)
        Me.menu情報量分析.Text = "情報量分析"
        '
        'menuOffice区分相関分析
        '
        Me.menuOffice区分相関分析.Name = "menuOffice区分相関分析"
        Me.menuOffice区分相関分析.Size = New System.Drawing.Size(177, 22)
        Me.menuOffice区分相関分析.Text = "Office区分相関分析"
        '
        'menu終了条件分析
        '
        Me.menu終了条件分析.Name = "menu終了条件分析"
        Me.menu終了条件分析.Size = New System.Drawing.Size(177, 22)
        Me.menu終了条件分析.Text = "終了条件分析"
        '
        'CATログ分析ツール
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1218, 832)
        Me.Controls.Add(Me.SplitContainerMain)
        Me.Controls.Add(Me.Panel2)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "CATログ分析ツール"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CATログ分析ツール"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.gpOffice区分.ResumeLayout(False)
        Me.gpOffice区分.PerformLayout()
        Me.contextツール.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.gpフィルタ.ResumeLayout(False)
        Me.gpフィルタ.PerformLayout()
        Me.gpフィルタ条件_利用者毎にログを抽出する.ResumeLayout(False)
        Me.gpフィルタ条件_利用者毎にログを抽出する.PerformLayout()
        Me.SplitContainerMain.Panel1.ResumeLayout(False)
        Me.SplitContainerMain.Panel1.PerformLayout()
        Me.SplitContainerMain.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerMain.ResumeLayout(False)
        Me.gpフィルタ条件.ResumeLayout(False)
        Me.gpフィルタ条件.PerformLayout()
        Me.SplitContainerSub1.Panel1.ResumeLayout(False)
        Me.SplitContainerSub1.Panel1.PerformLayout()
        Me.SplitContainerSub1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerSub1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerSub1.ResumeLayout(False)
        Me.SplitContainerSub2.Panel1.ResumeLayout(False)
        Me.SplitContainerSub2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerSub2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerSub2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tpCATLogDetail.ResumeLayout(False)
        Me.tpCATLogDetail_Graph.ResumeLayout(False)
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.gp表示方法.ResumeLayout(False)
        Me.gp表示方法.PerformLayout()
        Me.context分析ツール.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
