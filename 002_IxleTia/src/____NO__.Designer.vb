Partial Class シリアルNO検索
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmb販売先 = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txt検索条件_備考 = New System.Windows.Forms.TextBox()
        Me.txtシリアルNO = New System.Windows.Forms.TextBox()
        Me.lbl検索済シリアル管理NO = New System.Windows.Forms.Label()
        Me.btn検索条件リセット = New System.Windows.Forms.Button()
        Me.btn検索 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtシリアル管理NOfrom = New System.Windows.Forms.TextBox()
        Me.txtシリアル管理NOto = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnツール = New System.Windows.Forms.Button()
        Me.lvシリアル = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader26 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader25 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader27 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader28 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Contextツール = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuシリアル = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuシリアル削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuシリアルExcel出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuシリアルCSV出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuシリアルNOをクリップボードにコピー = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu使用不可 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu使用不可_有効にする = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu使用不可_無効にする = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu利用期限 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu利用期限_有効にする = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu利用期限_無効にする = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu認証 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu認証削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu認証Excel出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu認証CSV出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuDalrorio10ライセンス認証 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txt利用期限 = New System.Windows.Forms.TextBox()
        Me.ck利用期限有効 = New System.Windows.Forms.CheckBox()
        Me.cmb製品ID = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtProductID = New System.Windows.Forms.TextBox()
        Me.ckクラウド = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtEmergency申請コード = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btnEmergencyOK = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtEmergencyPC名 = New System.Windows.Forms.TextBox()
        Me.btnシリアル更新 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txt販売先 = New System.Windows.Forms.TextBox()
        Me.txt製品 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt備考 = New System.Windows.Forms.TextBox()
        Me.ck使用不可 = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt販売価格 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtライセンス数 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtシリアル管理NOs = New System.Windows.Forms.TextBox()
        Me.txtシリアルNOs = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lv認証 = New System.Windows.Forms.ListView()
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ckユーザーによる認証取消有効 = New System.Windows.Forms.CheckBox()
        Me.btn認証更新 = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ck認証取消 = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtVersion = New System.Windows.Forms.TextBox()
        Me.txtVender = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtIdentifyingNumber = New System.Windows.Forms.TextBox()
        Me.txtPC名 = New System.Windows.Forms.TextBox()
        Me.txt認証理由 = New System.Windows.Forms.TextBox()
        Me.txt認証方法 = New System.Windows.Forms.TextBox()
        Me.txt認証日 = New System.Windows.Forms.TextBox()
        Me.txt認証ID = New System.Windows.Forms.TextBox()
        Me.txtシリアル管理NOn = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Contextツール.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1804, 109)
        Me.Panel1.TabIndex = 12
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.cmb販売先)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.txt検索条件_備考)
        Me.GroupBox2.Controls.Add(Me.txtシリアルNO)
        Me.GroupBox2.Controls.Add(Me.lbl検索済シリアル管理NO)
        Me.GroupBox2.Controls.Add(Me.btn検索条件リセット)
        Me.GroupBox2.Controls.Add(Me.btn検索)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtシリアル管理NOfrom)
        Me.GroupBox2.Controls.Add(Me.txtシリアル管理NOto)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(545, 101)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "検索条件"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(238, 46)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(47, 12)
        Me.Label28.TabIndex = 17
        Me.Label28.Text = "販売先："
        '
        'cmb販売先
        '
        Me.cmb販売先.FormattingEnabled = True
        Me.cmb販売先.Location = New System.Drawing.Point(331, 43)
        Me.cmb販売先.Name = "cmb販売先"
        Me.cmb販売先.Size = New System.Drawing.Size(193, 20)
        Me.cmb販売先.TabIndex = 16
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(10, 46)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(106, 12)
        Me.Label27.TabIndex = 15
        Me.Label27.Text = "備考（カンマ区切り）："
        '
        'txt検索条件_備考
        '
        Me.txt検索条件_備考.Location = New System.Drawing.Point(122, 43)
        Me.txt検索条件_備考.Name = "txt検索条件_備考"
        Me.txt検索条件_備考.Size = New System.Drawing.Size(100, 19)
        Me.txt検索条件_備考.TabIndex = 14
        Me.txt検索条件_備考.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtシリアルNO
        '
        Me.txtシリアルNO.Location = New System.Drawing.Point(122, 18)
        Me.txtシリアルNO.Name = "txtシリアルNO"
        Me.txtシリアルNO.Size = New System.Drawing.Size(100, 19)
        Me.txtシリアルNO.TabIndex = 1
        Me.txtシリアルNO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl検索済シリアル管理NO
        '
        Me.lbl検索済シリアル管理NO.AutoSize = True
        Me.lbl検索済シリアル管理NO.Location = New System.Drawing.Point(242, 74)
        Me.lbl検索済シリアル管理NO.Name = "lbl検索済シリアル管理NO"
        Me.lbl検索済シリアル管理NO.Size = New System.Drawing.Size(139, 12)
        Me.lbl検索済シリアル管理NO.TabIndex = 11
        Me.lbl検索済シリアル管理NO.Text = "検索されたシリアル管理NO："
        '
        'btn検索条件リセット
        '
        Me.btn検索条件リセット.Location = New System.Drawing.Point(127, 69)
        Me.btn検索条件リセット.Name = "btn検索条件リセット"
        Me.btn検索条件リセット.Size = New System.Drawing.Size(109, 23)
        Me.btn検索条件リセット.TabIndex = 4
        Me.btn検索条件リセット.Text = "検索条件リセット"
        Me.btn検索条件リセット.UseVisualStyleBackColor = True
        '
        'btn検索
        '
        Me.btn検索.Location = New System.Drawing.Point(12, 69)
        Me.btn検索.Name = "btn検索"
        Me.btn検索.Size = New System.Drawing.Size(109, 23)
        Me.btn検索.TabIndex = 5
        Me.btn検索.Text = "検索"
        Me.btn検索.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "シリアルNO："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(238, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 12)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "シリアル管理NO："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(419, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "～"
        '
        'txtシリアル管理NOfrom
        '
        Me.txtシリアル管理NOfrom.Location = New System.Drawing.Point(331, 18)
        Me.txtシリアル管理NOfrom.Name = "txtシリアル管理NOfrom"
        Me.txtシリアル管理NOfrom.Size = New System.Drawing.Size(82, 19)
        Me.txtシリアル管理NOfrom.TabIndex = 2
        Me.txtシリアル管理NOfrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtシリアル管理NOto
        '
        Me.txtシリアル管理NOto.Location = New System.Drawing.Point(442, 18)
        Me.txtシリアル管理NOto.Name = "txtシリアル管理NOto"
        Me.txtシリアル管理NOto.Size = New System.Drawing.Size(82, 19)
        Me.txtシリアル管理NOto.TabIndex = 3
        Me.txtシリアル管理NOto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnツール)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 673)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1804, 34)
        Me.Panel2.TabIndex = 96
        '
        'btnツール
        '
        Me.btnツール.Location = New System.Drawing.Point(12, 6)
        Me.btnツール.Name = "btnツール"
        Me.btnツール.Size = New System.Drawing.Size(75, 23)
        Me.btnツール.TabIndex = 30
        Me.btnツール.TabStop = False
        Me.btnツール.Text = "ツール"
        Me.btnツール.UseVisualStyleBackColor = True
        '
        'lvシリアル
        '
        Me.lvシリアル.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader9, Me.ColumnHeader6, Me.ColumnHeader5, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader26, Me.ColumnHeader25, Me.ColumnHeader21, Me.ColumnHeader10, Me.ColumnHeader23, Me.ColumnHeader27, Me.ColumnHeader28})
        Me.lvシリアル.ContextMenuStrip = Me.Contextツール
        Me.lvシリアル.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvシリアル.FullRowSelect = True
        Me.lvシリアル.GridLines = True
        Me.lvシリアル.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvシリアル.HideSelection = False
        Me.lvシリアル.Location = New System.Drawing.Point(0, 0)
        Me.lvシリアル.Name = "lvシリアル"
        Me.lvシリアル.Size = New System.Drawing.Size(1380, 285)
        Me.lvシリアル.TabIndex = 97
        Me.lvシリアル.TabStop = False
        Me.lvシリアル.UseCompatibleStateImageBehavior = False
        Me.lvシリアル.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "管理NO"
        Me.ColumnHeader1.Width = 55
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "シリアルNO"
        Me.ColumnHeader2.Width = 94
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "製品ID"
        Me.ColumnHeader3.Width = 52
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "製品名"
        Me.ColumnHeader4.Width = 300
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "販売先ID"
        Me.ColumnHeader9.Width = 0
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "販売先"
        Me.ColumnHeader6.Width = 120
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "ライセンス数"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "販売価格"
        Me.ColumnHeader7.Width = 0
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "備考"
        Me.ColumnHeader8.Width = 100
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "ProductID"
        Me.ColumnHeader26.Width = 69
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "クラウド"
        Me.ColumnHeader25.Width = 0
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "発行日"
        Me.ColumnHeader21.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader21.Width = 120
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "使用不可"
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "可能数"
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "利用期限有効"
        Me.ColumnHeader27.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "利用期限"
        Me.ColumnHeader28.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader28.Width = 120
        '
        'Contextツール
        '
        Me.Contextツール.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Contextツール.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuシリアル, Me.menu認証, Me.menuDalrorio10ライセンス認証})
        Me.Contextツール.Name = "Contextツール"
        Me.Contextツール.Size = New System.Drawing.Size(192, 70)
        '
        'menuシリアル
        '
        Me.menuシリアル.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuシリアル削除, Me.menuシリアルExcel出力, Me.menuシリアルCSV出力, Me.menuシリアルNOをクリップボードにコピー, Me.ToolStripSeparator1, Me.menu使用不可, Me.menu利用期限})
        Me.menuシリアル.Name = "menuシリアル"
        Me.menuシリアル.Size = New System.Drawing.Size(191, 22)
        Me.menuシリアル.Text = "シリアル"
        '
        'menuシリアル削除
        '
        Me.menuシリアル削除.Name = "menuシリアル削除"
        Me.menuシリアル削除.Size = New System.Drawing.Size(231, 22)
        Me.menuシリアル削除.Text = "削除"
        '
        'menuシリアルExcel出力
        '
        Me.menuシリアルExcel出力.Name = "menuシリアルExcel出力"
        Me.menuシリアルExcel出力.Size = New System.Drawing.Size(231, 22)
        Me.menuシリアルExcel出力.Text = "Excel出力"
        '
        'menuシリアルCSV出力
        '
        Me.menuシリアルCSV出力.Name = "menuシリアルCSV出力"
        Me.menuシリアルCSV出力.Size = New System.Drawing.Size(231, 22)
        Me.menuシリアルCSV出力.Text = "CSV出力"
        '
        'menuシリアルNOをクリップボードにコピー
        '
        Me.menuシリアルNOをクリップボードにコピー.Name = "menuシリアルNOをクリップボードにコピー"
        Me.menuシリアルNOをクリップボードにコピー.Size = New System.Drawing.Size(231, 22)
        Me.menuシリアルNOをクリップボードにコピー.Text = "シリアルNOをクリップボードにコピー"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(228, 6)
        '
        'menu使用不可
        '
        Me.menu使用不可.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu使用不可_有効にする, Me.menu使用不可_無効にする})
        Me.menu使用不可.Name = "menu使用不可"
        Me.menu使用不可.Size = New System.Drawing.Size(231, 22)
        Me.menu使用不可.Text = "使用不可"
        '
        'menu使用不可_有効にする
        '
        Me.menu使用不可_有効にする.Name = "menu使用不可_有効にする"
        Me.menu使用不可_有効にする.Size = New System.Drawing.Size(126, 22)
        Me.menu使用不可_有効にする.Text = "有効にする"
        '
        'menu使用不可_無効にする
        '
        Me.menu使用不可_無効にする.Name = "menu使用不可_無効にする"
        Me.menu使用不可_無効にする.Size = New System.Drawing.Size(126, 22)
        Me.menu使用不可_無効にする.Text = "無効にする"
        '
        'menu利用期限
        '
        Me.menu利用期限.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu利用期限_有効にする, Me.menu利用期限_無効にする})
        Me.menu利用期限.Name = "menu利用期限"
        Me.menu利用期限.Size = New System.Drawing.Size(231, 22)
        Me.menu利用期限.Text = "利用期限"
        '
        'menu利用期限_有効にする
        '
        Me.menu利用期限_有効にする.Name = "menu利用期限_有効にする"
        Me.menu利用期限_有効にする.Size = New System.Drawing.Size(126, 22)
        Me.menu利用期限_有効にする.Text = "有効にする"
        '
        'menu利用期限_無効にする
        '
        Me.menu利用期限_無効にする.Name = "menu利用期限_無効にする"
        Me.menu利用期限_無効にする.Size = New System.Drawing.Size(126, 22)
        Me.menu利用期限_無効にする.Text = "無効にする"
        '
        'menu認証
        '
        Me.menu認証.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu認証削除, Me.menu認証Excel出力, Me.menu認証CSV出力})
        Me.menu認証.Name = "menu認証"
        Me.menu認証.Size = New System.Drawing.Size(191, 22)
        Me.menu認証.Text = "認証"
        '
        'menu認証削除
        '
        Me.menu認証削除.Name = "menu認証削除"
        Me.menu認証削除.Size = New System.Drawing.Size(125, 22)
        Me.menu認証削除.Text = "削除"
        '
        'menu認証Excel出力
        '
        Me.menu認証Excel出力.Name = "menu認証Excel出力"
        Me.menu認証Excel出力.Size = New System.Drawing.Size(125, 22)
        Me.menu認証Excel出力.Text = "Excel出力"
        '
        'menu認証CSV出力
        '
        Me.menu認証CSV出力.Name = "menu認証CSV出力"
        Me.menu認証CSV出力.Size = New System.Drawing.Size(125, 22)
        Me.menu認証CSV出力.Text = "CSV出力"
        '
        'menuDalrorio10ライセンス認証
        '
        Me.menuDalrorio10ライセンス認証.Name = "menuDalrorio10ライセンス認証"
        Me.menuDalrorio10ライセンス認証.Size = New System.Drawing.Size(191, 22)
        Me.menuDalrorio10ライセンス認証.Text = "Dalrorio10ライセンス認証"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 109)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lvシリアル)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel3)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lv認証)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel4)
        Me.SplitContainer1.Size = New System.Drawing.Size(1804, 564)
        Me.SplitContainer1.SplitterDistance = 285
        Me.SplitContainer1.TabIndex = 98
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.Controls.Add(Me.txt利用期限)
        Me.Panel3.Controls.Add(Me.ck利用期限有効)
        Me.Panel3.Controls.Add(Me.cmb製品ID)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Controls.Add(Me.Label26)
        Me.Panel3.Controls.Add(Me.txtProductID)
        Me.Panel3.Controls.Add(Me.ckクラウド)
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Controls.Add(Me.btnシリアル更新)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.txt販売先)
        Me.Panel3.Controls.Add(Me.txt製品)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.txt備考)
        Me.Panel3.Controls.Add(Me.ck使用不可)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.txt販売価格)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.txtライセンス数)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.txtシリアル管理NOs)
        Me.Panel3.Controls.Add(Me.txtシリアルNOs)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(1380, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(424, 285)
        Me.Panel3.TabIndex = 98
        '
        'txt利用期限
        '
        Me.txt利用期限.Enabled = False
        Me.txt利用期限.Location = New System.Drawing.Point(217, 253)
        Me.txt利用期限.Name = "txt利用期限"
        Me.txt利用期限.Size = New System.Drawing.Size(120, 19)
        Me.txt利用期限.TabIndex = 55
        '
        'ck利用期限有効
        '
        Me.ck利用期限有効.AutoSize = True
        Me.ck利用期限有効.Location = New System.Drawing.Point(115, 256)
        Me.ck利用期限有効.Name = "ck利用期限有効"
        Me.ck利用期限有効.Size = New System.Drawing.Size(96, 16)
        Me.ck利用期限有効.TabIndex = 54
        Me.ck利用期限有効.Text = "利用期限有効"
        Me.ck利用期限有効.UseVisualStyleBackColor = True
        '
        'cmb製品ID
        '
        Me.cmb製品ID.FormattingEnabled = True
        Me.cmb製品ID.Location = New System.Drawing.Point(114, 58)
        Me.cmb製品ID.Name = "cmb製品ID"
        Me.cmb製品ID.Size = New System.Drawing.Size(278, 20)
        Me.cmb製品ID.TabIndex = 53
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(15, 61)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(46, 12)
        Me.Label29.TabIndex = 52
        Me.Label29.Text = "製品ID："
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(15, 212)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(61, 12)
        Me.Label26.TabIndex = 51
        Me.Label26.Text = "ProductID："
        '
        'txtProductID
        '
        Me.txtProductID.Location = New System.Drawing.Point(114, 209)
        Me.txtProductID.Name = "txtProductID"
        Me.txtProductID.Size = New System.Drawing.Size(82, 19)
        Me.txtProductID.TabIndex = 50
        '
        'ckクラウド
        '
        Me.ckクラウド.AutoSize = True
        Me.ckクラウド.Location = New System.Drawing.Point(192, 234)
        Me.ckクラウド.Name = "ckクラウド"
        Me.ckクラウド.Size = New System.Drawing.Size(58, 16)
        Me.ckクラウド.TabIndex = 49
        Me.ckクラウド.Text = "クラウド"
        Me.ckクラウド.UseVisualStyleBackColor = True
        Me.ckクラウド.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.txtEmergency申請コード)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.btnEmergencyOK)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.txtEmergencyPC名)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 311)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(321, 94)
        Me.GroupBox1.TabIndex = 48
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "緊急ライセンス認証"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 15)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(229, 12)
        Me.Label25.TabIndex = 75
        Me.Label25.Text = "※ユーザーに表示されている情報を入力すること"
        '
        'txtEmergency申請コード
        '
        Me.txtEmergency申請コード.Location = New System.Drawing.Point(217, 40)
        Me.txtEmergency申請コード.MaxLength = 5
        Me.txtEmergency申請コード.Name = "txtEmergency申請コード"
        Me.txtEmergency申請コード.Size = New System.Drawing.Size(98, 19)
        Me.txtEmergency申請コード.TabIndex = 74
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(151, 43)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(62, 12)
        Me.Label21.TabIndex = 73
        Me.Label21.Text = "申請コード："
        '
        'btnEmergencyOK
        '
        Me.btnEmergencyOK.Location = New System.Drawing.Point(8, 65)
        Me.btnEmergencyOK.Name = "btnEmergencyOK"
        Me.btnEmergencyOK.Size = New System.Drawing.Size(75, 23)
        Me.btnEmergencyOK.TabIndex = 72
        Me.btnEmergencyOK.Text = "OK"
        Me.btnEmergencyOK.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 43)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(38, 12)
        Me.Label20.TabIndex = 71
        Me.Label20.Text = "PC名："
        '
        'txtEmergencyPC名
        '
        Me.txtEmergencyPC名.Location = New System.Drawing.Point(48, 40)
        Me.txtEmergencyPC名.Name = "txtEmergencyPC名"
        Me.txtEmergencyPC名.Size = New System.Drawing.Size(97, 19)
        Me.txtEmergencyPC名.TabIndex = 70
        '
        'btnシリアル更新
        '
        Me.btnシリアル更新.Location = New System.Drawing.Point(114, 278)
        Me.btnシリアル更新.Name = "btnシリアル更新"
        Me.btnシリアル更新.Size = New System.Drawing.Size(75, 23)
        Me.btnシリアル更新.TabIndex = 47
        Me.btnシリアル更新.Text = "更新"
        Me.btnシリアル更新.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(15, 283)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(69, 12)
        Me.Label18.TabIndex = 46
        Me.Label18.Text = "*は更新不可"
        '
        'txt販売先
        '
        Me.txt販売先.Location = New System.Drawing.Point(114, 109)
        Me.txt販売先.Name = "txt販売先"
        Me.txt販売先.ReadOnly = True
        Me.txt販売先.Size = New System.Drawing.Size(278, 19)
        Me.txt販売先.TabIndex = 33
        '
        'txt製品
        '
        Me.txt製品.Location = New System.Drawing.Point(114, 84)
        Me.txt製品.Name = "txt製品"
        Me.txt製品.ReadOnly = True
        Me.txt製品.Size = New System.Drawing.Size(278, 19)
        Me.txt製品.TabIndex = 32
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(15, 187)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 12)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "備考："
        '
        'txt備考
        '
        Me.txt備考.Location = New System.Drawing.Point(114, 184)
        Me.txt備考.Name = "txt備考"
        Me.txt備考.Size = New System.Drawing.Size(278, 19)
        Me.txt備考.TabIndex = 36
        '
        'ck使用不可
        '
        Me.ck使用不可.AutoSize = True
        Me.ck使用不可.Location = New System.Drawing.Point(114, 234)
        Me.ck使用不可.Name = "ck使用不可"
        Me.ck使用不可.Size = New System.Drawing.Size(72, 16)
        Me.ck使用不可.TabIndex = 37
        Me.ck使用不可.Text = "使用不可"
        Me.ck使用不可.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 163)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "販売価格："
        '
        'txt販売価格
        '
        Me.txt販売価格.Location = New System.Drawing.Point(114, 159)
        Me.txt販売価格.Name = "txt販売価格"
        Me.txt販売価格.Size = New System.Drawing.Size(82, 19)
        Me.txt販売価格.TabIndex = 35
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 138)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 12)
        Me.Label8.TabIndex = 43
        Me.Label8.Text = "ライセンス数："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "販売先*："
        '
        'txtライセンス数
        '
        Me.txtライセンス数.Location = New System.Drawing.Point(115, 134)
        Me.txtライセンス数.Name = "txtライセンス数"
        Me.txtライセンス数.Size = New System.Drawing.Size(82, 19)
        Me.txtライセンス数.TabIndex = 34
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 87)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "製品*："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 12)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "シリアル管理NO*："
        '
        'txtシリアル管理NOs
        '
        Me.txtシリアル管理NOs.Location = New System.Drawing.Point(114, 8)
        Me.txtシリアル管理NOs.Name = "txtシリアル管理NOs"
        Me.txtシリアル管理NOs.ReadOnly = True
        Me.txtシリアル管理NOs.Size = New System.Drawing.Size(82, 19)
        Me.txtシリアル管理NOs.TabIndex = 30
        '
        'txtシリアルNOs
        '
        Me.txtシリアルNOs.Location = New System.Drawing.Point(114, 33)
        Me.txtシリアルNOs.Name = "txtシリアルNOs"
        Me.txtシリアルNOs.ReadOnly = True
        Me.txtシリアルNOs.Size = New System.Drawing.Size(107, 19)
        Me.txtシリアルNOs.TabIndex = 31
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 12)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "シリアルNO*："
        '
        'lv認証
        '
        Me.lv認証.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader22, Me.ColumnHeader24})
        Me.lv認証.ContextMenuStrip = Me.Contextツール
        Me.lv認証.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lv認証.FullRowSelect = True
        Me.lv認証.GridLines = True
        Me.lv認証.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv認証.HideSelection = False
        Me.lv認証.Location = New System.Drawing.Point(0, 0)
        Me.lv認証.Name = "lv認証"
        Me.lv認証.Size = New System.Drawing.Size(1380, 275)
        Me.lv認証.TabIndex = 98
        Me.lv認証.TabStop = False
        Me.lv認証.UseCompatibleStateImageBehavior = False
        Me.lv認証.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "管理NO"
        Me.ColumnHeader11.Width = 55
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "認証ID"
        Me.ColumnHeader12.Width = 51
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "認証日"
        Me.ColumnHeader13.Width = 123
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "認証方法"
        Me.ColumnHeader14.Width = 69
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "認証理由"
        Me.ColumnHeader15.Width = 107
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "PC名"
        Me.ColumnHeader16.Width = 130
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "IdentifyingNumber"
        Me.ColumnHeader17.Width = 123
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Name"
        Me.ColumnHeader18.Width = 132
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Vendor"
        Me.ColumnHeader19.Width = 86
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Version"
        Me.ColumnHeader20.Width = 73
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "認証取消"
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "ユーザーによる認証取消有効"
        '
        'Panel4
        '
        Me.Panel4.AutoScroll = True
        Me.Panel4.Controls.Add(Me.ckユーザーによる認証取消有効)
        Me.Panel4.Controls.Add(Me.btn認証更新)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.ck認証取消)
        Me.Panel4.Controls.Add(Me.Label22)
        Me.Panel4.Controls.Add(Me.Label23)
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.txtVersion)
        Me.Panel4.Controls.Add(Me.txtVender)
        Me.Panel4.Controls.Add(Me.txtName)
        Me.Panel4.Controls.Add(Me.txtIdentifyingNumber)
        Me.Panel4.Controls.Add(Me.txtPC名)
        Me.Panel4.Controls.Add(Me.txt認証理由)
        Me.Panel4.Controls.Add(Me.txt認証方法)
        Me.Panel4.Controls.Add(Me.txt認証日)
        Me.Panel4.Controls.Add(Me.txt認証ID)
        Me.Panel4.Controls.Add(Me.txtシリアル管理NOn)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(1380, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(424, 275)
        Me.Panel4.TabIndex = 99
        '
        'ckユーザーによる認証取消有効
        '
        Me.ckユーザーによる認証取消有効.AutoSize = True
        Me.ckユーザーによる認証取消有効.Location = New System.Drawing.Point(122, 283)
        Me.ckユーザーによる認証取消有効.Name = "ckユーザーによる認証取消有効"
        Me.ckユーザーによる認証取消有効.Size = New System.Drawing.Size(163, 16)
        Me.ckユーザーによる認証取消有効.TabIndex = 77
        Me.ckユーザーによる認証取消有効.Text = "ユーザーによる認証取消有効"
        Me.ckユーザーによる認証取消有効.UseVisualStyleBackColor = True
        '
        'btn認証更新
        '
        Me.btn認証更新.Location = New System.Drawing.Point(122, 311)
        Me.btn認証更新.Name = "btn認証更新"
        Me.btn認証更新.Size = New System.Drawing.Size(75, 23)
        Me.btn認証更新.TabIndex = 76
        Me.btn認証更新.Text = "更新"
        Me.btn認証更新.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(16, 316)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(69, 12)
        Me.Label19.TabIndex = 75
        Me.Label19.Text = "*は更新不可"
        '
        'ck認証取消
        '
        Me.ck認証取消.AutoSize = True
        Me.ck認証取消.Location = New System.Drawing.Point(122, 136)
        Me.ck認証取消.Name = "ck認証取消"
        Me.ck認証取消.Size = New System.Drawing.Size(72, 16)
        Me.ck認証取消.TabIndex = 74
        Me.ck認証取消.Text = "認証取消"
        Me.ck認証取消.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(13, 261)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(56, 12)
        Me.Label22.TabIndex = 73
        Me.Label22.Text = "Version*："
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(13, 211)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(46, 12)
        Me.Label23.TabIndex = 72
        Me.Label23.Text = "Name*："
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(13, 236)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 12)
        Me.Label24.TabIndex = 71
        Me.Label24.Text = "Vender*："
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 186)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(109, 12)
        Me.Label11.TabIndex = 70
        Me.Label11.Text = "IdentifyingNumber*："
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(13, 161)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 12)
        Me.Label12.TabIndex = 69
        Me.Label12.Text = "PC名："
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(14, 114)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 12)
        Me.Label13.TabIndex = 68
        Me.Label13.Text = "認証理由："
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(14, 89)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 12)
        Me.Label14.TabIndex = 67
        Me.Label14.Text = "認証方法*："
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(14, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 12)
        Me.Label15.TabIndex = 66
        Me.Label15.Text = "認証日*："
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(14, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(93, 12)
        Me.Label16.TabIndex = 65
        Me.Label16.Text = "シリアル管理NO*："
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(14, 40)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 12)
        Me.Label17.TabIndex = 64
        Me.Label17.Text = "認証ID*："
        '
        'txtVersion
        '
        Me.txtVersion.Location = New System.Drawing.Point(122, 258)
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.ReadOnly = True
        Me.txtVersion.Size = New System.Drawing.Size(115, 19)
        Me.txtVersion.TabIndex = 62
        '
        'txtVender
        '
        Me.txtVender.Location = New System.Drawing.Point(122, 233)
        Me.txtVender.Name = "txtVender"
        Me.txtVender.ReadOnly = True
        Me.txtVender.Size = New System.Drawing.Size(115, 19)
        Me.txtVender.TabIndex = 61
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(122, 208)
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(115, 19)
        Me.txtName.TabIndex = 60
        '
        'txtIdentifyingNumber
        '
        Me.txtIdentifyingNumber.Location = New System.Drawing.Point(122, 183)
        Me.txtIdentifyingNumber.Name = "txtIdentifyingNumber"
        Me.txtIdentifyingNumber.ReadOnly = True
        Me.txtIdentifyingNumber.Size = New System.Drawing.Size(115, 19)
        Me.txtIdentifyingNumber.TabIndex = 59
        '
        'txtPC名
        '
        Me.txtPC名.Location = New System.Drawing.Point(122, 158)
        Me.txtPC名.Name = "txtPC名"
        Me.txtPC名.Size = New System.Drawing.Size(115, 19)
        Me.txtPC名.TabIndex = 58
        '
        'txt認証理由
        '
        Me.txt認証理由.Location = New System.Drawing.Point(122, 111)
        Me.txt認証理由.Name = "txt認証理由"
        Me.txt認証理由.Size = New System.Drawing.Size(115, 19)
        Me.txt認証理由.TabIndex = 57
        '
        'txt認証方法
        '
        Me.txt認証方法.Location = New System.Drawing.Point(122, 86)
        Me.txt認証方法.Name = "txt認証方法"
        Me.txt認証方法.ReadOnly = True
        Me.txt認証方法.Size = New System.Drawing.Size(115, 19)
        Me.txt認証方法.TabIndex = 56
        '
        'txt認証日
        '
        Me.txt認証日.Location = New System.Drawing.Point(122, 61)
        Me.txt認証日.Name = "txt認証日"
        Me.txt認証日.ReadOnly = True
        Me.txt認証日.Size = New System.Drawing.Size(115, 19)
        Me.txt認証日.TabIndex = 55
        '
        'txt認証ID
        '
        Me.txt認証ID.Location = New System.Drawing.Point(122, 36)
        Me.txt認証ID.Name = "txt認証ID"
        Me.txt認証ID.ReadOnly = True
        Me.txt認証ID.Size = New System.Drawing.Size(82, 19)
        Me.txt認証ID.TabIndex = 54
        '
        'txtシリアル管理NOn
        '
        Me.txtシリアル管理NOn.Location = New System.Drawing.Point(122, 11)
        Me.txtシリアル管理NOn.Name = "txtシリアル管理NOn"
        Me.txtシリアル管理NOn.ReadOnly = True
        Me.txtシリアル管理NOn.Size = New System.Drawing.Size(82, 19)
        Me.txtシリアル管理NOn.TabIndex = 53
        '
        'シリアルNO検索
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1804, 707)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "シリアルNO検索"
        Me.Text = "シリアルNO検索"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Contextツール.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
