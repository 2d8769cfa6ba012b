Partial Class ps学習計画
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ps学習計画))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lbl学習計画がありません = New System.Windows.Forms.Label()
        Me.lv学習計画 = New System.Windows.Forms.ListView()
        Me.Context学習計画 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu学習計画新規 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習計画削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習計画提出 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習計画提出取消 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btn学習計画テンプレートから作成 = New System.Windows.Forms.Button()
        Me.btn学習計画作成ウィザード = New System.Windows.Forms.Button()
        Me.btn学習計画提出 = New System.Windows.Forms.Button()
        Me.btn学習計画削除 = New System.Windows.Forms.Button()
        Me.btn学習計画新規 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.lbl学習計画を選択してくださいALL = New System.Windows.Forms.Label()
        Me.lv学習計画タスクALL = New System.Windows.Forms.ListView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btn学習計画タスク削除ALL = New System.Windows.Forms.Button()
        Me.pn科目タスク = New System.Windows.Forms.Panel()
        Me.cmb科目タスク = New System.Windows.Forms.ComboBox()
        Me.rb科目タスク_科目を指定する = New System.Windows.Forms.RadioButton()
        Me.rb科目タスク_すべての科目 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl学習計画を選択してください = New System.Windows.Forms.Label()
        Me.lv学習計画タスク = New System.Windows.Forms.ListView()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.lblこの日のタスク = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btn学習計画タスク削除 = New System.Windows.Forms.Button()
        Me.btn学習計画タスク追加 = New System.Windows.Forms.Button()
        Me.D1 = New System.Windows.Forms.Label()
        Me.D2 = New System.Windows.Forms.Label()
        Me.D3 = New System.Windows.Forms.Label()
        Me.D4 = New System.Windows.Forms.Label()
        Me.D5 = New System.Windows.Forms.Label()
        Me.D6 = New System.Windows.Forms.Label()
        Me.D7 = New System.Windows.Forms.Label()
        Me.D14 = New System.Windows.Forms.Label()
        Me.D13 = New System.Windows.Forms.Label()
        Me.D12 = New System.Windows.Forms.Label()
        Me.D11 = New System.Windows.Forms.Label()
        Me.D10 = New System.Windows.Forms.Label()
        Me.D9 = New System.Windows.Forms.Label()
        Me.D8 = New System.Windows.Forms.Label()
        Me.D21 = New System.Windows.Forms.Label()
        Me.D20 = New System.Windows.Forms.Label()
        Me.D19 = New System.Windows.Forms.Label()
        Me.D18 = New System.Windows.Forms.Label()
        Me.D17 = New System.Windows.Forms.Label()
        Me.D16 = New System.Windows.Forms.Label()
        Me.D15 = New System.Windows.Forms.Label()
        Me.D28 = New System.Windows.Forms.Label()
        Me.D27 = New System.Windows.Forms.Label()
        Me.D26 = New System.Windows.Forms.Label()
        Me.D25 = New System.Windows.Forms.Label()
        Me.D24 = New System.Windows.Forms.Label()
        Me.D23 = New System.Windows.Forms.Label()
        Me.D22 = New System.Windows.Forms.Label()
        Me.D35 = New System.Windows.Forms.Label()
        Me.D34 = New System.Windows.Forms.Label()
        Me.D33 = New System.Windows.Forms.Label()
        Me.D32 = New System.Windows.Forms.Label()
        Me.D31 = New System.Windows.Forms.Label()
        Me.D30 = New System.Windows.Forms.Label()
        Me.D29 = New System.Windows.Forms.Label()
        Me.D42 = New System.Windows.Forms.Label()
        Me.D41 = New System.Windows.Forms.Label()
        Me.D40 = New System.Windows.Forms.Label()
        Me.D39 = New System.Windows.Forms.Label()
        Me.D38 = New System.Windows.Forms.Label()
        Me.D37 = New System.Windows.Forms.Label()
        Me.D36 = New System.Windows.Forms.Label()
        Me.T7 = New System.Windows.Forms.Label()
        Me.T6 = New System.Windows.Forms.Label()
        Me.T5 = New System.Windows.Forms.Label()
        Me.T4 = New System.Windows.Forms.Label()
        Me.T3 = New System.Windows.Forms.Label()
        Me.T2 = New System.Windows.Forms.Label()
        Me.T1 = New System.Windows.Forms.Label()
        Me.T14 = New System.Windows.Forms.Label()
        Me.T13 = New System.Windows.Forms.Label()
        Me.T12 = New System.Windows.Forms.Label()
        Me.T11 = New System.Windows.Forms.Label()
        Me.T10 = New System.Windows.Forms.Label()
        Me.T9 = New System.Windows.Forms.Label()
        Me.T8 = New System.Windows.Forms.Label()
        Me.T21 = New System.Windows.Forms.Label()
        Me.T20 = New System.Windows.Forms.Label()
        Me.T19 = New System.Windows.Forms.Label()
        Me.T18 = New System.Windows.Forms.Label()
        Me.T17 = New System.Windows.Forms.Label()
        Me.T16 = New System.Windows.Forms.Label()
        Me.T15 = New System.Windows.Forms.Label()
        Me.T28 = New System.Windows.Forms.Label()
        Me.T27 = New System.Windows.Forms.Label()
        Me.T26 = New System.Windows.Forms.Label()
        Me.T25 = New System.Windows.Forms.Label()
        Me.T24 = New System.Windows.Forms.Label()
        Me.T23 = New System.Windows.Forms.Label()
        Me.T22 = New System.Windows.Forms.Label()
        Me.T35 = New System.Windows.Forms.Label()
        Me.T34 = New System.Windows.Forms.Label()
        Me.T33 = New System.Windows.Forms.Label()
        Me.T32 = New System.Windows.Forms.Label()
        Me.T31 = New System.Windows.Forms.Label()
        Me.T30 = New System.Windows.Forms.Label()
        Me.T29 = New System.Windows.Forms.Label()
        Me.T42 = New System.Windows.Forms.Label()
        Me.T41 = New System.Windows.Forms.Label()
        Me.T40 = New System.Windows.Forms.Label()
        Me.T39 = New System.Windows.Forms.Label()
        Me.T38 = New System.Windows.Forms.Label()
        Me.T37 = New System.Windows.Forms.Label()
        Me.T36 = New System.Windows.Forms.Label()
        Me.Y7 = New System.Windows.Forms.Label()
        Me.Y6 = New System.Windows.Forms.Label()
        Me.Y5 = New System.Windows.Forms.Label()
        Me.Y4 = New System.Windows.Forms.Label()
        Me.Y3 = New System.Windows.Forms.Label()
        Me.Y2 = New System.Windows.Forms.Label()
        Me.Y1 = New System.Windows.Forms.Label()
        Me.pnCalender = New System.Windows.Forms.Panel()
        Me.CmdNext = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdPrev = New System.Windows.Forms.Button()
        Me.年 = New System.Windows.Forms.TextBox()
        Me.lbl月 = New System.Windows.Forms.Label()
        Me.月 = New System.Windows.Forms.TextBox()
        Me.lbl年 = New System.Windows.Forms.Label()
        Me.Context学習計画タスク = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu学習計画タスク追加 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習計画タスク削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習計画タスクすべて削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習計画タスク期日移動 = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnカレンダー一覧 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.lblスケジュール = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextT = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuT追加 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuTすべて削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuTすべて期日移動 = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Context学習計画.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pn科目タスク.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.pnCalender.SuspendLayout()
        Me.Context学習計画タスク.SuspendLayout()
        Me.pnカレンダー一覧.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.ContextT.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        resources.ApplyResources(Me.SplitContainer1.Panel1, "SplitContainer1.Panel1")
        Me.SplitContainer1.Panel1.Controls.Add(Me.lbl学習計画がありません)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lv学習計画)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.ToolTip1.SetToolTip(Me.SplitContainer1.Panel1, resources.GetString("SplitContainer1.Panel1.ToolTip"))
        '
        'SplitContainer1.Panel2
        '
        resources.ApplyResources(Me.SplitContainer1.Panel2, "SplitContainer1.Panel2")
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel4)
        Me.ToolTip1.SetToolTip(Me.SplitContainer1.Panel2, resources.GetString("SplitContainer1.Panel2.ToolTip"))
        Me.ToolTip1.SetToolTip(Me.SplitContainer1, resources.GetString("SplitContainer1.ToolTip"))
        '
        'lbl学習計画がありません
        '
        resources.ApplyResources(Me.lbl学習計画がありません, "lbl学習計画がありません")
        Me.lbl学習計画がありません.BackColor = System.Drawing.Color.White
        Me.lbl学習計画がありません.Name = "lbl学習計画がありません"
        Me.ToolTip1.SetToolTip(Me.lbl学習計画がありません, resources.GetString("lbl学習計画がありません.ToolTip"))
        '
        'lv学習計画
        '
        resources.ApplyResources(Me.lv学習計画, "lv学習計画")
        Me.lv学習計画.ContextMenuStrip = Me.Context学習計画
        Me.lv学習計画.FullRowSelect = True
        Me.lv学習計画.GridLines = True
        Me.lv学習計画.HideSelection = False
        Me.lv学習計画.Name = "lv学習計画"
        Me.ToolTip1.SetToolTip(Me.lv学習計画, resources.GetString("lv学習計画.ToolTip"))
        Me.lv学習計画.UseCompatibleStateImageBehavior = False
        Me.lv学習計画.View = System.Windows.Forms.View.Details
        '
        'Context学習計画
        '
        resources.ApplyResources(Me.Context学習計画, "Context学習計画")
        Me.Context学習計画.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu学習計画新規, Me.menu学習計画削除, Me.menu学習計画提出, Me.menu学習計画提出取消})
        Me.Context学習計画.Name = "Context学習計画"
        Me.ToolTip1.SetToolTip(Me.Context学習計画, resources.GetString("Context学習計画.ToolTip"))
        '
        'menu学習計画新規
        '
        resources.ApplyResources(Me.menu学習計画新規, "menu学習計画新規")
        Me.menu学習計画新規.Name = "menu学習計画新規"
        '
        'menu学習計画削除
        '
        resources.ApplyResources(Me.menu学習計画削除, "menu学習計画削除")
        Me.menu学習計画削除.Name = "menu学習計画削除"
        '
        'menu学習計画提出
        '
        resources.ApplyResources(Me.menu学習計画提出, "menu学習計画提出")
        Me.menu学習計画提出.Name = "menu学習計画提出"
        '
        'menu学習計画提出取消
        '
        resources.ApplyResources(Me.menu学習計画提出取消, "menu学習計画提出取消")
        Me.menu学習計画提出取消.Name = "menu学習計画提出取消"
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.btn学習計画テンプレートから作成)
        Me.Panel2.Controls.Add(Me.btn学習計画作成ウィザード)
        Me.Panel2.Controls.Add(Me.btn学習計画提出)
        Me.Panel2.Controls.Add(Me.btn学習計画削除)
        Me.Panel2.Controls.Add(Me.btn学習計画新規)
        Me.Panel2.Name = "Panel2"
        Me.ToolTip1.SetToolTip(Me.Panel2, resources.GetString("Panel2.ToolTip"))
        '
        'btn学習計画テンプレートから作成
        '
        resources.ApplyResources(Me.btn学習計画テンプレートから作成, "btn学習計画テンプレートから作成")
        Me.btn学習計画テンプレートから作成.Name = "btn学習計画テンプレートから作成"
        Me.ToolTip1.SetToolTip(Me.btn学習計画テンプレートから作成, resources.GetString("btn学習計画テンプレートから作成.ToolTip"))
        Me.btn学習計画テンプレートから作成.UseVisualStyleBackColor = True
        '
        'btn学習計画作成ウィザード
        '
        resources.ApplyResources(Me.btn学習計画作成ウィザード, "btn学習計画作成ウィザード")
        Me.btn学習計画作成ウィザード.Name = "btn学習計画作成ウィザード"
        Me.ToolTip1.SetToolTip(Me.btn学習計画作成ウィザード, resources.GetString("btn学習計画作成ウィザード.ToolTip"))
        Me.btn学習計画作成ウィザード.UseVisualStyleBackColor = True
        '
        'btn学習計画提出
        '
        resources.ApplyResources(Me.btn学習計画提出, "btn学習計画提出")
        Me.btn学習計画提出.Name = "btn学習計画提出"
        Me.ToolTip1.SetToolTip(Me.btn学習計画提出, resources.GetString("btn学習計画提出.ToolTip"))
        Me.btn学習計画提出.UseVisualStyleBackColor = True
        '
        'btn学習計画削除
        '
        resources.ApplyResources(Me.btn学習計画削除, "btn学習計画削除")
        Me.btn学習計画削除.Name = "btn学習計画削除"
        Me.ToolTip1.SetToolTip(Me.btn学習計画削除, resources.GetString("btn学習計画削除.ToolTip"))
        Me.btn学習計画削除.UseVisualStyleBackColor = True
        '
        'btn学習計画新規
        '
        resources.ApplyResources(Me.btn学習計画新規, "btn学習計画新規")
        Me.btn学習計画新規.Name = "btn学習計画新規"
        Me.ToolTip1.SetToolTip(Me.btn学習計画新規, resources.GetString("btn学習計画新規.ToolTip"))
        Me.btn学習計画新規.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Name = "Panel1"
        Me.ToolTip1.SetToolTip(Me.Panel1, resources.GetString("Panel1.ToolTip"))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'SplitContainer2
        '
        resources.ApplyResources(Me.SplitContainer2, "SplitContainer2")
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        resources.ApplyResources(Me.SplitContainer2.Panel1, "SplitContainer2.Panel1")
        Me.SplitContainer2.Panel1.Controls.Add(Me.lbl学習計画を選択してくださいALL)
        Me.SplitContainer2.Panel1.Controls.Add(Me.lv学習計画タスクALL)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel5)
        Me.SplitContainer2.Panel1.Controls.Add(Me.pn科目タスク)
        Me.ToolTip1.SetToolTip(Me.SplitContainer2.Panel1, resources.GetString("SplitContainer2.Panel1.ToolTip"))
        '
        'SplitContainer2.Panel2
        '
        resources.ApplyResources(Me.SplitContainer2.Panel2, "SplitContainer2.Panel2")
        Me.SplitContainer2.Panel2.Controls.Add(Me.lbl学習計画を選択してください)
        Me.SplitContainer2.Panel2.Controls.Add(Me.lv学習計画タスク)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel8)
        Me.ToolTip1.SetToolTip(Me.SplitContainer2.Panel2, resources.GetString("SplitContainer2.Panel2.ToolTip"))
        Me.ToolTip1.SetToolTip(Me.SplitContainer2, resources.GetString("SplitContainer2.ToolTip"))
        '
        'lbl学習計画を選択してくださいALL
        '
        resources.ApplyResources(Me.lbl学習計画を選択してくださいALL, "lbl学習計画を選択してくださいALL")
        Me.lbl学習計画を選択してくださいALL.BackColor = System.Drawing.Color.White
        Me.lbl学習計画を選択してくださいALL.Name = "lbl学習計画を選択してくださいALL"
        Me.ToolTip1.SetToolTip(Me.lbl学習計画を選択してくださいALL, resources.GetString("lbl学習計画を選択してくださいALL.ToolTip"))
        '
        'lv学習計画タスクALL
        '
        resources.ApplyResources(Me.lv学習計画タスクALL, "lv学習計画タスクALL")
        Me.lv学習計画タスクALL.FullRowSelect = True
        Me.lv学習計画タスクALL.GridLines = True
        Me.lv学習計画タスクALL.HideSelection = False
        Me.lv学習計画タスクALL.Name = "lv学習計画タスクALL"
        Me.ToolTip1.SetToolTip(Me.lv学習計画タスクALL, resources.GetString("lv学習計画タスクALL.ToolTip"))
        Me.lv学習計画タスクALL.UseCompatibleStateImageBehavior = False
        Me.lv学習計画タスクALL.View = System.Windows.Forms.View.Details
        '
        'Panel5
        '
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Controls.Add(Me.btn学習計画タスク削除ALL)
        Me.Panel5.Name = "Panel5"
        Me.ToolTip1.SetToolTip(Me.Panel5, resources.GetString("Panel5.ToolTip"))
        '
        'btn学習計画タスク削除ALL
        '
        resources.ApplyResources(Me.btn学習計画タスク削除ALL, "btn学習計画タスク削除ALL")
        Me.btn学習計画タスク削除ALL.Name = "btn学習計画タスク削除ALL"
        Me.ToolTip1.SetToolTip(Me.btn学習計画タスク削除ALL, resources.GetString("btn学習計画タスク削除ALL.ToolTip"))
        Me.btn学習計画タスク削除ALL.UseVisualStyleBackColor = True
        '
        'pn科目タスク
        '
        resources.ApplyResources(Me.pn科目タスク, "pn科目タスク")
        Me.pn科目タスク.Controls.Add(Me.cmb科目タスク)
        Me.pn科目タスク.Controls.Add(Me.rb科目タスク_科目を指定する)
        Me.pn科目タスク.Controls.Add(Me.rb科目タスク_すべての科目)
        Me.pn科目タスク.Controls.Add(Me.Label3)
        Me.pn科目タスク.Name = "pn科目タスク"
        Me.ToolTip1.SetToolTip(Me.pn科目タスク, resources.GetString("pn科目タスク.ToolTip"))
        '
        'cmb科目タスク
        '
        resources.ApplyResources(Me.cmb科目タスク, "cmb科目タスク")
        Me.cmb科目タスク.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb科目タスク.FormattingEnabled = True
        Me.cmb科目タスク.Name = "cmb科目タスク"
        Me.ToolTip1.SetToolTip(Me.cmb科目タスク, resources.GetString("cmb科目タスク.ToolTip"))
        '
        'rb科目タスク_科目を指定する
        '
        resources.ApplyResources(Me.rb科目タスク_科目を指定する, "rb科目タスク_科目を指定する")
        Me.rb科目タスク_科目を指定する.Name = "rb科目タスク_科目を指定する"
        Me.ToolTip1.SetToolTip(Me.rb科目タスク_科目を指定する, resources.GetString("rb科目タスク_科目を指定する.ToolTip"))
        Me.rb科目タスク_科目を指定する.UseVisualStyleBackColor = True
        '
        'rb科目タスク_すべての科目
        '
        resources.ApplyResources(Me.rb科目タスク_すべての科目, "rb科目タスク_すべての科目")
        Me.rb科目タスク_すべての科目.Checked = True
        Me.rb科目タスク_すべての科目.Name = "rb科目タスク_すべての科目"
        Me.rb科目タスク_すべての科目.TabStop = True
        Me.ToolTip1.SetToolTip(Me.rb科目タスク_すべての科目, resources.GetString("rb科目タスク_すべての科目.ToolTip"))
        Me.rb科目タスク_すべての科目.UseVisualStyleBackColor = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'lbl学習計画を選択してください
        '
        resources.ApplyResources(Me.lbl学習計画を選択してください, "lbl学習計画を選択してください")
        Me.lbl学習計画を選択してください.BackColor = System.Drawing.Color.White
        Me.lbl学習計画を選択してください.Name = "lbl学習計画を選択してください"
        Me.ToolTip1.SetToolTip(Me.lbl学習計画を選択してください, resources.GetString("lbl学習計画を選択してください.ToolTip"))
        '
        'lv学習計画タスク
        '
        resources.ApplyResources(Me.lv学習計画タスク, "lv学習計画タスク")
        Me.lv学習計画タスク.FullRowSelect = True
        Me.lv学習計画タスク.GridLines = True
        Me.lv学習計画タスク.HideSelection = False
        Me.lv学習計画タスク.Name = "lv学習計画タスク"
        Me.ToolTip1.SetToolTip(Me.lv学習計画タスク, resources.GetString("lv学習計画タスク.ToolTip"))
        Me.lv学習計画タスク.UseCompatibleStateImageBehavior = False
        Me.lv学習計画タスク.View = System.Windows.Forms.View.Details
        '
        'Panel8
        '
        resources.ApplyResources(Me.Panel8, "Panel8")
        Me.Panel8.Controls.Add(Me.lblこの日のタスク)
        Me.Panel8.Name = "Panel8"
        Me.ToolTip1.SetToolTip(Me.Panel8, resources.GetString("Panel8.ToolTip"))
        '
        'lblこの日のタスク
        '
        resources.ApplyResources(Me.lblこの日のタスク, "lblこの日のタスク")
        Me.lblこの日のタスク.Name = "lblこの日のタスク"
        Me.ToolTip1.SetToolTip(Me.lblこの日のタスク, resources.GetString("lblこの日のタスク.ToolTip"))
        '
        'Panel4
        '
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Controls.Add(Me.btn学習計画タスク削除)
        Me.Panel4.Controls.Add(Me.btn学習計画タスク追加)
        Me.Panel4.Name = "Panel4"
        Me.ToolTip1.SetToolTip(Me.Panel4, resources.GetString("Panel4.ToolTip"))
        '
        'btn学習計画タスク削除
        '
        resources.ApplyResources(Me.btn学習計画タスク削除, "btn学習計画タスク削除")
        Me.btn学習計画タスク削除.Name = "btn学習計画タスク削除"
        Me.ToolTip1.SetToolTip(Me.btn学習計画タスク削除, resources.GetString("btn学習計画タスク削除.ToolTip"))
        Me.btn学習計画タスク削除.UseVisualStyleBackColor = True
        '
        'btn学習計画タスク追加
        '
        resources.ApplyResources(Me.btn学習計画タスク追加, "btn学習計画タスク追加")
        Me.btn学習計画タスク追加.Name = "btn学習計画タスク追加"
        Me.ToolTip1.SetToolTip(Me.btn学習計画タスク追加, resources.GetString("btn学習計画タスク追加.ToolTip"))
        Me.btn学習計画タスク追加.UseVisualStyleBackColor = True
        '
        'D1
        '
        resources.ApplyResources(Me.D1, "D1")
        Me.D1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D1.Name = "D1"
        Me.ToolTip1.SetToolTip(Me.D1, resources.GetString("D1.ToolTip"))
        '
        'D2
        '
        resources.ApplyResources(Me.D2, "D2")
        Me.D2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D2.Name = "D2"
        Me.ToolTip1.SetToolTip(Me.D2, resources.GetString("D2.ToolTip"))
        '
        'D3
        '
        resources.ApplyResources(Me.D3, "D3")
        Me.D3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D3.Name = "D3"
        Me.ToolTip1.SetToolTip(Me.D3, resources.GetString("D3.ToolTip"))
        '
        'D4
        '
        resources.ApplyResources(Me.D4, "D4")
        Me.D4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D4.Name = "D4"
        Me.ToolTip1.SetToolTip(Me.D4, resources.GetString("D4.ToolTip"))
        '
        'D5
        '
        resources.ApplyResources(Me.D5, "D5")
        Me.D5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D5.Name = "D5"
        Me.ToolTip1.SetToolTip(Me.D5, resources.GetString("D5.ToolTip"))
        '
        'D6
        '
        resources.ApplyResources(Me.D6, "D6")
        Me.D6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D6.Name = "D6"
        Me.ToolTip1.SetToolTip(Me.D6, resources.GetString("D6.ToolTip"))
        '
        'D7
        '
        resources.ApplyResources(Me.D7, "D7")
        Me.D7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D7.Name = "D7"
        Me.ToolTip1.SetToolTip(Me.D7, resources.GetString("D7.ToolTip"))
        '
        'D14
        '
        resources.ApplyResources(Me.D14, "D14")
        Me.D14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D14.Name = "D14"
        Me.ToolTip1.SetToolTip(Me.D14, resources.GetString("D14.ToolTip"))
        '
        'D13
        '
        resources.ApplyResources(Me.D13, "D13")
        Me.D13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D13.Name = "D13"
        Me.ToolTip1.SetToolTip(Me.D13, resources.GetString("D13.ToolTip"))
        '
        'D12
        '
        resources.ApplyResources(Me.D12, "D12")
        Me.D12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D12.Name = "D12"
        Me.ToolTip1.SetToolTip(Me.D12, resources.GetString("D12.ToolTip"))
        '
        'D11
        '
        resources.ApplyResources(Me.D11, "D11")
        Me.D11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D11.Name = "D11"
        Me.ToolTip1.SetToolTip(Me.D11, resources.GetString("D11.ToolTip"))
        '
        'D10
        '
        resources.ApplyResources(Me.D10, "D10")
        Me.D10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D10.Name = "D10"
        Me.ToolTip1.SetToolTip(Me.D10, resources.GetString("D10.ToolTip"))
        '
        'D9
        '
        resources.ApplyResources(Me.D9, "D9")
        Me.D9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D9.Name = "D9"
        Me.ToolTip1.SetToolTip(Me.D9, resources.GetString("D9.ToolTip"))
        '
        'D8
        '
        resources.ApplyResources(Me.D8, "D8")
        Me.D8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D8.Name = "D8"
        Me.ToolTip1.SetToolTip(Me.D8, resources.GetString("D8.ToolTip"))
        '
        'D21
        '
        resources.ApplyResources(Me.D21, "D21")
        Me.D21.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D21.Name = "D21"
        Me.ToolTip1.SetToolTip(Me.D21, resources.GetString("D21.ToolTip"))
        '
        'D20
        '
        resources.ApplyResources(Me.D20, "D20")
        Me.D20.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D20.Name = "D20"
        Me.ToolTip1.SetToolTip(Me.D20, resources.GetString("D20.ToolTip"))
        '
        'D19
        '
        resources.ApplyResources(Me.D19, "D19")
        Me.D19.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D19.Name = "D19"
        Me.ToolTip1.SetToolTip(Me.D19, resources.GetString("D19.ToolTip"))
        '
        'D18
        '
        resources.ApplyResources(Me.D18, "D18")
        Me.D18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D18.Name = "D18"
        Me.ToolTip1.SetToolTip(Me.D18, resources.GetString("D18.ToolTip"))
        '
        'D17
        '
        resources.ApplyResources(Me.D17, "D17")
        Me.D17.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D17.Name = "D17"
        Me.ToolTip1.SetToolTip(Me.D17, resources.GetString("D17.ToolTip"))
        '
        'D16
        '
        resources.ApplyResources(Me.D16, "D16")
        Me.D16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D16.Name = "D16"
        Me.ToolTip1.SetToolTip(Me.D16, resources.GetString("D16.ToolTip"))
        '
        'D15
        '
        resources.ApplyResources(Me.D15, "D15")
        Me.D15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D15.Name = "D15"
        Me.ToolTip1.SetToolTip(Me.D15, resources.GetString("D15.ToolTip"))
        '
        'D28
        '
        resources.ApplyResources(Me.D28, "D28")
        Me.D28.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D28.Name = "D28"
        Me.ToolTip1.SetToolTip(Me.D28, resources.GetString("D28.ToolTip"))
        '
        'D27
        '
        resources.ApplyResources(Me.D27, "D27")
        Me.D27.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D27.Name = "D27"
        Me.ToolTip1.SetToolTip(Me.D27, resources.GetString("D27.ToolTip"))
        '
        'D26
        '
        resources.ApplyResources(Me.D26, "D26")
        Me.D26.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D26.Name = "D26"
        Me.ToolTip1.SetToolTip(Me.D26, resources.GetString("D26.ToolTip"))
        '
        'D25
        '
        resources.ApplyResources(Me.D25, "D25")
        Me.D25.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D25.Name = "D25"
        Me.ToolTip1.SetToolTip(Me.D25, resources.GetString("D25.ToolTip"))
        '
        'D24
        '
        resources.ApplyResources(Me.D24, "D24")
        Me.D24.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D24.Name = "D24"
        Me.ToolTip1.SetToolTip(Me.D24, resources.GetString("D24.ToolTip"))
        '
        'D23
        '
        resources.ApplyResources(Me.D23, "D23")
        Me.D23.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D23.Name = "D23"
        Me.ToolTip1.SetToolTip(Me.D23, resources.GetString("D23.ToolTip"))
        '
        'D22
        '
        resources.ApplyResources(Me.D22, "D22")
        Me.D22.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D22.Name = "D22"
        Me.ToolTip1.SetToolTip(Me.D22, resources.GetString("D22.ToolTip"))
        '
        'D35
        '
        resources.ApplyResources(Me.D35, "D35")
        Me.D35.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D35.Name = "D35"
        Me.ToolTip1.SetToolTip(Me.D35, resources.GetString("D35.ToolTip"))
        '
        'D34
        '
        resources.ApplyResources(Me.D34, "D34")
        Me.D34.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D34.Name = "D34"
        Me.ToolTip1.SetToolTip(Me.D34, resources.GetString("D34.ToolTip"))
        '
        'D33
        '
        resources.ApplyResources(Me.D33, "D33")
        Me.D33.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D33.Name = "D33"
        Me.ToolTip1.SetToolTip(Me.D33, resources.GetString("D33.ToolTip"))
        '
        'D32
        '
        resources.ApplyResources(Me.D32, "D32")
        Me.D32.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D32.Name = "D32"
        Me.ToolTip1.SetToolTip(Me.D32, resources.GetString("D32.ToolTip"))
        '
        'D31
        '
        resources.ApplyResources(Me.D31, "D31")
        Me.D31.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D31.Name = "D31"
        Me.ToolTip1.SetToolTip(Me.D31, resources.GetString("D31.ToolTip"))
        '
        'D30
        '
        resources.ApplyResources(Me.D30, "D30")
        Me.D30.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D30.Name = "D30"
        Me.ToolTip1.SetToolTip(Me.D30, resources.GetString("D30.ToolTip"))
        '
        'D29
        '
        resources.ApplyResources(Me.D29, "D29")
        Me.D29.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D29.Name = "D29"
        Me.ToolTip1.SetToolTip(Me.D29, resources.GetString("D29.ToolTip"))
        '
        'D42
        '
        resources.ApplyResources(Me.D42, "D42")
        Me.D42.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D42.Name = "D42"
        Me.ToolTip1.SetToolTip(Me.D42, resources.GetString("D42.ToolTip"))
        '
        'D41
        '
        resources.ApplyResources(Me.D41, "D41")
        Me.D41.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D41.Name = "D41"
        Me.ToolTip1.SetToolTip(Me.D41, resources.GetString("D41.ToolTip"))
        '
        'D40
        '
        resources.ApplyResources(Me.D40, "D40")
        Me.D40.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D40.Name = "D40"
        Me.ToolTip1.SetToolTip(Me.D40, resources.GetString("D40.ToolTip"))
        '
        'D39
        '
        resources.ApplyResources(Me.D39, "D39")
        Me.D39.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D39.Name = "D39"
        Me.ToolTip1.SetToolTip(Me.D39, resources.GetString("D39.ToolTip"))
        '
        'D38
        '
        resources.ApplyResources(Me.D38, "D38")
        Me.D38.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D38.Name = "D38"
        Me.ToolTip1.SetToolTip(Me.D38, resources.GetString("D38.ToolTip"))
        '
        'D37
        '
        resources.ApplyResources(Me.D37, "D37")
        Me.D37.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D37.Name = "D37"
        Me.ToolTip1.SetToolTip(Me.D37, resources.GetString("D37.ToolTip"))
        '
        'D36
        '
        resources.ApplyResources(Me.D36, "D36")
        Me.D36.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D36.Name = "D36"
        Me.ToolTip1.SetToolTip(Me.D36, resources.GetString("D36.ToolTip"))
        '
        'T7
        '
        resources.ApplyResources(Me.T7, "T7")
        Me.T7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T7.Name = "T7"
        Me.ToolTip1.SetToolTip(Me.T7, resources.GetString("T7.ToolTip"))
        '
        'T6
        '
        resources.ApplyResources(Me.T6, "T6")
        Me.T6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T6.Name = "T6"
        Me.ToolTip1.SetToolTip(Me.T6, resources.GetString("T6.ToolTip"))
        '
        'T5
        '
        resources.ApplyResources(Me.T5, "T5")
        Me.T5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T5.Name = "T5"
        Me.ToolTip1.SetToolTip(Me.T5, resources.GetString("T5.ToolTip"))
        '
        'T4
        '
        resources.ApplyResources(Me.T4, "T4")
        Me.T4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T4.Name = "T4"
        Me.ToolTip1.SetToolTip(Me.T4, resources.GetString("T4.ToolTip"))
        '
        'T3
        '
        resources.ApplyResources(Me.T3, "T3")
        Me.T3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T3.Name = "T3"
        Me.ToolTip1.SetToolTip(Me.T3, resources.GetString("T3.ToolTip"))
        '
        'T2
        '
        resources.ApplyResources(Me.T2, "T2")
        Me.T2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T2.Name = "T2"
        Me.ToolTip1.SetToolTip(Me.T2, resources.GetString("T2.ToolTip"))
        '
        'T1
        '
        resources.ApplyResources(Me.T1, "T1")
        Me.T1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T1.Name = "T1"
        Me.ToolTip1.SetToolTip(Me.T1, resources.GetString("T1.ToolTip"))
        '
        'T14
        '
        resources.ApplyResources(Me.T14, "T14")
        Me.T14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T14.Name = "T14"
        Me.ToolTip1.SetToolTip(Me.T14, resources.GetString("T14.ToolTip"))
        '
        'T13
        '
        resources.ApplyResources(Me.T13, "T13")
        Me.T13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T13.Name = "T13"
        Me.ToolTip1.SetToolTip(Me.T13, resources.GetString("T13.ToolTip"))
        '
        'T12
        '
        resources.ApplyResources(Me.T12, "T12")
        Me.T12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T12.Name = "T12"
        Me.ToolTip1.SetToolTip(Me.T12, resources.GetString("T12.ToolTip"))
        '
        'T11
        '
        resources.ApplyResources(Me.T11, "T11")
        Me.T11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T11.Name = "T11"
        Me.ToolTip1.SetToolTip(Me.T11, resources.GetString("T11.ToolTip"))
        '
        'T10
        '
        resources.ApplyResources(Me.T10, "T10")
        Me.T10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T10.Name = "T10"
        Me.ToolTip1.SetToolTip(Me.T10, resources.GetString("T10.ToolTip"))
        '
        'T9
        '
        resources.ApplyResources(Me.T9, "T9")
        Me.T9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T9.Name = "T9"
        Me.ToolTip1.SetToolTip(Me.T9, resources.GetString("T9.ToolTip"))
        '
        'T8
        '
        resources.ApplyResources(Me.T8, "T8")
        Me.T8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T8.Name = "T8"
        Me.ToolTip1.SetToolTip(Me.T8, resources.GetString("T8.ToolTip"))
        '
        'T21
        '
        resources.ApplyResources(Me.T21, "T21")
        Me.T21.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T21.Name = "T21"
        Me.ToolTip1.SetToolTip(Me.T21, resources.GetString("T21.ToolTip"))
        '
        'T20
        '
        resources.ApplyResources(Me.T20, "T20")
        Me.T20.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T20.Name = "T20"
        Me.ToolTip1.SetToolTip(Me.T20, resources.GetString("T20.ToolTip"))
        '
        'T19
        '
        resources.ApplyResources(Me.T19, "T19")
        Me.T19.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T19.Name = "T19"
        Me.ToolTip1.SetToolTip(Me.T19, resources.GetString("T19.ToolTip"))
        '
        'T18
        '
        resources.ApplyResources(Me.T18, "T18")
        Me.T18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T18.Name = "T18"
        Me.ToolTip1.SetToolTip(Me.T18, resources.GetString("T18.ToolTip"))
        '
        'T17
        '
        resources.ApplyResources(Me.T17, "T17")
        Me.T17.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T17.Name = "T17"
        Me.ToolTip1.SetToolTip(Me.T17, resources.GetString("T17.ToolTip"))
        '
        'T16
        '
        resources.ApplyResources(Me.T16, "T16")
        Me.T16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T16.Name = "T16"
        Me.ToolTip1.SetToolTip(Me.T16, resources.GetString("T16.ToolTip"))
        '
        'T15
        '
        resources.ApplyResources(Me.T15, "T15")
        Me.T15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T15.Name = "T15"
        Me.ToolTip1.SetToolTip(Me.T15, resources.GetString("T15.ToolTip"))
        '
        'T28
        '
        resources.ApplyResources(Me.T28, "T28")
        Me.T28.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T28.Name = "T28"
        Me.ToolTip1.SetToolTip(Me.T28, resources.GetString("T28.ToolTip"))
        '
        'T27
        '
        resources.ApplyResources(Me.T27, "T27")
        Me.T27.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T27.Name = "T27"
        Me.ToolTip1.SetToolTip(Me.T27, resources.GetString("T27.ToolTip"))
        '
        'T26
        '
        resources.ApplyResources(Me.T26, "T26")
        Me.T26.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T26.Name = "T26"
        Me.ToolTip1.SetToolTip(Me.T26, resources.GetString("T26.ToolTip"))
        '
        'T25
        '
        resources.ApplyResources(Me.T25, "T25")
        Me.T25.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T25.Name = "T25"
        Me.ToolTip1.SetToolTip(Me.T25, resources.GetString("T25.ToolTip"))
        '
        'T24
        '
        resources.ApplyResources(Me.T24, "T24")
        Me.T24.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T24.Name = "T24"
        Me.ToolTip1.SetToolTip(Me.T24, resources.GetString("T24.ToolTip"))
        '
        'T23
        '
        resources.ApplyResources(Me.T23, "T23")
        Me.T23.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T23.Name = "T23"
        Me.ToolTip1.SetToolTip(Me.T23, resources.GetString("T23.ToolTip"))
        '
        'T22
        '
        resources.ApplyResources(Me.T22, "T22")
        Me.T22.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T22.Name = "T22"
        Me.ToolTip1.SetToolTip(Me.T22, resources.GetString("T22.ToolTip"))
        '
        'T35
        '
        resources.ApplyResources(Me.T35, "T35")
        Me.T35.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T35.Name = "T35"
        Me.ToolTip1.SetToolTip(Me.T35, resources.GetString("T35.ToolTip"))
        '
        'T34
        '
        resources.ApplyResources(Me.T34, "T34")
        Me.T34.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T34.Name = "T34"
        Me.ToolTip1.SetToolTip(Me.T34, resources.GetString("T34.ToolTip"))
        '
        'T33
        '
        resources.ApplyResources(Me.T33, "T33")
        Me.T33.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T33.Name = "T33"
        Me.ToolTip1.SetToolTip(Me.T33, resources.GetString("T33.ToolTip"))
        '
        'T32
        '
        resources.ApplyResources(Me.T32, "T32")
        Me.T32.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T32.Name = "T32"
        Me.ToolTip1.SetToolTip(Me.T32, resources.GetString("T32.ToolTip"))
        '
        'T31
        '
        resources.ApplyResources(Me.T31, "T31")
        Me.T31.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T31.Name = "T31"
        Me.ToolTip1.SetToolTip(Me.T31, resources.GetString("T31.ToolTip"))
        '
        'T30
        '
        resources.ApplyResources(Me.T30, "T30")
        Me.T30.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T30.Name = "T30"
        Me.ToolTip1.SetToolTip(Me.T30, resources.GetString("T30.ToolTip"))
        '
        'T29
        '
        resources.ApplyResources(Me.T29, "T29")
        Me.T29.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T29.Name = "T29"
        Me.ToolTip1.SetToolTip(Me.T29, resources.GetString("T29.ToolTip"))
        '
        'T42
        '
        resources.ApplyResources(Me.T42, "T42")
        Me.T42.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T42.Name = "T42"
        Me.ToolTip1.SetToolTip(Me.T42, resources.GetString("T42.ToolTip"))
        '
        'T41
        '
        resources.ApplyResources(Me.T41, "T41")
        Me.T41.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T41.Name = "T41"
        Me.ToolTip1.SetToolTip(Me.T41, resources.GetString("T41.ToolTip"))
        '
        'T40
        '
        resources.ApplyResources(Me.T40, "T40")
        Me.T40.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T40.Name = "T40"
        Me.ToolTip1.SetToolTip(Me.T40, resources.GetString("T40.ToolTip"))
        '
        'T39
        '
        resources.ApplyResources(Me.T39, "T39")
        Me.T39.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T39.Name = "T39"
        Me.ToolTip1.SetToolTip(Me.T39, resources.GetString("T39.ToolTip"))
        '
        'T38
        '
        resources.ApplyResources(Me.T38, "T38")
        Me.T38.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T38.Name = "T38"
        Me.ToolTip1.SetToolTip(Me.T38, resources.GetString("T38.ToolTip"))
        '
        'T37
        '
        resources.ApplyResources(Me.T37, "T37")
        Me.T37.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T37.Name = "T37"
        Me.ToolTip1.SetToolTip(Me.T37, resources.GetString("T37.ToolTip"))
        '
        'T36
        '
        resources.ApplyResources(Me.T36, "T36")
        Me.T36.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T36.Name = "T36"
        Me.ToolTip1.SetToolTip(Me.T36, resources.GetString("T36.ToolTip"))
        '
        'Y7
        '
        resources.ApplyResources(Me.Y7, "Y7")
        Me.Y7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Y7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Y7.ForeColor = System.Drawing.Color.Blue
        Me.Y7.Name = "Y7"
        Me.ToolTip1.SetToolTip(Me.Y7, resources.GetString("Y7.ToolTip"))
        '
        'Y6
        '
        resources.ApplyResources(Me.Y6, "Y6")
        Me.Y6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Y6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Y6.Name = "Y6"
        Me.ToolTip1.SetToolTip(Me.Y6, resources.GetString("Y6.ToolTip"))
        '
        'Y5
        '
        resources.ApplyResources(Me.Y5, "Y5")
        Me.Y5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Y5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Y5.Name = "Y5"
        Me.ToolTip1.SetToolTip(Me.Y5, resources.GetString("Y5.ToolTip"))
        '
        'Y4
        '
        resources.ApplyResources(Me.Y4, "Y4")
        Me.Y4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Y4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Y4.Name = "Y4"
        Me.ToolTip1.SetToolTip(Me.Y4, resources.GetString("Y4.ToolTip"))
        '
        'Y3
        '
        resources.ApplyResources(Me.Y3, "Y3")
        Me.Y3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Y3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Y3.Name = "Y3"
        Me.ToolTip1.SetToolTip(Me.Y3, resources.GetString("Y3.ToolTip"))
        '
        'Y2
        '
        resources.ApplyResources(Me.Y2, "Y2")
        Me.Y2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Y2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Y2.Name = "Y2"
        Me.ToolTip1.SetToolTip(Me.Y2, resources.GetString("Y2.ToolTip"))
        '
        'Y1
        '
        resources.ApplyResources(Me.Y1, "Y1")
        Me.Y1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Y1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Y1.ForeColor = System.Drawing.Color.Red
        Me.Y1.Name = "Y1"
        Me.ToolTip1.SetToolTip(Me.Y1, resources.GetString("Y1.ToolTip"))
        '
        'pnCalender
        '
        resources.ApplyResources(Me.pnCalender, "pnCalender")
        Me.pnCalender.Controls.Add(Me.CmdNext)
        Me.pnCalender.Controls.Add(Me.Label2)
        Me.pnCalender.Controls.Add(Me.cmdPrev)
        Me.pnCalender.Controls.Add(Me.年)
        Me.pnCalender.Controls.Add(Me.T41)
        Me.pnCalender.Controls.Add(Me.lbl月)
        Me.pnCalender.Controls.Add(Me.Y7)
        Me.pnCalender.Controls.Add(Me.月)
        Me.pnCalender.Controls.Add(Me.D1)
        Me.pnCalender.Controls.Add(Me.lbl年)
        Me.pnCalender.Controls.Add(Me.Y6)
        Me.pnCalender.Controls.Add(Me.D2)
        Me.pnCalender.Controls.Add(Me.Y5)
        Me.pnCalender.Controls.Add(Me.D3)
        Me.pnCalender.Controls.Add(Me.Y4)
        Me.pnCalender.Controls.Add(Me.D4)
        Me.pnCalender.Controls.Add(Me.Y3)
        Me.pnCalender.Controls.Add(Me.D5)
        Me.pnCalender.Controls.Add(Me.Y2)
        Me.pnCalender.Controls.Add(Me.D6)
        Me.pnCalender.Controls.Add(Me.Y1)
        Me.pnCalender.Controls.Add(Me.D7)
        Me.pnCalender.Controls.Add(Me.T42)
        Me.pnCalender.Controls.Add(Me.D8)
        Me.pnCalender.Controls.Add(Me.D9)
        Me.pnCalender.Controls.Add(Me.T40)
        Me.pnCalender.Controls.Add(Me.D10)
        Me.pnCalender.Controls.Add(Me.T39)
        Me.pnCalender.Controls.Add(Me.D11)
        Me.pnCalender.Controls.Add(Me.T38)
        Me.pnCalender.Controls.Add(Me.D12)
        Me.pnCalender.Controls.Add(Me.T37)
        Me.pnCalender.Controls.Add(Me.D13)
        Me.pnCalender.Controls.Add(Me.T36)
        Me.pnCalender.Controls.Add(Me.D14)
        Me.pnCalender.Controls.Add(Me.T35)
        Me.pnCalender.Controls.Add(Me.D15)
        Me.pnCalender.Controls.Add(Me.T34)
        Me.pnCalender.Controls.Add(Me.D16)
        Me.pnCalender.Controls.Add(Me.T33)
        Me.pnCalender.Controls.Add(Me.D17)
        Me.pnCalender.Controls.Add(Me.T32)
        Me.pnCalender.Controls.Add(Me.D18)
        Me.pnCalender.Controls.Add(Me.T31)
        Me.pnCalender.Controls.Add(Me.D19)
        Me.pnCalender.Controls.Add(Me.T30)
        Me.pnCalender.Controls.Add(Me.D20)
        Me.pnCalender.Controls.Add(Me.T29)
        Me.pnCalender.Controls.Add(Me.D21)
        Me.pnCalender.Controls.Add(Me.T28)
        Me.pnCalender.Controls.Add(Me.D22)
        Me.pnCalender.Controls.Add(Me.T27)
        Me.pnCalender.Controls.Add(Me.D23)
        Me.pnCalender.Controls.Add(Me.T26)
        Me.pnCalender.Controls.Add(Me.D24)
        Me.pnCalender.Controls.Add(Me.T25)
        Me.pnCalender.Controls.Add(Me.D25)
        Me.pnCalender.Controls.Add(Me.T24)
        Me.pnCalender.Controls.Add(Me.D26)
        Me.pnCalender.Controls.Add(Me.T23)
        Me.pnCalender.Controls.Add(Me.D27)
        Me.pnCalender.Controls.Add(Me.T22)
        Me.pnCalender.Controls.Add(Me.D28)
        Me.pnCalender.Controls.Add(Me.T21)
        Me.pnCalender.Controls.Add(Me.D29)
        Me.pnCalender.Controls.Add(Me.T20)
        Me.pnCalender.Controls.Add(Me.D30)
        Me.pnCalender.Controls.Add(Me.T19)
        Me.pnCalender.Controls.Add(Me.D31)
        Me.pnCalender.Controls.Add(Me.T18)
        Me.pnCalender.Controls.Add(Me.D32)
        Me.pnCalender.Controls.Add(Me.T17)
        Me.pnCalender.Controls.Add(Me.D33)
        Me.pnCalender.Controls.Add(Me.T16)
        Me.pnCalender.Controls.Add(Me.D34)
        Me.pnCalender.Controls.Add(Me.T15)
        Me.pnCalender.Controls.Add(Me.D35)
        Me.pnCalender.Controls.Add(Me.T14)
        Me.pnCalender.Controls.Add(Me.D36)
        Me.pnCalender.Controls.Add(Me.T13)
        Me.pnCalender.Controls.Add(Me.D37)
        Me.pnCalender.Controls.Add(Me.T12)
        Me.pnCalender.Controls.Add(Me.D38)
        Me.pnCalender.Controls.Add(Me.T11)
        Me.pnCalender.Controls.Add(Me.D39)
        Me.pnCalender.Controls.Add(Me.T10)
        Me.pnCalender.Controls.Add(Me.D40)
        Me.pnCalender.Controls.Add(Me.T9)
        Me.pnCalender.Controls.Add(Me.D41)
        Me.pnCalender.Controls.Add(Me.T8)
        Me.pnCalender.Controls.Add(Me.D42)
        Me.pnCalender.Controls.Add(Me.T7)
        Me.pnCalender.Controls.Add(Me.T1)
        Me.pnCalender.Controls.Add(Me.T6)
        Me.pnCalender.Controls.Add(Me.T2)
        Me.pnCalender.Controls.Add(Me.T5)
        Me.pnCalender.Controls.Add(Me.T3)
        Me.pnCalender.Controls.Add(Me.T4)
        Me.pnCalender.Name = "pnCalender"
        Me.ToolTip1.SetToolTip(Me.pnCalender, resources.GetString("pnCalender.ToolTip"))
        '
        'CmdNext
        '
        resources.ApplyResources(Me.CmdNext, "CmdNext")
        Me.CmdNext.Name = "CmdNext"
        Me.ToolTip1.SetToolTip(Me.CmdNext, resources.GetString("CmdNext.ToolTip"))
        Me.CmdNext.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'cmdPrev
        '
        resources.ApplyResources(Me.cmdPrev, "cmdPrev")
        Me.cmdPrev.Name = "cmdPrev"
        Me.ToolTip1.SetToolTip(Me.cmdPrev, resources.GetString("cmdPrev.ToolTip"))
        Me.cmdPrev.UseVisualStyleBackColor = True
        '
        '年
        '
        resources.ApplyResources(Me.年, "年")
        Me.年.Name = "年"
        Me.年.ReadOnly = True
        Me.年.TabStop = False
        Me.ToolTip1.SetToolTip(Me.年, resources.GetString("年.ToolTip"))
        '
        'lbl月
        '
        resources.ApplyResources(Me.lbl月, "lbl月")
        Me.lbl月.ForeColor = System.Drawing.Color.White
        Me.lbl月.Name = "lbl月"
        Me.ToolTip1.SetToolTip(Me.lbl月, resources.GetString("lbl月.ToolTip"))
        '
        '月
        '
        resources.ApplyResources(Me.月, "月")
        Me.月.Name = "月"
        Me.月.ReadOnly = True
        Me.月.TabStop = False
        Me.ToolTip1.SetToolTip(Me.月, resources.GetString("月.ToolTip"))
        '
        'lbl年
        '
        resources.ApplyResources(Me.lbl年, "lbl年")
        Me.lbl年.ForeColor = System.Drawing.Color.White
        Me.lbl年.Name = "lbl年"
        Me.ToolTip1.SetToolTip(Me.lbl年, resources.GetString("lbl年.ToolTip"))
        '
        'Context学習計画タスク
        '
        resources.ApplyResources(Me.Context学習計画タスク, "Context学習計画タスク")
        Me.Context学習計画タスク.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu学習計画タスク追加, Me.menu学習計画タスク削除, Me.menu学習計画タスクすべて削除, Me.menu学習計画タスク期日移動})
        Me.Context学習計画タスク.Name = "Context学習計画タスク"
        Me.ToolTip1.SetToolTip(Me.Context学習計画タスク, resources.GetString("Context学習計画タスク.ToolTip"))
        '
        'menu学習計画タスク追加
        '
        resources.ApplyResources(Me.menu学習計画タスク追加, "menu学習計画タスク追加")
        Me.menu学習計画タスク追加.Name = "menu学習計画タスク追加"
        '
        'menu学習計画タスク削除
        '
        resources.ApplyResources(Me.menu学習計画タスク削除, "menu学習計画タスク削除")
        Me.menu学習計画タスク削除.Name = "menu学習計画タスク削除"
        '
        'menu学習計画タスクすべて削除
        '
        resources.ApplyResources(Me.menu学習計画タスクすべて削除, "menu学習計画タスクすべて削除")
        Me.menu学習計画タスクすべて削除.Name = "menu学習計画タスクすべて削除"
        '
        'menu学習計画タスク期日移動
        '
        resources.ApplyResources(Me.menu学習計画タスク期日移動, "menu学習計画タスク期日移動")
        Me.menu学習計画タスク期日移動.Name = "menu学習計画タスク期日移動"
        '
        'pnカレンダー一覧
        '
        resources.ApplyResources(Me.pnカレンダー一覧, "pnカレンダー一覧")
        Me.pnカレンダー一覧.Controls.Add(Me.pnCalender)
        Me.pnカレンダー一覧.Controls.Add(Me.Panel7)
        Me.pnカレンダー一覧.Name = "pnカレンダー一覧"
        Me.ToolTip1.SetToolTip(Me.pnカレンダー一覧, resources.GetString("pnカレンダー一覧.ToolTip"))
        '
        'Panel7
        '
        resources.ApplyResources(Me.Panel7, "Panel7")
        Me.Panel7.Controls.Add(Me.lblスケジュール)
        Me.Panel7.Name = "Panel7"
        Me.ToolTip1.SetToolTip(Me.Panel7, resources.GetString("Panel7.ToolTip"))
        '
        'lblスケジュール
        '
        resources.ApplyResources(Me.lblスケジュール, "lblスケジュール")
        Me.lblスケジュール.Name = "lblスケジュール"
        Me.ToolTip1.SetToolTip(Me.lblスケジュール, resources.GetString("lblスケジュール.ToolTip"))
        '
        'ContextT
        '
        resources.ApplyResources(Me.ContextT, "ContextT")
        Me.ContextT.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuT追加, Me.menuTすべて削除, Me.menuTすべて期日移動})
        Me.ContextT.Name = "ContextT"
        Me.ToolTip1.SetToolTip(Me.ContextT, resources.GetString("ContextT.ToolTip"))
        '
        'menuT追加
        '
        resources.ApplyResources(Me.menuT追加, "menuT追加")
        Me.menuT追加.Name = "menuT追加"
        '
        'menuTすべて削除
        '
        resources.ApplyResources(Me.menuTすべて削除, "menuTすべて削除")
        Me.menuTすべて削除.Name = "menuTすべて削除"
        '
        'menuTすべて期日移動
        '
        resources.ApplyResources(Me.menuTすべて期日移動, "menuTすべて期日移動")
        Me.menuTすべて期日移動.Name = "menuTすべて期日移動"
        '
        'ps学習計画
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.pnカレンダー一覧)
        Me.Name = "ps学習計画"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Context学習計画.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.pn科目タスク.ResumeLayout(False)
        Me.pn科目タスク.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.pnCalender.ResumeLayout(False)
        Me.pnCalender.PerformLayout()
        Me.Context学習計画タスク.ResumeLayout(False)
        Me.pnカレンダー一覧.ResumeLayout(False)
        Me.pnカレンダー一覧.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.ContextT.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
