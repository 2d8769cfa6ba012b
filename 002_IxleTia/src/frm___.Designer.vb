Partial Class frm_問題
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_問題))
        Me.Panel = New System.Windows.Forms.Panel()
        Me.pb習熟度 = New System.Windows.Forms.PictureBox()
        Me.ボタンパネル = New System.Windows.Forms.Panel()
        Me.終了 = New System.Windows.Forms.Button()
        Me.復元最小化 = New System.Windows.Forms.PictureBox()
        Me.関連 = New System.Windows.Forms.Button()
        Me.次 = New System.Windows.Forms.Button()
        Me.ジャンプ = New System.Windows.Forms.Button()
        Me.解説 = New System.Windows.Forms.Button()
        Me.リセット = New System.Windows.Forms.Button()
        Me.次へ = New System.Windows.Forms.Button()
        Me.前 = New System.Windows.Forms.Button()
        Me.タスクバーを表示 = New System.Windows.Forms.CheckBox()
        Me.ふせん = New System.Windows.Forms.CheckBox()
        Me.スキップ数 = New System.Windows.Forms.Label()
        Me.時間 = New System.Windows.Forms.Label()
        Me.問題位置 = New System.Windows.Forms.Label()
        Me.問題ID = New System.Windows.Forms.Label()
        Me.習熟度 = New System.Windows.Forms.Label()
        Me.学習モード = New System.Windows.Forms.Label()
        Me.学習内容 = New System.Windows.Forms.Label()
        Me.contextQuestion = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuコピー = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu操作ボタンを切り離す = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.操作ボタンを切り離す = New System.Windows.Forms.PictureBox()
        Me.pic問題文スクロール = New System.Windows.Forms.PictureBox()
        Me.context解説 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu動画 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu解説 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu完成例 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuコメント = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuナレローへのフィードバック = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu指導書 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu判定検査_利用者用 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuスタッフ専用 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題ビルダ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題マップ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題アップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu解説ビルダ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu解説ビルダ編集 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu解説ビルダアップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu解説ビルダアップロード_対象外 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu解説ビルダ削除クラウド = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu指導書ビルダ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu指導書ビルダ編集 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu指導書ビルダアップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu指導書ビルダ削除クラウド = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuデモビルダ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuデモビルダインポート = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuデモビルダアップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuデモビルダ削除クラウド = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuリソースビルダ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuリソースビルダ上書き保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuリソースビルダ名前を付けて保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuリソースビルダファイルのプロパティを削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuリソースビルダアップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuリソースビルダ削除クラウド = New System.Windows.Forms.ToolStripMenuItem()
        Me.separator正解保存 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuリソースビルダ正解として保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuリソースビルダ正解を開く = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuリソースビルダ_正解を削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuリソースビルダ_正解コメント = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuシミュレーションビルダ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuシミュレーションビルダ追加 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuシミュレーションビルダエリア測定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuシミュレーションビルダアップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuシミュレーションビルダ削除クラウド = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu完成例ビルダ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu完成例ビルダ_保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu完成例ビルダ_開く = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu完成例ビルダ_削除ローカル = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu完成例ビルダ_削除クラウド = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu完成例ビルダ_アップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu判定機能拡張 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu判定機能拡張_有効 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu判定機能拡張_正解で次の問題へ移動しない = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu判定機能拡張_正解で次の問題へ移動するまでの時間 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu判定機能拡張_途中経過を表示 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu判定機能拡張_判定間隔 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu判定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu判定検査 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuXml判定検査 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuリフレクション判定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu問題文を保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習内容の編集 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu随時処理 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuエリア測定を無効にする = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuシミュレーションサイズ自動調整を無効にする = New System.Windows.Forms.ToolStripMenuItem()
        Me.context終了 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu復習 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu終了 = New System.Windows.Forms.ToolStripMenuItem()
        Me.問題文 = New System.Windows.Forms.TextBox()
        Me.Panel切り離し画像 = New System.Windows.Forms.Panel()
        Me.pnLearningInfomation = New System.Windows.Forms.Panel()
        Me.llblランキング = New System.Windows.Forms.LinkLabel()
        Me.llbl学習計画 = New System.Windows.Forms.LinkLabel()
        Me.rtxtLearningInfomation = New System.Windows.Forms.RichTextBox()
        Me.Panel問題文 = New System.Windows.Forms.Panel()
        Me.Panelタスクバー = New System.Windows.Forms.Panel()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.menu解説ビルダ新規作成 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel.SuspendLayout()
        CType(Me.pb習熟度, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ボタンパネル.SuspendLayout()
        CType(Me.復元最小化, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contextQuestion.SuspendLayout()
        CType(Me.操作ボタンを切り離す, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic問題文スクロール, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.context解説.SuspendLayout()
        Me.context終了.SuspendLayout()
        Me.Panel切り離し画像.SuspendLayout()
        Me.pnLearningInfomation.SuspendLayout()
        Me.Panel問題文.SuspendLayout()
        Me.Panelタスクバー.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel
        '
        Me.Panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel.Controls.Add(Me.pb習熟度)
        Me.Panel.Controls.Add(Me.ボタンパネル)
        Me.Panel.Controls.Add(Me.タスクバーを表示)
        Me.Panel.Controls.Add(Me.ふせん)
        Me.Panel.Controls.Add(Me.スキップ数)
        Me.Panel.Controls.Add(Me.時間)
        Me.Panel.Controls.Add(Me.問題位置)
        Me.Panel.Controls.Add(Me.問題ID)
        Me.Panel.Controls.Add(Me.習熟度)
        Me.Panel.Controls.Add(Me.学習モード)
        Me.Panel.Controls.Add(Me.学習内容)
        resources.ApplyResources(Me.Panel, "Panel")
        Me.Panel.Name = "Panel"
        '
        'pb習熟度
        '
        resources.ApplyResources(Me.pb習熟度, "pb習熟度")
        Me.pb習熟度.Name = "pb習熟度"
        Me.pb習熟度.TabStop = False
        '
        'ボタンパネル
        '
        Me.ボタンパネル.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ボタンパネル.Controls.Add(Me.終了)
        Me.ボタンパネル.Controls.Add(Me.復元最小化)
        Me.ボタンパネル.Controls.Add(Me.関連)
        Me.ボタンパネル.Controls.Add(Me.次)
        Me.ボタンパネル.Controls.Add(Me.ジャンプ)
        Me.ボタンパネル.Controls.Add(Me.解説)
        Me.ボタンパネル.Controls.Add(Me.リセット)
        Me.ボタンパネル.Controls.Add(Me.次へ)
        Me.ボタンパネル.Controls.Add(Me.前)
        resources.ApplyResources(Me.ボタンパネル, "ボタンパネル")
        Me.ボタンパネル.Name = "ボタンパネル"
        '
        '終了
        '
        Me.終了.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.終了, "終了")
        Me.終了.Name = "終了"
        Me.終了.ContextMenuStrip = Me.context終了
        Me.終了.TabStop = False
        Me.ToolTip1.SetToolTip(Me.終了, resources.GetString("終了.ToolTip"))
        Me.終了.UseVisualStyleBackColor = True
        '
        '復元最小化
        '
        Me.復元最小化.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.復元最小化, "復元最小化")
        Me.復元最小化.Name = "復元最小化"
        Me.復元最小化.TabStop = False
        Me.ToolTip1.SetToolTip(Me.復元最小化, resources.GetString("復元最小化.ToolTip"))
        '
        '関連
        '
        Me.関連.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.関連, "関連")
        Me.関連.Name = "関連"
        Me.関連.TabStop = False
        Me.ToolTip1.SetToolTip(Me.関連, resources.GetString("関連.ToolTip"))
        Me.関連.UseVisualStyleBackColor = True
        '
        '次
        '
        Me.次.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.次, "次")
        Me.次.Name = "次"
        Me.次.TabStop = False
        Me.ToolTip1.SetToolTip(Me.次, resources.GetString("次.ToolTip"))
        Me.次.UseVisualStyleBackColor = True
        '
        'ジャンプ
        '
        Me.ジャンプ.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.ジャンプ, "ジャンプ")
        Me.ジャンプ.Name = "ジャンプ"
        Me.ジャンプ.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ジャンプ, resources.GetString("ジャンプ.ToolTip"))
        Me.ジャンプ.UseVisualStyleBackColor = True
        '
        '解説
        '
        Me.解説.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.解説, "解説")
        Me.解説.Name = "解説"
        Me.解説.ContextMenuStrip = Me.context解説
        Me.解説.TabStop = False
        Me.ToolTip1.SetToolTip(Me.解説, resources.GetString("解説.ToolTip"))
        Me.解説.UseVisualStyleBackColor = True
        '
        'リセット
        '
        Me.リセット.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.リセット, "リセット")
        Me.リセット.Name = "リセット"
        Me.リセット.TabStop = False
        Me.ToolTip1.SetToolTip(Me.リセット, resources.GetString("リセット.ToolTip"))
        Me.リセット.UseVisualStyleBackColor = True
        '
        '次へ
        '
        Me.次へ.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.次へ, "次へ")
        Me.次へ.Name = "次へ"
        Me.次へ.TabStop = False
        Me.ToolTip1.SetToolTip(Me.次へ, resources.GetString("次へ.ToolTip"))
        Me.次へ.UseVisualStyleBackColor = True
        '
        '前
        '
        Me.前.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.前, "前")
        Me.前.Name = "前"
        Me.前.TabStop = False
        Me.ToolTip1.SetToolTip(Me.前, resources.GetString("前.ToolTip"))
        Me.前.UseVisualStyleBackColor = True
        '
        'タスクバーを表示
        '
        resources.ApplyResources(Me.タスクバーを表示, "タスクバーを表示")
        Me.タスクバーを表示.ForeColor = System.Drawing.Color.White
        Me.タスクバーを表示.Name = "タスクバーを表示"
        '
        'ふせん
        '
        resources.ApplyResources(Me.ふせん, "ふせん")
        Me.ふせん.ForeColor = System.Drawing.Color.White
        Me.ふせん.Name = "ふせん"
        '
        'スキップ数
        '
        resources.ApplyResources(Me.スキップ数, "スキップ数")
        Me.スキップ数.ForeColor = System.Drawing.Color.White
        Me.スキップ数.Name = "スキップ数"
        '
        '時間
        '
        resources.ApplyResources(Me.時間, "時間")
        Me.時間.ForeColor = System.Drawing.Color.White
        Me.時間.Name = "時間"
        '
        '問題位置
        '
        resources.ApplyResources(Me.問題位置, "問題位置")
        Me.問題位置.ForeColor = System.Drawing.Color.White
        Me.問題位置.Name = "問題位置"
        '
        '問題ID
        '
        resources.ApplyResources(Me.問題ID, "問題ID")
        Me.問題ID.ForeColor = System.Drawing.Color.White
        Me.問題ID.Name = "問題ID"
        '
        '習熟度
        '
        resources.ApplyResources(Me.習熟度, "習熟度")
        Me.習熟度.ForeColor = System.Drawing.Color.Black
        Me.習熟度.Name = "習熟度"
        '
        '学習モード
        '
        resources.ApplyResources(Me.学習モード, "学習モード")
        Me.学習モード.ForeColor = System.Drawing.Color.White
        Me.学習モード.Name = "学習モード"
        '
        '学習内容
        '
        resources.ApplyResources(Me.学習内容, "学習内容")
        Me.学習内容.ForeColor = System.Drawing.Color.White
        Me.学習内容.Name = "学習内容"
        '
        'contextQuestion
        '
        Me.contextQuestion.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.contextQuestion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuコピー, Me.menu操作ボタンを切り離す})
        Me.contextQuestion.Name = "contextQuestion"
        resources.ApplyResources(Me.contextQuestion, "contextQuestion")
        '
        'menuコピー
        '
        Me.menuコピー.Name = "menuコピー"
        resources.ApplyResources(Me.menuコピー, "menuコピー")
        '
        'menu操作ボタンを切り離す
        '
        Me.menu操作ボタンを切り離す.Name = "menu操作ボタンを切り離す"
        resources.ApplyResources(Me.menu操作ボタンを切り離す, "menu操作ボタンを切り離す")
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 1000
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 1000
        Me.ToolTip1.ShowAlways = True
        '
        '操作ボタンを切り離す
        '
        Me.操作ボタンを切り離す.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.操作ボタンを切り離す, "操作ボタンを切り離す")
        Me.操作ボタンを切り離す.Name = "操作ボタンを切り離す"
        Me.操作ボタンを切り離す.TabStop = False
        Me.ToolTip1.SetToolTip(Me.操作ボタンを切り離す, resources.GetString("操作ボタンを切り離す.ToolTip"))
        '
        'pic問題文スクロール
        '
        Me.pic問題文スクロール.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.pic問題文スクロール, "pic問題文スクロール")
        Me.pic問題文スクロール.Name = "pic問題文スクロール"
        Me.pic問題文スクロール.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pic問題文スクロール, resources.GetString("pic問題文スクロール.ToolTip"))
        '
        'context解説
        '
        Me.context解説.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.context解説.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu動画, Me.menu解説, Me.menu完成例, Me.menuコメント, Me.menuナレローへのフィードバック, Me.menu指導書, Me.menu判定検査_利用者用, Me.menuスタッフ専用})
        Me.context解説.Name = "context解説"
        resources.ApplyResources(Me.context解説, "context解説")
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
        Me.menu解説.Tag = ""
        '
        'menu完成例
        '
        Me.menu完成例.Name = "menu完成例"
        resources.ApplyResources(Me.menu完成例, "menu完成例")
        '
        'menuコメント
        '
        Me.menuコメント.Name = "menuコメント"
        resources.ApplyResources(Me.menuコメント, "menuコメント")
        '
        'menuナレローへのフィードバック
        '
        Me.menuナレローへのフィードバック.Name = "menuナレローへのフィードバック"
        resources.ApplyResources(Me.menuナレローへのフィードバック, "menuナレローへのフィードバック")
        '
        'menu指導書
        '
        Me.menu指導書.Name = "menu指導書"
        resources.ApplyResources(Me.menu指導書, "menu指導書")
        '
        'menu判定検査_利用者用
        '
        Me.menu判定検査_利用者用.Name = "menu判定検査_利用者用"
        resources.ApplyResources(Me.menu判定検査_利用者用, "menu判定検査_利用者用")
        '
        'menuスタッフ専用
        '
        Me.menuスタッフ専用.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu問題, Me.menu解説ビルダ, Me.menu指導書ビルダ, Me.menuデモビルダ, Me.menuリソースビルダ, Me.menuシミュレーションビルダ, Me.menu完成例ビルダ, Me.ToolStripSeparator1, Me.menu判定機能拡張, Me.ToolStripSeparator5, Me.menu判定, Me.menu判定検査, Me.menuXml判定検査, Me.ToolStripSeparator3, Me.menuリフレクション判定, Me.ToolStripSeparator4, Me.menu問題文を保存, Me.menu学習内容の編集, Me.ToolStripSeparator2, Me.menu随時処理, Me.menuエリア測定を無効にする, Me.menuシミュレーションサイズ自動調整を無効にする})
        Me.menuスタッフ専用.Name = "menuスタッフ専用"
        resources.ApplyResources(Me.menuスタッフ専用, "menuスタッフ専用")
        '
        'menu問題
        '
        Me.menu問題.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu問題ビルダ, Me.menu問題マップ, Me.menu問題アップロード})
        Me.menu問題.Name = "menu問題"
        resources.ApplyResources(Me.menu問題, "menu問題")
        '
        'menu問題ビルダ
        '
        Me.menu問題ビルダ.Name = "menu問題ビルダ"
        resources.ApplyResources(Me.menu問題ビルダ, "menu問題ビルダ")
        '
        'menu問題マップ
        '
        Me.menu問題マップ.Name = "menu問題マップ"
        resources.ApplyResources(Me.menu問題マップ, "menu問題マップ")
        '
        'menu問題アップロード
        '
        Me.menu問題アップロード.Name = "menu問題アップロード"
        resources.ApplyResources(Me.menu問題アップロード, "menu問題アップロード")
        '
        'menu解説ビルダ
        '
        Me.menu解説ビルダ.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu解説ビルダ新規作成, Me.menu解説ビルダ編集, Me.menu解説ビルダアップロード, Me.menu解説ビルダアップロード_対象外, Me.menu解説ビルダ削除クラウド})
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
        'menu解説ビルダアップロード_対象外
        '
        Me.menu解説ビルダアップロード_対象外.Name = "menu解説ビルダアップロード_対象外"
        resources.ApplyResources(Me.menu解説ビルダアップロード_対象外, "menu解説ビルダアップロード_対象外")
        '
        'menu解説ビルダ削除クラウド
        '
        Me.menu解説ビルダ削除クラウド.Name = "menu解説ビルダ削除クラウド"
        resources.ApplyResources(Me.menu解説ビルダ削除クラウド, "menu解説ビルダ削除クラウド")
        '
        'menu指導書ビルダ
        '
        Me.menu指導書ビルダ.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu指導書ビルダ編集, Me.menu指導書ビルダアップロード, Me.menu指導書ビルダ削除クラウド})
        Me.menu指導書ビルダ.Name = "menu指導書ビルダ"
        resources.ApplyResources(Me.menu指導書ビルダ, "menu指導書ビルダ")
        '
        'menu指導書ビルダ編集
        '
        Me.menu指導書ビルダ編集.Name = "menu指導書ビルダ編集"
        resources.ApplyResources(Me.menu指導書ビルダ編集, "menu指導書ビルダ編集")
        '
        'menu指導書ビルダアップロード
        '
        Me.menu指導書ビルダアップロード.Name = "menu指導書ビルダアップロード"
        resources.ApplyResources(Me.menu指導書ビルダアップロード, "menu指導書ビルダアップロード")
        '
        'menu指導書ビルダ削除クラウド
        '
        Me.menu指導書ビルダ削除クラウド.Name = "menu指導書ビルダ削除クラウド"
        resources.ApplyResources(Me.menu指導書ビルダ削除クラウド, "menu指導書ビルダ削除クラウド")
        '
        'menuデモビルダ
        '
        Me.menuデモビルダ.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuデモビルダインポート, Me.menuデモビルダアップロード, Me.menuデモビルダ削除クラウド})
        Me.menuデモビルダ.Name = "menuデモビルダ"
        resources.ApplyResources(Me.menuデモビルダ, "menuデモビルダ")
        '
        'menuデモビルダインポート
        '
        Me.menuデモビルダインポート.Name = "menuデモビルダインポート"
        resources.ApplyResources(Me.menuデモビルダインポート, "menuデモビルダインポート")
        '
        'menuデモビルダアップロード
        '
        Me.menuデモビルダアップロード.Name = "menuデモビルダアップロード"
        resources.ApplyResources(Me.menuデモビルダアップロード, "menuデモビルダアップロード")
        '
        'menuデモビルダ削除クラウド
        '
        Me.menuデモビルダ削除クラウド.Name = "menuデモビルダ削除クラウド"
        resources.ApplyResources(Me.menuデモビルダ削除クラウド, "menuデモビルダ削除クラウド")
        '
        'menuリソースビルダ
        '
        Me.menuリソースビルダ.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuリソースビルダ上書き保存, Me.menuリソースビルダ名前を付けて保存, Me.menuリソースビルダファイルのプロパティを削除, Me.menuリソースビルダアップロード, Me.menuリソースビルダ削除クラウド, Me.separator正解保存, Me.menuリソースビルダ正解として保存, Me.menuリソースビルダ正解を開く, Me.menuリソースビルダ_正解を削除, Me.menuリソースビルダ_正解コメント})
        Me.menuリソースビルダ.Name = "menuリソースビルダ"
        resources.ApplyResources(Me.menuリソースビルダ, "menuリソースビルダ")
        '
        'menuリソースビルダ上書き保存
        '
        Me.menuリソースビルダ上書き保存.Name = "menuリソースビルダ上書き保存"
        resources.ApplyResources(Me.menuリソースビルダ上書き保存, "menuリソースビルダ上書き保存")
        '
        'menuリソースビルダ名前を付けて保存
        '
        Me.menuリソースビルダ名前を付けて保存.Name = "menuリソースビルダ名前を付けて保存"
        resources.ApplyResources(Me.menuリソースビルダ名前を付けて保存, "menuリソースビルダ名前を付けて保存")
        '
        'menuリソースビルダファイルのプロパティを削除
        '
        Me.menuリソースビルダファイルのプロパティを削除.Name = "menuリソースビルダファイルのプロパティを削除"
        resources.ApplyResources(Me.menuリソースビルダファイルのプロパティを削除, "menuリソースビルダファイルのプロパティを削除")
        '
        'menuリソースビルダアップロード
        '
        Me.menuリソースビルダアップロード.Name = "menuリソースビルダアップロード"
        resources.ApplyResources(Me.menuリソースビルダアップロード, "menuリソースビルダアップロード")
        '
        'menuリソースビルダ削除クラウド
        '
        Me.menuリソースビルダ削除クラウド.Name = "menuリソースビルダ削除クラウド"
        resources.ApplyResources(Me.menuリソースビルダ削除クラウド, "menuリソースビルダ削除クラウド")
        '
        'separator正解保存
        '
        Me.separator正解保存.Name = "separator正解保存"
        resources.ApplyResources(Me.separator正解保存, "separator正解保存")
        '
        'menuリソースビルダ正解として保存
        '
        Me.menuリソースビルダ正解として保存.Name = "menuリソースビルダ正解として保存"
        resources.ApplyResources(Me.menuリソースビルダ正解として保存, "menuリソースビルダ正解として保存")
        '
        'menuリソースビルダ正解を開く
        '
        Me.menuリソースビルダ正解を開く.Name = "menuリソースビルダ正解を開く"
        resources.ApplyResources(Me.menuリソースビルダ正解を開く, "menuリソースビルダ正解を開く")
        '
        'menuリソースビルダ_正解を削除
        '
        Me.menuリソースビルダ_正解を削除.Name = "menuリソースビルダ_正解を削除"
        resources.ApplyResources(Me.menuリソースビルダ_正解を削除, "menuリソースビルダ_正解を削除")
        '
        'menuリソースビルダ_正解コメント
        '
        Me.menuリソースビルダ_正解コメント.Name = "menuリソースビルダ_正解コメント"
        resources.ApplyResources(Me.menuリソースビルダ_正解コメント, "menuリソースビルダ_正解コメント")
        '
        'menuシミュレーションビルダ
        '
        Me.menuシミュレーションビルダ.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuシミュレーションビルダ追加, Me.menuシミュレーションビルダエリア測定, Me.menuシミュレーションビルダアップロード, Me.menuシミュレーションビルダ削除クラウド})
        Me.menuシミュレーションビルダ.Name = "menuシミュレーションビルダ"
        resources.ApplyResources(Me.menuシミュレーションビルダ, "menuシミュレーションビルダ")
        '
        'menuシミュレーションビルダ追加
        '
        Me.menuシミュレーションビルダ追加.Name = "menuシミュレーションビルダ追加"
        resources.ApplyResources(Me.menuシミュレーションビルダ追加, "menuシミュレーションビルダ追加")
        '
        'menuシミュレーションビルダエリア測定
        '
        Me.menuシミュレーションビルダエリア測定.Name = "menuシミュレーションビルダエリア測定"
        resources.ApplyResources(Me.menuシミュレーションビルダエリア測定, "menuシミュレーションビルダエリア測定")
        '
        'menuシミュレーションビルダアップロード
        '
        Me.menuシミュレーションビルダアップロード.Name = "menuシミュレーションビルダアップロード"
        resources.ApplyResources(Me.menuシミュレーションビルダアップロード, "menuシミュレーションビルダアップロード")
        '
        'menuシミュレーションビルダ削除クラウド
        '
        Me.menuシミュレーションビルダ削除クラウド.Name = "menuシミュレーションビルダ削除クラウド"
        resources.ApplyResources(Me.menuシミュレーションビルダ削除クラウド, "menuシミュレーションビルダ削除クラウド")
        '
        'menu完成例ビルダ
        '
        Me.menu完成例ビルダ.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu完成例ビルダ_保存, Me.menu完成例ビルダ_開く, Me.menu完成例ビルダ_削除ローカル, Me.menu完成例ビルダ_削除クラウド, Me.menu完成例ビルダ_アップロード})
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
        'menu完成例ビルダ_削除クラウド
        '
        Me.menu完成例ビルダ_削除クラウド.Name = "menu完成例ビルダ_削除クラウド"
        resources.ApplyResources(Me.menu完成例ビルダ_削除クラウド, "menu完成例ビルダ_削除クラウド")
        '
        'menu完成例ビルダ_アップロード
        '
        Me.menu完成例ビルダ_アップロード.Name = "menu完成例ビルダ_アップロード"
        resources.ApplyResources(Me.menu完成例ビルダ_アップロード, "menu完成例ビルダ_アップロード")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'menu判定機能拡張
        '
        Me.menu判定機能拡張.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu判定機能拡張_有効, Me.menu判定機能拡張_正解で次の問題へ移動しない, Me.menu判定機能拡張_正解で次の問題へ移動するまでの時間, Me.menu判定機能拡張_途中経過を表示, Me.menu判定機能拡張_判定間隔})
        Me.menu判定機能拡張.Name = "menu判定機能拡張"
        resources.ApplyResources(Me.menu判定機能拡張, "menu判定機能拡張")
        '
        'menu判定機能拡張_有効
        '
        Me.menu判定機能拡張_有効.CheckOnClick = True
        Me.menu判定機能拡張_有効.Name = "menu判定機能拡張_有効"
        resources.ApplyResources(Me.menu判定機能拡張_有効, "menu判定機能拡張_有効")
        '
        'menu判定機能拡張_正解で次の問題へ移動しない
        '
        Me.menu判定機能拡張_正解で次の問題へ移動しない.CheckOnClick = True
        Me.menu判定機能拡張_正解で次の問題へ移動しない.Name = "menu判定機能拡張_正解で次の問題へ移動しない"
        resources.ApplyResources(Me.menu判定機能拡張_正解で次の問題へ移動しない, "menu判定機能拡張_正解で次の問題へ移動しない")
        '
        'menu判定機能拡張_正解で次の問題へ移動するまでの時間
        '
        Me.menu判定機能拡張_正解で次の問題へ移動するまでの時間.Name = "menu判定機能拡張_正解で次の問題へ移動するまでの時間"
        resources.ApplyResources(Me.menu判定機能拡張_正解で次の問題へ移動するまでの時間, "menu判定機能拡張_正解で次の問題へ移動するまでの時間")
        '
        'menu判定機能拡張_途中経過を表示
        '
        Me.menu判定機能拡張_途中経過を表示.CheckOnClick = True
        Me.menu判定機能拡張_途中経過を表示.Name = "menu判定機能拡張_途中経過を表示"
        resources.ApplyResources(Me.menu判定機能拡張_途中経過を表示, "menu判定機能拡張_途中経過を表示")
        '
        'menu判定機能拡張_判定間隔
        '
        Me.menu判定機能拡張_判定間隔.Name = "menu判定機能拡張_判定間隔"
        resources.ApplyResources(Me.menu判定機能拡張_判定間隔, "menu判定機能拡張_判定間隔")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'menu判定
        '
        Me.menu判定.Name = "menu判定"
        resources.ApplyResources(Me.menu判定, "menu判定")
        '
        'menu判定検査
        '
        Me.menu判定検査.Name = "menu判定検査"
        resources.ApplyResources(Me.menu判定検査, "menu判定検査")
        '
        'menuXml判定検査
        '
        Me.menuXml判定検査.Name = "menuXml判定検査"
        resources.ApplyResources(Me.menuXml判定検査, "menuXml判定検査")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'menuリフレクション判定
        '
        Me.menuリフレクション判定.Name = "menuリフレクション判定"
        resources.ApplyResources(Me.menuリフレクション判定, "menuリフレクション判定")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'menu問題文を保存
        '
        Me.menu問題文を保存.Name = "menu問題文を保存"
        resources.ApplyResources(Me.menu問題文を保存, "menu問題文を保存")
        '
        'menu学習内容の編集
        '
        Me.menu学習内容の編集.Name = "menu学習内容の編集"
        resources.ApplyResources(Me.menu学習内容の編集, "menu学習内容の編集")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'menu随時処理
        '
        Me.menu随時処理.Name = "menu随時処理"
        resources.ApplyResources(Me.menu随時処理, "menu随時処理")
        '
        'menuエリア測定を無効にする
        '
        Me.menuエリア測定を無効にする.CheckOnClick = True
        Me.menuエリア測定を無効にする.Name = "menuエリア測定を無効にする"
        resources.ApplyResources(Me.menuエリア測定を無効にする, "menuエリア測定を無効にする")
        '
        'menuシミュレーションサイズ自動調整を無効にする
        '
        Me.menuシミュレーションサイズ自動調整を無効にする.CheckOnClick = True
        Me.menuシミュレーションサイズ自動調整を無効にする.Name = "menuシミュレーションサイズ自動調整を無効にする"
        resources.ApplyResources(Me.menuシミュレーションサイズ自動調整を無効にする, "menuシミュレーションサイズ自動調整を無効にする")
        '
        'context終了
        '
        Me.context終了.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.context終了.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu復習, Me.menu終了})
        Me.context終了.Name = "context終了"
        resources.ApplyResources(Me.context終了, "context終了")
        '
        'menu復習
        '
        Me.menu復習.Name = "menu復習"
        resources.ApplyResources(Me.menu復習, "menu復習")
        '
        'menu終了
        '
        Me.menu終了.Name = "menu終了"
        resources.ApplyResources(Me.menu終了, "menu終了")
        '
        '問題文
        '
        Me.問題文.BackColor = System.Drawing.Color.White
        Me.問題文.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.問題文.ContextMenuStrip = Me.contextQuestion
        resources.ApplyResources(Me.問題文, "問題文")
        Me.問題文.Name = "問題文"
        Me.問題文.ReadOnly = True
        Me.問題文.TabStop = False
        '
        'Panel切り離し画像
        '
        Me.Panel切り離し画像.Controls.Add(Me.pnLearningInfomation)
        Me.Panel切り離し画像.Controls.Add(Me.操作ボタンを切り離す)
        resources.ApplyResources(Me.Panel切り離し画像, "Panel切り離し画像")
        Me.Panel切り離し画像.Name = "Panel切り離し画像"
        '
        'pnLearningInfomation
        '
        Me.pnLearningInfomation.Controls.Add(Me.llblランキング)
        Me.pnLearningInfomation.Controls.Add(Me.llbl学習計画)
        Me.pnLearningInfomation.Controls.Add(Me.rtxtLearningInfomation)
        resources.ApplyResources(Me.pnLearningInfomation, "pnLearningInfomation")
        Me.pnLearningInfomation.Name = "pnLearningInfomation"
        '
        'llblランキング
        '
        resources.ApplyResources(Me.llblランキング, "llblランキング")
        Me.llblランキング.Name = "llblランキング"
        Me.llblランキング.TabStop = True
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
        Me.rtxtLearningInfomation.TabStop = False
        '
        'Panel問題文
        '
        Me.Panel問題文.Controls.Add(Me.pic問題文スクロール)
        Me.Panel問題文.Controls.Add(Me.問題文)
        Me.Panel問題文.Controls.Add(Me.Panel切り離し画像)
        resources.ApplyResources(Me.Panel問題文, "Panel問題文")
        Me.Panel問題文.Name = "Panel問題文"
        '
        'Panelタスクバー
        '
        Me.Panelタスクバー.Controls.Add(Me.Panel)
        resources.ApplyResources(Me.Panelタスクバー, "Panelタスクバー")
        Me.Panelタスクバー.Name = "Panelタスクバー"
        '
        'Splitter1
        '
        resources.ApplyResources(Me.Splitter1, "Splitter1")
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.TabStop = False
        '
        'menu解説ビルダ新規作成
        '
        Me.menu解説ビルダ新規作成.Name = "menu解説ビルダ新規作成"
        resources.ApplyResources(Me.menu解説ビルダ新規作成, "menu解説ビルダ新規作成")
        '
        'frm_問題
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel問題文)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panelタスクバー)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frm_問題"
        Me.ShowInTaskbar = False
        Me.Panel.ResumeLayout(False)
        CType(Me.pb習熟度, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ボタンパネル.ResumeLayout(False)
        CType(Me.復元最小化, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contextQuestion.ResumeLayout(False)
        CType(Me.操作ボタンを切り離す, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic問題文スクロール, System.ComponentModel.ISupportInitialize).EndInit()
        Me.context解説.ResumeLayout(False)
        Me.context終了.ResumeLayout(False)
        Me.Panel切り離し画像.ResumeLayout(False)
        Me.pnLearningInfomation.ResumeLayout(False)
        Me.pnLearningInfomation.PerformLayout()
        Me.Panel問題文.ResumeLayout(False)
        Me.Panel問題文.PerformLayout()
        Me.Panelタスクバー.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
