Partial Class frm_Index
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Index))
        Me.PanelB = New System.Windows.Forms.Panel()
        Me.txt問題文 = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.llbl動画 = New System.Windows.Forms.LinkLabel()
        Me.llbl解説 = New System.Windows.Forms.LinkLabel()
        Me.PanelBB = New System.Windows.Forms.Panel()
        Me.ボタンパネル = New System.Windows.Forms.Panel()
        Me.btnツール = New System.Windows.Forms.Button()
        Me.btn終了 = New System.Windows.Forms.Button()
        Me.btn学習開始 = New System.Windows.Forms.Button()
        Me.msgメイン = New System.Windows.Forms.Label()
        Me.PanelU = New System.Windows.Forms.Panel()
        Me.lblCAL情報 = New System.Windows.Forms.Label()
        Me.lblクリアスター = New System.Windows.Forms.Label()
        Me.Logo = New System.Windows.Forms.PictureBox()
        Me.pn習熟度バー = New System.Windows.Forms.Panel()
        Me.習熟度バー = New System.Windows.Forms.PictureBox()
        Me.llblランキング = New System.Windows.Forms.LinkLabel()
        Me.llblポイントについて = New System.Windows.Forms.LinkLabel()
        Me.llbl学習計画 = New System.Windows.Forms.LinkLabel()
        Me.rtxtLearningInfomation = New System.Windows.Forms.RichTextBox()
        Me.lbl学習モード = New System.Windows.Forms.Label()
        Me.btnFinish = New System.Windows.Forms.Button()
        Me.btnGO = New System.Windows.Forms.Button()
        Me.cmb学習モード = New System.Windows.Forms.ComboBox()
        Me.myListView = New System.Windows.Forms.ListView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl問題ありません = New System.Windows.Forms.Label()
        Me.タイトル = New System.Windows.Forms.Label()
        Me.contextツール = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu学習情報リセット = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習情報リセット_習熟度 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習情報リセット_ふせん = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習情報リセット_コメント = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuナレローへのフィードバック = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習内容を出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu解説の印刷 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu指導書の印刷 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuスタッフ専用 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題作成 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題作成問題ID指定しない = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題作成問題ID指定する = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題削除ローカル = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題削除クラウド = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu問題出題しない = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題出題する = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題学習内容 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題学習分野 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題表示順 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu問題出力する = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu問題インポート = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuQuestionDataをアップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuQuestionDataをダウンロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu解説ビルダ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu解説ビルダ編集 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu解説ビルダアップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習分野ビルダ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習分野ビルダ編集 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習分野ビルダアップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu完成例ビルダ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu完成例ビルダ_保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu完成例ビルダ_開く = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu完成例ビルダ_削除ローカル = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu完成例ビルダ_アップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu試験ビルダ = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu一括アップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu一括削除ローカル = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu一括削除クラウド = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuデモWebページ作成 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuデモCss作成 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu判定検査_正解 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu判定検査_不正解 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu判定検査_検査結果出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu解説解答例出力スタッフ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu解答例出力スタッフ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu作業表出力スタッフ = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu応募スクール登録 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu応募スクール表示 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sep応募スクール = New System.Windows.Forms.ToolStripSeparator()
        Me.menu習熟度を個別に変更 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLearningItemsビルダ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCSV出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuダイレクトリンク出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.contextListView = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu問題文 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu動画 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu解説 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuコメント = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習開始 = New System.Windows.Forms.ToolStripMenuItem()
        Me.contextListViewSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.menuスタッフ専用lv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題lv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題作成lv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題作成問題ID指定しないlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題作成問題ID指定するlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題削除lv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題を削除ローカルlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題を削除クラウドlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu問題出題しないlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題出題するlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題学習内容lv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題学習分野lv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題表示順lv = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu問題出力するlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu問題をインポートlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuQuestionDataをアップロードlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuQuestionDataをダウンロードlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu解説ビルダlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu解説ビルダ編集lv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu解説ビルダアップロードlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習分野ビルダlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習分野ビルダ編集lv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習分野ビルダアップロードlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu完成例ビルダlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu完成例ビルダ_保存lv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu完成例ビルダ_開くlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu完成例ビルダ_削除ローカルlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu完成例ビルダ_アップロードlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu試験ビルダlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu一括アップロードlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu一括削除ローカルlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu一括削除クラウドlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuデモWebページ作成lv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuデモCss作成lv = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu応募スクール登録lv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu応募スクール表示lv = New System.Windows.Forms.ToolStripMenuItem()
        Me.sep応募スクールlv = New System.Windows.Forms.ToolStripSeparator()
        Me.menu習熟度を個別に変更lv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuダイレクトリンク出力lv = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuリストをCSV出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.menu問題インポート_複数 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題インポート_複数lv = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelB.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.PanelBB.SuspendLayout()
        Me.ボタンパネル.SuspendLayout()
        Me.PanelU.SuspendLayout()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn習熟度バー.SuspendLayout()
        CType(Me.習熟度バー, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contextツール.SuspendLayout()
        Me.contextListView.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelB
        '
        Me.PanelB.Controls.Add(Me.txt問題文)
        Me.PanelB.Controls.Add(Me.Panel4)
        Me.PanelB.Controls.Add(Me.PanelBB)
        resources.ApplyResources(Me.PanelB, "PanelB")
        Me.PanelB.Name = "PanelB"
        '
        'txt問題文
        '
        Me.txt問題文.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.txt問題文, "txt問題文")
        Me.txt問題文.Name = "txt問題文"
        Me.txt問題文.ReadOnly = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.llbl動画)
        Me.Panel4.Controls.Add(Me.llbl解説)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'llbl動画
        '
        resources.ApplyResources(Me.llbl動画, "llbl動画")
        Me.llbl動画.Name = "llbl動画"
        Me.llbl動画.TabStop = True
        '
        'llbl解説
        '
        resources.ApplyResources(Me.llbl解説, "llbl解説")
        Me.llbl解説.Name = "llbl解説"
        Me.llbl解説.TabStop = True
        '
        'PanelBB
        '
        Me.PanelBB.Controls.Add(Me.ボタンパネル)
        resources.ApplyResources(Me.PanelBB, "PanelBB")
        Me.PanelBB.Name = "PanelBB"
        '
        'ボタンパネル
        '
        Me.ボタンパネル.Controls.Add(Me.btnツール)
        Me.ボタンパネル.Controls.Add(Me.btn終了)
        Me.ボタンパネル.Controls.Add(Me.btn学習開始)
        resources.ApplyResources(Me.ボタンパネル, "ボタンパネル")
        Me.ボタンパネル.Name = "ボタンパネル"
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
        'btn終了
        '
        Me.btn終了.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn終了, "btn終了")
        Me.btn終了.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn終了.Name = "btn終了"
        Me.btn終了.TabStop = False
        Me.btn終了.UseVisualStyleBackColor = True
        '
        'btn学習開始
        '
        Me.btn学習開始.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn学習開始, "btn学習開始")
        Me.btn学習開始.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn学習開始.Name = "btn学習開始"
        Me.btn学習開始.TabStop = False
        Me.btn学習開始.UseVisualStyleBackColor = True
        '
        'msgメイン
        '
        resources.ApplyResources(Me.msgメイン, "msgメイン")
        Me.msgメイン.ForeColor = System.Drawing.Color.Navy
        Me.msgメイン.Name = "msgメイン"
        '
        'PanelU
        '
        Me.PanelU.Controls.Add(Me.lblCAL情報)
        Me.PanelU.Controls.Add(Me.lblクリアスター)
        Me.PanelU.Controls.Add(Me.Logo)
        Me.PanelU.Controls.Add(Me.pn習熟度バー)
        Me.PanelU.Controls.Add(Me.llblランキング)
        Me.PanelU.Controls.Add(Me.llblポイントについて)
        Me.PanelU.Controls.Add(Me.llbl学習計画)
        Me.PanelU.Controls.Add(Me.rtxtLearningInfomation)
        Me.PanelU.Controls.Add(Me.lbl学習モード)
        Me.PanelU.Controls.Add(Me.btnFinish)
        Me.PanelU.Controls.Add(Me.btnGO)
        Me.PanelU.Controls.Add(Me.cmb学習モード)
        Me.PanelU.Controls.Add(Me.msgメイン)
        resources.ApplyResources(Me.PanelU, "PanelU")
        Me.PanelU.Name = "PanelU"
        '
        'lblCAL情報
        '
        resources.ApplyResources(Me.lblCAL情報, "lblCAL情報")
        Me.lblCAL情報.ForeColor = System.Drawing.Color.Navy
        Me.lblCAL情報.Name = "lblCAL情報"
        Me.lblCAL情報.Tag = ""
        '
        'lblクリアスター
        '
        resources.ApplyResources(Me.lblクリアスター, "lblクリアスター")
        Me.lblクリアスター.Name = "lblクリアスター"
        '
        'Logo
        '
        resources.ApplyResources(Me.Logo, "Logo")
        Me.Logo.Name = "Logo"
        Me.Logo.TabStop = False
        '
        'pn習熟度バー
        '
        resources.ApplyResources(Me.pn習熟度バー, "pn習熟度バー")
        Me.pn習熟度バー.Controls.Add(Me.習熟度バー)
        Me.pn習熟度バー.Name = "pn習熟度バー"
        '
        '習熟度バー
        '
        Me.習熟度バー.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.習熟度バー, "習熟度バー")
        Me.習熟度バー.Name = "習熟度バー"
        Me.習熟度バー.TabStop = False
        '
        'llblランキング
        '
        resources.ApplyResources(Me.llblランキング, "llblランキング")
        Me.llblランキング.Name = "llblランキング"
        Me.llblランキング.TabStop = True
        '
        'llblポイントについて
        '
        resources.ApplyResources(Me.llblポイントについて, "llblポイントについて")
        Me.llblポイントについて.Name = "llblポイントについて"
        Me.llblポイントについて.TabStop = True
        '
        'llbl学習計画
        '
        resources.ApplyResources(Me.llbl学習計画, "llbl学習計画")
        Me.llbl学習計画.Name = "llbl学習計画"
        Me.llbl学習計画.TabStop = True
        '
        'rtxtLearningInfomation
        '
        resources.ApplyResources(Me.rtxtLearningInfomation, "rtxtLearningInfomation")
        Me.rtxtLearningInfomation.Name = "rtxtLearningInfomation"
        Me.rtxtLearningInfomation.ReadOnly = True
        '
        'lbl学習モード
        '
        resources.ApplyResources(Me.lbl学習モード, "lbl学習モード")
        Me.lbl学習モード.ForeColor = System.Drawing.Color.Navy
        Me.lbl学習モード.Name = "lbl学習モード"
        Me.lbl学習モード.Tag = ""
        '
        'btnFinish
        '
        Me.btnFinish.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnFinish, "btnFinish")
        Me.btnFinish.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.TabStop = False
        Me.btnFinish.UseVisualStyleBackColor = True
        '
        'btnGO
        '
        resources.ApplyResources(Me.btnGO, "btnGO")
        Me.btnGO.Name = "btnGO"
        Me.btnGO.UseVisualStyleBackColor = True
        '
        'cmb学習モード
        '
        Me.cmb学習モード.FormattingEnabled = True
        resources.ApplyResources(Me.cmb学習モード, "cmb学習モード")
        Me.cmb学習モード.Name = "cmb学習モード"
        Me.ToolTip1.SetToolTip(Me.cmb学習モード, resources.GetString("cmb学習モード.ToolTip"))
        '
        'myListView
        '
        Me.myListView.BackgroundImageTiled = True
        Me.myListView.CheckBoxes = True
        resources.ApplyResources(Me.myListView, "myListView")
        Me.myListView.FullRowSelect = True
        Me.myListView.GridLines = True
        Me.myListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.myListView.HideSelection = False
        Me.myListView.MultiSelect = False
        Me.myListView.Name = "myListView"
        Me.myListView.ShowItemToolTips = True
        Me.myListView.UseCompatibleStateImageBehavior = False
        Me.myListView.View = System.Windows.Forms.View.Details
        '
        'lbl問題ありません
        '
        resources.ApplyResources(Me.lbl問題ありません, "lbl問題ありません")
        Me.lbl問題ありません.Name = "lbl問題ありません"
        '
        'タイトル
        '
        resources.ApplyResources(Me.タイトル, "タイトル")
        Me.タイトル.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.タイトル.Name = "タイトル"
        '
        'contextツール
        '
        Me.contextツール.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.contextツール.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu学習情報リセット, Me.ToolStripSeparator4, Me.menuナレローへのフィードバック, Me.menu学習内容を出力, Me.menu解説の印刷, Me.menu指導書の印刷, Me.menuスタッフ専用})
        Me.contextツール.Name = "contextツール"
        resources.ApplyResources(Me.contextツール, "contextツール")
        '
        'menu学習情報リセット
        '
        Me.menu学習情報リセット.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu学習情報リセット_習熟度, Me.menu学習情報リセット_ふせん, Me.menu学習情報リセット_コメント})
        Me.menu学習情報リセット.Name = "menu学習情報リセット"
        resources.ApplyResources(Me.menu学習情報リセット, "menu学習情報リセット")
        '
        'menu学習情報リセット_習熟度
        '
        Me.menu学習情報リセット_習熟度.Name = "menu学習情報リセット_習熟度"
        resources.ApplyResources(Me.menu学習情報リセット_習熟度, "menu学習情報リセット_習熟度")
        '
        'menu学習情報リセット_ふせん
        '
        Me.menu学習情報リセット_ふせん.Name = "menu学習情報リセット_ふせん"
        resources.ApplyResources(Me.menu学習情報リセット_ふせん, "menu学習情報リセット_ふせん")
        '
        'menu学習情報リセット_コメント
        '
        Me.menu学習情報リセット_コメント.Name = "menu学習情報リセット_コメント"
        resources.ApplyResources(Me.menu学習情報リセット_コメント, "menu学習情報リセット_コメント")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'menuナレローへのフィードバック
        '
        Me.menuナレローへのフィードバック.Name = "menuナレローへのフィードバック"
        resources.ApplyResources(Me.menuナレローへのフィードバック, "menuナレローへのフィードバック")
        '
        'menu学習内容を出力
        '
        Me.menu学習内容を出力.Name = "menu学習内容を出力"
        resources.ApplyResources(Me.menu学習内容を出力, "menu学習内容を出力")
        '
        'menu解説の印刷
        '
        Me.menu解説の印刷.Name = "menu解説の印刷"
        resources.ApplyResources(Me.menu解説の印刷, "menu解説の印刷")
        '
        'menu指導書の印刷
        '
        Me.menu指導書の印刷.Name = "menu指導書の印刷"
        resources.ApplyResources(Me.menu指導書の印刷, "menu指導書の印刷")
        '
        'menuスタッフ専用
        '
        Me.menuスタッフ専用.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu問題, Me.menu解説ビルダ, Me.menu学習分野ビルダ, Me.menu完成例ビルダ, Me.menu試験ビルダ, Me.ToolStripSeparator8, Me.menu一括アップロード, Me.menu一括削除ローカル, Me.menu一括削除クラウド, Me.ToolStripSeparator10, Me.menuデモWebページ作成, Me.menuデモCss作成, Me.ToolStripSeparator12, Me.menu判定検査_正解, Me.menu判定検査_不正解, Me.menu判定検査_検査結果出力, Me.ToolStripSeparator1, Me.menu解説解答例出力スタッフ, Me.menu解答例出力スタッフ, Me.menu作業表出力スタッフ, Me.ToolStripSeparator5, Me.menu応募スクール登録, Me.menu応募スクール表示, Me.sep応募スクール, Me.menu習熟度を個別に変更, Me.menuLearningItemsビルダ, Me.menuCSV出力, Me.menuダイレクトリンク出力})
        Me.menuスタッフ専用.Name = "menuスタッフ専用"
        resources.ApplyResources(Me.menuスタッフ専用, "menuスタッフ専用")
        '
        'menu問題
        '
        Me.menu問題.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu問題作成, Me.menu問題削除, Me.ToolStripSeparator9, Me.menu問題出題しない, Me.menu問題出題する, Me.menu問題学習内容, Me.menu問題学習分野, Me.menu問題表示順, Me.ToolStripSeparator2, Me.menu問題出力する, Me.ToolStripSeparator13, Me.menu問題インポート, Me.menu問題インポート_複数, Me.ToolStripSeparator3, Me.menuQuestionDataをアップロード, Me.menuQuestionDataをダウンロード})
        Me.menu問題.Name = "menu問題"
        resources.ApplyResources(Me.menu問題, "menu問題")
        '
        'menu問題作成
        '
        Me.menu問題作成.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu問題作成問題ID指定しない, Me.menu問題作成問題ID指定する})
        Me.menu問題作成.Name = "menu問題作成"
        resources.ApplyResources(Me.menu問題作成, "menu問題作成")
        '
        'menu問題作成問題ID指定しない
        '
        Me.menu問題作成問題ID指定しない.Name = "menu問題作成問題ID指定しない"
        resources.ApplyResources(Me.menu問題作成問題ID指定しない, "menu問題作成問題ID指定しない")
        '
        'menu問題作成問題ID指定する
        '
        Me.menu問題作成問題ID指定する.Name = "menu問題作成問題ID指定する"
        resources.ApplyResources(Me.menu問題作成問題ID指定する, "menu問題作成問題ID指定する")
        '
        'menu問題削除
        '
        Me.menu問題削除.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu問題削除ローカル, Me.menu問題削除クラウド})
        Me.menu問題削除.Name = "menu問題削除"
        resources.ApplyResources(Me.menu問題削除, "menu問題削除")
        '
        'menu問題削除ローカル
        '
        Me.menu問題削除ローカル.Name = "menu問題削除ローカル"
        resources.ApplyResources(Me.menu問題削除ローカル, "menu問題削除ローカル")
        '
        'menu問題削除クラウド
        '
        Me.menu問題削除クラウド.Name = "menu問題削除クラウド"
        resources.ApplyResources(Me.menu問題削除クラウド, "menu問題削除クラウド")
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'menu問題出題しない
        '
        Me.menu問題出題しない.Name = "menu問題出題しない"
        resources.ApplyResources(Me.menu問題出題しない, "menu問題出題しない")
        '
        'menu問題出題する
        '
        Me.menu問題出題する.Name = "menu問題出題する"
        resources.ApplyResources(Me.menu問題出題する, "menu問題出題する")
        '
        'menu問題学習内容
        '
        Me.menu問題学習内容.Name = "menu問題学習内容"
        resources.ApplyResources(Me.menu問題学習内容, "menu問題学習内容")
        '
        'menu問題学習分野
        '
        Me.menu問題学習分野.Name = "menu問題学習分野"
        resources.ApplyResources(Me.menu問題学習分野, "menu問題学習分野")
        '
        'menu問題表示順
        '
        Me.menu問題表示順.Name = "menu問題表示順"
        resources.ApplyResources(Me.menu問題表示順, "menu問題表示順")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'menu問題出力する
        '
        Me.menu問題出力する.Name = "menu問題出力する"
        resources.ApplyResources(Me.menu問題出力する, "menu問題出力する")
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        resources.ApplyResources(Me.ToolStripSeparator13, "ToolStripSeparator13")
        '
        'menu問題インポート
        '
        Me.menu問題インポート.Name = "menu問題インポート"
        resources.ApplyResources(Me.menu問題インポート, "menu問題インポート")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'menuQuestionDataをアップロード
        '
        Me.menuQuestionDataをアップロード.Name = "menuQuestionDataをアップロード"
        resources.ApplyResources(Me.menuQuestionDataをアップロード, "menuQuestionDataをアップロード")
        '
        'menuQuestionDataをダウンロード
        '
        Me.menuQuestionDataをダウンロード.Name = "menuQuestionDataをダウンロード"
        resources.ApplyResources(Me.menuQuestionDataをダウンロード, "menuQuestionDataをダウンロード")
        '
        'menu解説ビルダ
        '
        Me.menu解説ビルダ.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu解説ビルダ編集, Me.menu解説ビルダアップロード})
        Me.menu解説ビルダ.Name = "menu解説ビルダ"
        resources.ApplyResources(Me.menu解説ビルダ, "menu解説ビルダ")
        '
        'menu解説ビルダ編集
        '
        Me.menu解説ビルダ編集.Name = "menu解説ビルダ編集"
        resources.ApplyResources(Me.menu解説ビルダ編集, "menu解説ビルダ編集")
        '
        'menu解説ビルダアップロード
        '
        Me.menu解説ビルダアップロード.Name = "menu解説ビルダアップロード"
        resources.ApplyResources(Me.menu解説ビルダアップロード, "menu解説ビルダアップロード")
        '
        'menu学習分野ビルダ
        '
        Me.menu学習分野ビルダ.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu学習分野ビルダ編集, Me.menu学習分野ビルダアップロード})
        Me.menu学習分野ビルダ.Name = "menu学習分野ビルダ"
        resources.ApplyResources(Me.menu学習分野ビルダ, "menu学習分野ビルダ")
        '
        'menu学習分野ビルダ編集
        '
        Me.menu学習分野ビルダ編集.Name = "menu学習分野ビルダ編集"
        resources.ApplyResources(Me.menu学習分野ビルダ編集, "menu学習分野ビルダ編集")
        '
        'menu学習分野ビルダアップロード
        '
        Me.menu学習分野ビルダアップロード.Name = "menu学習分野ビルダアップロード"
        resources.ApplyResources(Me.menu学習分野ビルダアップロード, "menu学習分野ビルダアップロード")
        '
        'menu完成例ビルダ
        '
        Me.menu完成例ビルダ.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu完成例ビルダ_保存, Me.menu完成例ビルダ_開く, Me.menu完成例ビルダ_削除ローカル, Me.menu完成例ビルダ_アップロード})
        Me.menu完成例ビルダ.Name = "menu完成例ビルダ"
        resources.ApplyResources(Me.menu完成例ビルダ, "menu完成例ビルダ")
        '
        'menu完成例ビルダ_保存
        '
        Me.menu完成例ビルダ_保存.Name = "menu完成例ビルダ_保存"
        resources.ApplyResources(Me.menu完成例ビルダ_保存, "menu完成例ビルダ_保存")
        '
        'menu完成例ビルダ_開く
        '
        Me.menu完成例ビルダ_開く.Name = "menu完成例ビルダ_開く"
        resources.ApplyResources(Me.menu完成例ビルダ_開く, "menu完成例ビルダ_開く")
        '
        'menu完成例ビルダ_削除ローカル
        '
        Me.menu完成例ビルダ_削除ローカル.Name = "menu完成例ビルダ_削除ローカル"
        resources.ApplyResources(Me.menu完成例ビルダ_削除ローカル, "menu完成例ビルダ_削除ローカル")
        '
        'menu完成例ビルダ_アップロード
        '
        Me.menu完成例ビルダ_アップロード.Name = "menu完成例ビルダ_アップロード"
        resources.ApplyResources(Me.menu完成例ビルダ_アップロード, "menu完成例ビルダ_アップロード")
        '
        'menu試験ビルダ
        '
        Me.menu試験ビルダ.Name = "menu試験ビルダ"
        resources.ApplyResources(Me.menu試験ビルダ, "menu試験ビルダ")
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'menu一括アップロード
        '
        Me.menu一括アップロード.Name = "menu一括アップロード"
        resources.ApplyResources(Me.menu一括アップロード, "menu一括アップロード")
        '
        'menu一括削除ローカル
        '
        Me.menu一括削除ローカル.Name = "menu一括削除ローカル"
        resources.ApplyResources(Me.menu一括削除ローカル, "menu一括削除ローカル")
        '
        'menu一括削除クラウド
        '
        Me.menu一括削除クラウド.Name = "menu一括削除クラウド"
        resources.ApplyResources(Me.menu一括削除クラウド, "menu一括削除クラウド")
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'menuデモWebページ作成
        '
        Me.menuデモWebページ作成.Name = "menuデモWebページ作成"
        resources.ApplyResources(Me.menuデモWebページ作成, "menuデモWebページ作成")
        '
        'menuデモCss作成
        '
        Me.menuデモCss作成.Name = "menuデモCss作成"
        resources.ApplyResources(Me.menuデモCss作成, "menuデモCss作成")
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        '
        'menu判定検査_正解
        '
        Me.menu判定検査_正解.Name = "menu判定検査_正解"
        resources.ApplyResources(Me.menu判定検査_正解, "menu判定検査_正解")
        '
        'menu判定検査_不正解
        '
        Me.menu判定検査_不正解.Name = "menu判定検査_不正解"
        resources.ApplyResources(Me.menu判定検査_不正解, "menu判定検査_不正解")
        '
        'menu判定検査_検査結果出力
        '
        Me.menu判定検査_検査結果出力.Name = "menu判定検査_検査結果出力"
        resources.ApplyResources(Me.menu判定検査_検査結果出力, "menu判定検査_検査結果出力")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'menu解説解答例出力スタッフ
        '
        Me.menu解説解答例出力スタッフ.Name = "menu解説解答例出力スタッフ"
        resources.ApplyResources(Me.menu解説解答例出力スタッフ, "menu解説解答例出力スタッフ")
        '
        'menu解答例出力スタッフ
        '
        Me.menu解答例出力スタッフ.Name = "menu解答例出力スタッフ"
        resources.ApplyResources(Me.menu解答例出力スタッフ, "menu解答例出力スタッフ")
        '
        'menu作業表出力スタッフ
        '
        Me.menu作業表出力スタッフ.Name = "menu作業表出力スタッフ"
        resources.ApplyResources(Me.menu作業表出力スタッフ, "menu作業表出力スタッフ")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'menu応募スクール登録
        '
        Me.menu応募スクール登録.Name = "menu応募スクール登録"
        resources.ApplyResources(Me.menu応募スクール登録, "menu応募スクール登録")
        '
        'menu応募スクール表示
        '
        Me.menu応募スクール表示.Name = "menu応募スクール表示"
        resources.ApplyResources(Me.menu応募スクール表示, "menu応募スクール表示")
        '
        'sep応募スクール
        '
        Me.sep応募スクール.Name = "sep応募スクール"
        resources.ApplyResources(Me.sep応募スクール, "sep応募スクール")
        '
        'menu習熟度を個別に変更
        '
        Me.menu習熟度を個別に変更.Name = "menu習熟度を個別に変更"
        resources.ApplyResources(Me.menu習熟度を個別に変更, "menu習熟度を個別に変更")
        '
        'menuLearningItemsビルダ
        '
        Me.menuLearningItemsビルダ.Name = "menuLearningItemsビルダ"
        resources.ApplyResources(Me.menuLearningItemsビルダ, "menuLearningItemsビルダ")
        '
        'menuCSV出力
        '
        Me.menuCSV出力.Name = "menuCSV出力"
        resources.ApplyResources(Me.menuCSV出力, "menuCSV出力")
        '
        'menuダイレクトリンク出力
        '
        Me.menuダイレクトリンク出力.Name = "menuダイレクトリンク出力"
        resources.ApplyResources(Me.menuダイレクトリンク出力, "menuダイレクトリンク出力")
        '
        'contextListView
        '
        Me.contextListView.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.contextListView.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu問題文, Me.menu動画, Me.menu解説, Me.menuコメント, Me.menu学習開始, Me.contextListViewSeparator, Me.menuスタッフ専用lv})
        Me.contextListView.Name = "contextListView"
        Me.contextListView.ShowImageMargin = False
        resources.ApplyResources(Me.contextListView, "contextListView")
        '
        'menu問題文
        '
        Me.menu問題文.Name = "menu問題文"
        resources.ApplyResources(Me.menu問題文, "menu問題文")
        '
        'menu動画
        '
        Me.menu動画.Name = "menu動画"
        resources.ApplyResources(Me.menu動画, "menu動画")
        '
        'menu解説
        '
        Me.menu解説.Name = "menu解説"
        resources.ApplyResources(Me.menu解説, "menu解説")
        '
        'menuコメント
        '
        Me.menuコメント.Name = "menuコメント"
        resources.ApplyResources(Me.menuコメント, "menuコメント")
        '
        'menu学習開始
        '
        Me.menu学習開始.Name = "menu学習開始"
        resources.ApplyResources(Me.menu学習開始, "menu学習開始")
        '
        'contextListViewSeparator
        '
        Me.contextListViewSeparator.Name = "contextListViewSeparator"
        resources.ApplyResources(Me.contextListViewSeparator, "contextListViewSeparator")
        '
        'menuスタッフ専用lv
        '
        Me.menuスタッフ専用lv.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu問題lv, Me.menu解説ビルダlv, Me.menu学習分野ビルダlv, Me.menu完成例ビルダlv, Me.menu試験ビルダlv, Me.ToolStripSeparator15, Me.menu一括アップロードlv, Me.menu一括削除ローカルlv, Me.menu一括削除クラウドlv, Me.ToolStripSeparator16, Me.menuデモWebページ作成lv, Me.menuデモCss作成lv, Me.ToolStripSeparator17, Me.menu応募スクール登録lv, Me.menu応募スクール表示lv, Me.sep応募スクールlv, Me.menu習熟度を個別に変更lv, Me.menuダイレクトリンク出力lv, Me.menuリストをCSV出力})
        Me.menuスタッフ専用lv.Name = "menuスタッフ専用lv"
        resources.ApplyResources(Me.menuスタッフ専用lv, "menuスタッフ専用lv")
        '
        'menu問題lv
        '
        Me.menu問題lv.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu問題作成lv, Me.menu問題削除lv, Me.ToolStripSeparator11, Me.menu問題出題しないlv, Me.menu問題出題するlv, Me.menu問題学習内容lv, Me.menu問題学習分野lv, Me.menu問題表示順lv, Me.ToolStripSeparator6, Me.menu問題出力するlv, Me.ToolStripSeparator14, Me.menu問題をインポートlv, Me.menu問題インポート_複数lv, Me.ToolStripSeparator7, Me.menuQuestionDataをアップロードlv, Me.menuQuestionDataをダウンロードlv})
        Me.menu問題lv.Name = "menu問題lv"
        resources.ApplyResources(Me.menu問題lv, "menu問題lv")
        '
        'menu問題作成lv
        '
        Me.menu問題作成lv.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu問題作成問題ID指定しないlv, Me.menu問題作成問題ID指定するlv})
        Me.menu問題作成lv.Name = "menu問題作成lv"
        resources.ApplyResources(Me.menu問題作成lv, "menu問題作成lv")
        '
        'menu問題作成問題ID指定しないlv
        '
        Me.menu問題作成問題ID指定しないlv.Name = "menu問題作成問題ID指定しないlv"
        resources.ApplyResources(Me.menu問題作成問題ID指定しないlv, "menu問題作成問題ID指定しないlv")
        '
        'menu問題作成問題ID指定するlv
        '
        Me.menu問題作成問題ID指定するlv.Name = "menu問題作成問題ID指定するlv"
        resources.ApplyResources(Me.menu問題作成問題ID指定するlv, "menu問題作成問題ID指定するlv")
        '
        'menu問題削除lv
        '
        Me.menu問題削除lv.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu問題を削除ローカルlv, Me.menu問題を削除クラウドlv})
        Me.menu問題削除lv.Name = "menu問題削除lv"
        resources.ApplyResources(Me.menu問題削除lv, "menu問題削除lv")
        '
        'menu問題を削除ローカルlv
        '
        Me.menu問題を削除ローカルlv.Name = "menu問題を削除ローカルlv"
        resources.ApplyResources(Me.menu問題を削除ローカルlv, "menu問題を削除ローカルlv")
        '
        'menu問題を削除クラウドlv
        '
        Me.menu問題を削除クラウドlv.Name = "menu問題を削除クラウドlv"
        resources.ApplyResources(Me.menu問題を削除クラウドlv, "menu問題を削除クラウドlv")
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        '
        'menu問題出題しないlv
        '
        Me.menu問題出題しないlv.Name = "menu問題出題しないlv"
        resources.ApplyResources(Me.menu問題出題しないlv, "menu問題出題しないlv")
        '
        'menu問題出題するlv
        '
        Me.menu問題出題するlv.Name = "menu問題出題するlv"
        resources.ApplyResources(Me.menu問題出題するlv, "menu問題出題するlv")
        '
        'menu問題学習内容lv
        '
        Me.menu問題学習内容lv.Name = "menu問題学習内容lv"
        resources.ApplyResources(Me.menu問題学習内容lv, "menu問題学習内容lv")
        '
        'menu問題学習分野lv
        '
        Me.menu問題学習分野lv.Name = "menu問題学習分野lv"
        resources.ApplyResources(Me.menu問題学習分野lv, "menu問題学習分野lv")
        '
        'menu問題表示順lv
        '
        Me.menu問題表示順lv.Name = "menu問題表示順lv"
        resources.ApplyResources(Me.menu問題表示順lv, "menu問題表示順lv")
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'menu問題出力するlv
        '
        Me.menu問題出力するlv.Name = "menu問題出力するlv"
        resources.ApplyResources(Me.menu問題出力するlv, "menu問題出力するlv")
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        resources.ApplyResources(Me.ToolStripSeparator14, "ToolStripSeparator14")
        '
        'menu問題をインポートlv
        '
        Me.menu問題をインポートlv.Name = "menu問題をインポートlv"
        resources.ApplyResources(Me.menu問題をインポートlv, "menu問題をインポートlv")
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'menuQuestionDataをアップロードlv
        '
        Me.menuQuestionDataをアップロードlv.Name = "menuQuestionDataをアップロードlv"
        resources.ApplyResources(Me.menuQuestionDataをアップロードlv, "menuQuestionDataをアップロードlv")
        '
        'menuQuestionDataをダウンロードlv
        '
        Me.menuQuestionDataをダウンロードlv.Name = "menuQuestionDataをダウンロードlv"
        resources.ApplyResources(Me.menuQuestionDataをダウンロードlv, "menuQuestionDataをダウンロードlv")
        '
        'menu解説ビルダlv
        '
        Me.menu解説ビルダlv.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu解説ビルダ編集lv, Me.menu解説ビルダアップロードlv})
        Me.menu解説ビルダlv.Name = "menu解説ビルダlv"
        resources.ApplyResources(Me.menu解説ビルダlv, "menu解説ビルダlv")
        '
        'menu解説ビルダ編集lv
        '
        Me.menu解説ビルダ編集lv.Name = "menu解説ビルダ編集lv"
        resources.ApplyResources(Me.menu解説ビルダ編集lv, "menu解説ビルダ編集lv")
        '
        'menu解説ビルダアップロードlv
        '
        Me.menu解説ビルダアップロードlv.Name = "menu解説ビルダアップロードlv"
        resources.ApplyResources(Me.menu解説ビルダアップロードlv, "menu解説ビルダアップロードlv")
        '
        'menu学習分野ビルダlv
        '
        Me.menu学習分野ビルダlv.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu学習分野ビルダ編集lv, Me.menu学習分野ビルダアップロードlv})
        Me.menu学習分野ビルダlv.Name = "menu学習分野ビルダlv"
        resources.ApplyResources(Me.menu学習分野ビルダlv, "menu学習分野ビルダlv")
        '
        'menu学習分野ビルダ編集lv
        '
        Me.menu学習分野ビルダ編集lv.Name = "menu学習分野ビルダ編集lv"
        resources.ApplyResources(Me.menu学習分野ビルダ編集lv, "menu学習分野ビルダ編集lv")
        '
        'menu学習分野ビルダアップロードlv
        '
        Me.menu学習分野ビルダアップロードlv.Name = "menu学習分野ビルダアップロードlv"
        resources.ApplyResources(Me.menu学習分野ビルダアップロードlv, "menu学習分野ビルダアップロードlv")
        '
        'menu完成例ビルダlv
        '
        Me.menu完成例ビルダlv.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu完成例ビルダ_保存lv, Me.menu完成例ビルダ_開くlv, Me.menu完成例ビルダ_削除ローカルlv, Me.menu完成例ビルダ_アップロードlv})
        Me.menu完成例ビルダlv.Name = "menu完成例ビルダlv"
        resources.ApplyResources(Me.menu完成例ビルダlv, "menu完成例ビルダlv")
        '
        'menu完成例ビルダ_保存lv
        '
        Me.menu完成例ビルダ_保存lv.Name = "menu完成例ビルダ_保存lv"
        resources.ApplyResources(Me.menu完成例ビルダ_保存lv, "menu完成例ビルダ_保存lv")
        '
        'menu完成例ビルダ_開くlv
        '
        Me.menu完成例ビルダ_開くlv.Name = "menu完成例ビルダ_開くlv"
        resources.ApplyResources(Me.menu完成例ビルダ_開くlv, "menu完成例ビルダ_開くlv")
        '
        'menu完成例ビルダ_削除ローカルlv
        '
        Me.menu完成例ビルダ_削除ローカルlv.Name = "menu完成例ビルダ_削除ローカルlv"
        resources.ApplyResources(Me.menu完成例ビルダ_削除ローカルlv, "menu完成例ビルダ_削除ローカルlv")
        '
        'menu完成例ビルダ_アップロードlv
        '
        Me.menu完成例ビルダ_アップロードlv.Name = "menu完成例ビルダ_アップロードlv"
        resources.ApplyResources(Me.menu完成例ビルダ_アップロードlv, "menu完成例ビルダ_アップロードlv")
        '
        'menu試験ビルダlv
        '
        Me.menu試験ビルダlv.Name = "menu試験ビルダlv"
        resources.ApplyResources(Me.menu試験ビルダlv, "menu試験ビルダlv")
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        resources.ApplyResources(Me.ToolStripSeparator15, "ToolStripSeparator15")
        '
        'menu一括アップロードlv
        '
        Me.menu一括アップロードlv.Name = "menu一括アップロードlv"
        resources.ApplyResources(Me.menu一括アップロードlv, "menu一括アップロードlv")
        '
        'menu一括削除ローカルlv
        '
        Me.menu一括削除ローカルlv.Name = "menu一括削除ローカルlv"
        resources.ApplyResources(Me.menu一括削除ローカルlv, "menu一括削除ローカルlv")
        '
        'menu一括削除クラウドlv
        '
        Me.menu一括削除クラウドlv.Name = "menu一括削除クラウドlv"
        resources.ApplyResources(Me.menu一括削除クラウドlv, "menu一括削除クラウドlv")
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        resources.ApplyResources(Me.ToolStripSeparator16, "ToolStripSeparator16")
        '
        'menuデモWebページ作成lv
        '
        Me.menuデモWebページ作成lv.Name = "menuデモWebページ作成lv"
        resources.ApplyResources(Me.menuデモWebページ作成lv, "menuデモWebページ作成lv")
        '
        'menuデモCss作成lv
        '
        Me.menuデモCss作成lv.Name = "menuデモCss作成lv"
        resources.ApplyResources(Me.menuデモCss作成lv, "menuデモCss作成lv")
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        resources.ApplyResources(Me.ToolStripSeparator17, "ToolStripSeparator17")
        '
        'menu応募スクール登録lv
        '
        Me.menu応募スクール登録lv.Name = "menu応募スクール登録lv"
        resources.ApplyResources(Me.menu応募スクール登録lv, "menu応募スクール登録lv")
        '
        'menu応募スクール表示lv
        '
        Me.menu応募スクール表示lv.Name = "menu応募スクール表示lv"
        resources.ApplyResources(Me.menu応募スクール表示lv, "menu応募スクール表示lv")
        '
        'sep応募スクールlv
        '
        Me.sep応募スクールlv.Name = "sep応募スクールlv"
        resources.ApplyResources(Me.sep応募スクールlv, "sep応募スクールlv")
        '
        'menu習熟度を個別に変更lv
        '
        Me.menu習熟度を個別に変更lv.Name = "menu習熟度を個別に変更lv"
        resources.ApplyResources(Me.menu習熟度を個別に変更lv, "menu習熟度を個別に変更lv")
        '
        'menuダイレクトリンク出力lv
        '
        Me.menuダイレクトリンク出力lv.Name = "menuダイレクトリンク出力lv"
        resources.ApplyResources(Me.menuダイレクトリンク出力lv, "menuダイレクトリンク出力lv")
        '
        'menuリストをCSV出力
        '
        Me.menuリストをCSV出力.Name = "menuリストをCSV出力"
        resources.ApplyResources(Me.menuリストをCSV出力, "menuリストをCSV出力")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Off.bmp")
        Me.ImageList1.Images.SetKeyName(1, "On.bmp")
        '
        'menu問題インポート_複数
        '
        Me.menu問題インポート_複数.Name = "menu問題インポート_複数"
        resources.ApplyResources(Me.menu問題インポート_複数, "menu問題インポート_複数")
        '
        'menu問題インポート_複数lv
        '
        Me.menu問題インポート_複数lv.Name = "menu問題インポート_複数lv"
        resources.ApplyResources(Me.menu問題インポート_複数lv, "menu問題インポート_複数lv")
        '
        'frm_Index
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.myListView)
        Me.Controls.Add(Me.lbl問題ありません)
        Me.Controls.Add(Me.PanelB)
        Me.Controls.Add(Me.タイトル)
        Me.Controls.Add(Me.PanelU)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Name = "frm_Index"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelB.ResumeLayout(False)
        Me.PanelB.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.PanelBB.ResumeLayout(False)
        Me.ボタンパネル.ResumeLayout(False)
        Me.PanelU.ResumeLayout(False)
        Me.PanelU.PerformLayout()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn習熟度バー.ResumeLayout(False)
        Me.pn習熟度バー.PerformLayout()
        CType(Me.習熟度バー, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contextツール.ResumeLayout(False)
        Me.contextListView.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
