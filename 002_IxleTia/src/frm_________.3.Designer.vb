Partial Class frm_スタートメニュー
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_スタートメニュー))
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.myListView = New System.Windows.Forms.ListView()
        Me.PanelU = New System.Windows.Forms.Panel()
        Me.lblクリアスター = New System.Windows.Forms.Label()
        Me.lbl利用者識別子 = New System.Windows.Forms.Label()
        Me.pnHirakegoma = New System.Windows.Forms.Panel()
        Me.pn習熟度バー = New System.Windows.Forms.Panel()
        Me.習熟度バー = New System.Windows.Forms.PictureBox()
        Me.llblランキング = New System.Windows.Forms.LinkLabel()
        Me.llblポイントについて = New System.Windows.Forms.LinkLabel()
        Me.llbl学習計画 = New System.Windows.Forms.LinkLabel()
        Me.rtxtLearningInfomation = New System.Windows.Forms.RichTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbすべて = New System.Windows.Forms.RadioButton()
        Me.rb試験 = New System.Windows.Forms.RadioButton()
        Me.rb学習 = New System.Windows.Forms.RadioButton()
        Me.Logo = New System.Windows.Forms.PictureBox()
        Me.btnAddCntents = New System.Windows.Forms.Button()
        Me.タイトル = New System.Windows.Forms.Label()
        Me.lblPSステータス = New System.Windows.Forms.Label()
        Me.btnFinish = New System.Windows.Forms.Button()
        Me.btnGO = New System.Windows.Forms.Button()
        Me.msgメイン = New System.Windows.Forms.Label()
        Me.PanelB = New System.Windows.Forms.Panel()
        Me.lbl動作環境メッセージ = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.info = New System.Windows.Forms.Label()
        Me.ボタンパネル = New System.Windows.Forms.Panel()
        Me.btnコンテンツを追加 = New System.Windows.Forms.Button()
        Me.btnヘルプ = New System.Windows.Forms.Button()
        Me.contextツール = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuライセンス認証 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuライセンス認証取消 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuナレローの削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuアップデート = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuオプション = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuスタートアップスキルアップ結果を削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuサウンドOFF = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuインストール科目表示 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuショートカットキーの設定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu完成例を表示しない = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuタスクバーを常に表示する = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuOfficeインストールチェックを無効にする = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuOffice起動時に型のキャストをしない = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuOffice起動チェックを無効にする = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu動画をInternetExplorerで再生する = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuシミュレーションサイズ自動調整を無効にする = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu自動アップデートを無効にする = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu既定のフォルダの場所を指定する = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuナレロー二重チェックを無効にする = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparatorPS10 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuプレミアムシステム = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu管理ツール = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuカスタム科目管理ツール = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu運用ツール = New System.Windows.Forms.ToolStripMenuItem()
        Me.separator管理ツール = New System.Windows.Forms.ToolStripSeparator()
        Me.menuCATツール = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCAT可視化ツール = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCATサマリーツール = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCATログ分析ツール = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCAL習熟度分析ツール = New System.Windows.Forms.ToolStripMenuItem()
        Me.separatorCAT = New System.Windows.Forms.ToolStripSeparator()
        Me.menu共有科目ツール = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuグループツール = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu出席管理 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu保存した管理ツールを開く = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuナレローへのフィードバック = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorPSツール = New System.Windows.Forms.ToolStripSeparator()
        Me.menuPS初期設定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorPSマニュアル = New System.Windows.Forms.ToolStripSeparator()
        Me.menuPSマニュアル = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuQuickGuideUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuQuickGuideAdministrator = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuQuickGuideOperator = New System.Windows.Forms.ToolStripMenuItem()
        Me.separatorManual = New System.Windows.Forms.ToolStripSeparator()
        Me.menuPSUserManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuPSAdministratorManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuPSOperatorManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.separatorCATマニュアル = New System.Windows.Forms.ToolStripSeparator()
        Me.menuCATGuideUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCATGuideAdministrator = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCATGuideOperator = New System.Windows.Forms.ToolStripMenuItem()
        Me.separatorAttendance = New System.Windows.Forms.ToolStripSeparator()
        Me.menuAttendanceUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAttendanceAdministrator = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorPSStaff = New System.Windows.Forms.ToolStripSeparator()
        Me.menuPSスタッフ専用 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuスタッフログイン = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuスタッフツール = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu問題募集科目開発モード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu問題募集科目を利用するにあたっての同意事項取消 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu共有科目ツール_スタッフ専用 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu共有科目開発モード = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuメールサポート管理ツール = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuPC時刻許容誤差範囲 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuマニュアル管理 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuスタートアップスキルチェックアンケート結果 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu研究開発権限アップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuWCF接続区分設定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習ログダミーデータ作成 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu即時メールサポートテスト = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuクーポン管理 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu研究開発 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu研究開発_prirelia = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu研究開発_prirelia_ログインログ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu研究開発_prirelia_ライセンス認証_新 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu研究開発_prirelia_ライセンス認証_旧 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu研究開発_telvibex = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu研究開発_CAT可視化ツール = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu研究開発_CATサマリーツール = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu研究開発_CATログ分析ツール = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu研究開発_CAT可視化ツール_スクール = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu研究開発_CATサマリーツール_スクール = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu研究開発_CATログ分析_スクール = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu研究開発_CAL分析ツール = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu研究開発_CAL分析ツール_スクール = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu研究開発_学習問題ログ1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu研究開発_学習問題ログ2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu研究開発_アイテムバンク = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu研究開発_アイテム分析 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu研究開発_CAT環境設定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu大学生協ログイン = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorStaff = New System.Windows.Forms.ToolStripSeparator()
        Me.menuスタッフ専用 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu開発環境バックアップ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuフルバックアップ = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu開発ツール = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuドキュメントのプロパティ削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuナレロープロジェクトをエクスポート = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu試験を無効にする = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuファイル名の置換 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuデジタル署名 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuデジタル署名_Verify = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu実行速度測定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu仮想デスクトップ構成ファイル作成 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu仮想デスクトップ構成ファイル表示 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習時間データ取得 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAzure時刻検証 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCAT開発支援ツール = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCAT環境設定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuアクセス管理_すべてのスクール = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu習熟度分析 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuDalrorioUniqueKey = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu複数のExcelワークブックを結合 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuExcelカレントセルの配置 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuOfficeファイルベリファイ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuOfficeファイルベリファイ_Excel = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuOfficeファイルベリファイ_Word = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuOfficeファイルベリファイ_PowerPoint = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu正解不正解フォーム表示 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuバージョン変更 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuバージョン変更_old = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuデモ最終処理 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuサブフォルダ名一覧をクリップボードにコピー = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuファイル名一覧をクリップボードにコピー = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuPowerPointシナリオ印刷 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu暗号化と復号化 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu暗号化 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu復号化 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu暗号化されているか = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu製品情報出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuナレロー色設定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuOffce起動の問題をWin7用にする = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuマニフェストを埋め込む = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu創価大学修正20230511 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu動画ファイルサイズ分析 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu購入チェック製品条件テスト = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu学習内容を出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuインストールライセンス認証 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuインストール = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuインストールする = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuアンインストールする = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuアンインストールする_すべて = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuライセンス認証メニュー = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu認証する = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu認証を取り消す = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu認証を取り消す_すべて = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuナレロークラウド = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuアップデートと同期 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuプログラムをアップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu科目バージョン管理 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuコンテンツをインストール = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuコンテンツをアンインストール = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuセットアップビルダ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMSIビルダ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu疑似ClientPC = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu試験ビルダ = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuライセンス認証スタッフ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuシリアルNO検索 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuシリアルNO検索_大量出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuシリアルNO発行 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuシリアルNO差し込み印刷 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuシリアルNO差し込み印刷_差し込み印刷 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuシリアルNO差し込み印刷_アップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuシリアルNO差し込み印刷_ダウンロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuオンライン購入者へメール送信 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuデジタルライセンスカード = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparatorStaffLogin = New System.Windows.Forms.ToolStripSeparator()
        Me.menuオフラインシリアルNO発行 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuオフラインシリアルNO暗号化CSV = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuオフラインシリアルNO暗号化XML = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuオフラインシリアルNOチェック = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuPS利用権 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuWorkingを出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuデモがあるかチェック = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuローカライズ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuローカライズ_リソースバインドコードをコピー = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuローカライズ_言語を指定する = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuローカライズ_ResourceManagerを起動 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuローカライズ_ControlsPropertiesManagerを起動 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuローカライズ_言語リストを出力する = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuローカライズ_フォーム名を出力する = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuローカライズ_クラス名を出力する = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuライセンス認証_大学生協 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuその他 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuすべての科目を表示 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuOffice起動チェックを無効にする_staff = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnツール = New System.Windows.Forms.Button()
        Me.btn次へ = New System.Windows.Forms.Button()
        Me.btn終了 = New System.Windows.Forms.Button()
        Me.lbl科目ありません = New System.Windows.Forms.Label()
        Me.contextヘルプ = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuご利用の手引き = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuバージョン情報 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuインストール履歴 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuエラーログ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu使用許諾契約書 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu個人情報同意書 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuアンケート = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuナレローのホームページ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuナレローカスタマーサポート = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuナレローに関するお問い合わせ = New System.Windows.Forms.ToolStripMenuItem()
        Me.contextスタッフツール = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu科目_アップロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu科目_アップロード_コンテンツ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu科目_アップロード_QuestionData = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu科目_アップロード_正解 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu科目_ダウンロード = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu科目_ダウンロード_コンテンツ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu科目_ダウンロード_QuestionData = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu科目_ダウンロード_正解 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu科目_インポート = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu科目_インポート_コンテンツ = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu科目_インポート_QuestionData = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu科目_インポート_QuestionDataコンペア = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu科目_削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu科目_クリーニング = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu科目_クリーニング_クラウド = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu科目_クリーニング_ローカル = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelU.SuspendLayout()
        Me.pn習熟度バー.SuspendLayout()
        CType(Me.習熟度バー, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelB.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ボタンパネル.SuspendLayout()
        Me.contextツール.SuspendLayout()
        Me.contextヘルプ.SuspendLayout()
        Me.contextスタッフツール.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'PictureBox5
        '
        resources.ApplyResources(Me.PictureBox5, "PictureBox5")
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.TabStop = False
        '
        'PictureBox3
        '
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabStop = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabStop = True
        '
        'LinkLabel2
        '
        resources.ApplyResources(Me.LinkLabel2, "LinkLabel2")
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.TabStop = True
        '
        'myListView
        '
        Me.myListView.BackgroundImageTiled = True
        resources.ApplyResources(Me.myListView, "myListView")
        Me.myListView.FullRowSelect = True
        Me.myListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.myListView.HideSelection = False
        Me.myListView.Name = "myListView"
        Me.myListView.ShowItemToolTips = True
        Me.myListView.UseCompatibleStateImageBehavior = False
        Me.myListView.View = System.Windows.Forms.View.Details
        '
        'PanelU
        '
        Me.PanelU.Controls.Add(Me.lblクリアスター)
        Me.PanelU.Controls.Add(Me.lbl利用者識別子)
        Me.PanelU.Controls.Add(Me.pnHirakegoma)
        Me.PanelU.Controls.Add(Me.pn習熟度バー)
        Me.PanelU.Controls.Add(Me.llblランキング)
        Me.PanelU.Controls.Add(Me.llblポイントについて)
        Me.PanelU.Controls.Add(Me.llbl学習計画)
        Me.PanelU.Controls.Add(Me.rtxtLearningInfomation)
        Me.PanelU.Controls.Add(Me.GroupBox1)
        Me.PanelU.Controls.Add(Me.Logo)
        Me.PanelU.Controls.Add(Me.btnAddCntents)
        Me.PanelU.Controls.Add(Me.タイトル)
        Me.PanelU.Controls.Add(Me.lblPSステータス)
        Me.PanelU.Controls.Add(Me.btnFinish)
        Me.PanelU.Controls.Add(Me.btnGO)
        Me.PanelU.Controls.Add(Me.msgメイン)
        resources.ApplyResources(Me.PanelU, "PanelU")
        Me.PanelU.Name = "PanelU"
        '
        'lblクリアスター
        '
        resources.ApplyResources(Me.lblクリアスター, "lblクリアスター")
        Me.lblクリアスター.Name = "lblクリアスター"
        '
        'lbl利用者識別子
        '
        resources.ApplyResources(Me.lbl利用者識別子, "lbl利用者識別子")
        Me.lbl利用者識別子.Name = "lbl利用者識別子"
        '
        'pnHirakegoma
        '
        resources.ApplyResources(Me.pnHirakegoma, "pnHirakegoma")
        Me.pnHirakegoma.Name = "pnHirakegoma"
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
        Me.rtxtLearningInfomation.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbすべて)
        Me.GroupBox1.Controls.Add(Me.rb試験)
        Me.GroupBox1.Controls.Add(Me.rb学習)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'rbすべて
        '
        resources.ApplyResources(Me.rbすべて, "rbすべて")
        Me.rbすべて.Checked = True
        Me.rbすべて.Name = "rbすべて"
        Me.rbすべて.TabStop = True
        Me.rbすべて.UseVisualStyleBackColor = True
        '
        'rb試験
        '
        resources.ApplyResources(Me.rb試験, "rb試験")
        Me.rb試験.Name = "rb試験"
        Me.rb試験.UseVisualStyleBackColor = True
        '
        'rb学習
        '
        resources.ApplyResources(Me.rb学習, "rb学習")
        Me.rb学習.Name = "rb学習"
        Me.rb学習.UseVisualStyleBackColor = True
        '
        'Logo
        '
        resources.ApplyResources(Me.Logo, "Logo")
        Me.Logo.Name = "Logo"
        Me.Logo.TabStop = False
        '
        'btnAddCntents
        '
        Me.btnAddCntents.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnAddCntents, "btnAddCntents")
        Me.btnAddCntents.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAddCntents.Name = "btnAddCntents"
        Me.btnAddCntents.UseVisualStyleBackColor = True
        '
        'タイトル
        '
        resources.ApplyResources(Me.タイトル, "タイトル")
        Me.タイトル.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.タイトル.Name = "タイトル"
        '
        'lblPSステータス
        '
        resources.ApplyResources(Me.lblPSステータス, "lblPSステータス")
        Me.lblPSステータス.Name = "lblPSステータス"
        '
        'btnFinish
        '
        Me.btnFinish.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnFinish, "btnFinish")
        Me.btnFinish.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.UseVisualStyleBackColor = True
        '
        'btnGO
        '
        Me.btnGO.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnGO, "btnGO")
        Me.btnGO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnGO.Name = "btnGO"
        Me.btnGO.UseVisualStyleBackColor = True
        '
        'msgメイン
        '
        resources.ApplyResources(Me.msgメイン, "msgメイン")
        Me.msgメイン.ForeColor = System.Drawing.Color.Navy
        Me.msgメイン.Name = "msgメイン"
        '
        'PanelB
        '
        Me.PanelB.Controls.Add(Me.lbl動作環境メッセージ)
        Me.PanelB.Controls.Add(Me.Panel1)
        resources.ApplyResources(Me.PanelB, "PanelB")
        Me.PanelB.Name = "PanelB"
        '
        'lbl動作環境メッセージ
        '
        resources.ApplyResources(Me.lbl動作環境メッセージ, "lbl動作環境メッセージ")
        Me.lbl動作環境メッセージ.ForeColor = System.Drawing.Color.Navy
        Me.lbl動作環境メッセージ.Name = "lbl動作環境メッセージ"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.info)
        Me.Panel1.Controls.Add(Me.ボタンパネル)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'info
        '
        resources.ApplyResources(Me.info, "info")
        Me.info.ForeColor = System.Drawing.Color.Black
        Me.info.Name = "info"
        '
        'ボタンパネル
        '
        Me.ボタンパネル.Controls.Add(Me.btnコンテンツを追加)
        Me.ボタンパネル.Controls.Add(Me.btnヘルプ)
        Me.ボタンパネル.Controls.Add(Me.btnツール)
        Me.ボタンパネル.Controls.Add(Me.btn次へ)
        Me.ボタンパネル.Controls.Add(Me.btn終了)
        resources.ApplyResources(Me.ボタンパネル, "ボタンパネル")
        Me.ボタンパネル.Name = "ボタンパネル"
        '
        'btnコンテンツを追加
        '
        Me.btnコンテンツを追加.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnコンテンツを追加, "btnコンテンツを追加")
        Me.btnコンテンツを追加.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnコンテンツを追加.Name = "btnコンテンツを追加"
        Me.btnコンテンツを追加.UseVisualStyleBackColor = True
        '
        'btnヘルプ
        '
        Me.btnヘルプ.BackColor = System.Drawing.Color.White
        Me.btnヘルプ.ContextMenuStrip = Me.contextツール
        resources.ApplyResources(Me.btnヘルプ, "btnヘルプ")
        Me.btnヘルプ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnヘルプ.Name = "btnヘルプ"
        Me.btnヘルプ.UseVisualStyleBackColor = True
        '
        'contextツール
        '
        Me.contextツール.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.contextツール.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuライセンス認証, Me.menuライセンス認証取消, Me.menuナレローの削除, Me.ToolStripSeparator16, Me.menuアップデート, Me.menuオプション, Me.ToolStripSeparatorPS10, Me.menuプレミアムシステム, Me.menu研究開発, Me.menu大学生協ログイン, Me.SeparatorStaff, Me.menuスタッフ専用})
        Me.contextツール.Name = "contextツール"
        resources.ApplyResources(Me.contextツール, "contextツール")
        '
        'menuライセンス認証
        '
        Me.menuライセンス認証.Name = "menuライセンス認証"
        resources.ApplyResources(Me.menuライセンス認証, "menuライセンス認証")
        '
        'menuライセンス認証取消
        '
        Me.menuライセンス認証取消.Name = "menuライセンス認証取消"
        resources.ApplyResources(Me.menuライセンス認証取消, "menuライセンス認証取消")
        '
        'menuナレローの削除
        '
        Me.menuナレローの削除.Name = "menuナレローの削除"
        resources.ApplyResources(Me.menuナレローの削除, "menuナレローの削除")
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        resources.ApplyResources(Me.ToolStripSeparator16, "ToolStripSeparator16")
        '
        'menuアップデート
        '
        Me.menuアップデート.Name = "menuアップデート"
        resources.ApplyResources(Me.menuアップデート, "menuアップデート")
        '
        'menuオプション
        '
        Me.menuオプション.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuスタートアップスキルアップ結果を削除, Me.menuサウンドOFF, Me.menuインストール科目表示, Me.menuショートカットキーの設定, Me.menu完成例を表示しない, Me.menuタスクバーを常に表示する, Me.menuOfficeインストールチェックを無効にする, Me.menuOffice起動時に型のキャストをしない, Me.menuOffice起動チェックを無効にする, Me.menu動画をInternetExplorerで再生する, Me.menuシミュレーションサイズ自動調整を無効にする, Me.menu自動アップデートを無効にする, Me.menu既定のフォルダの場所を指定する, Me.menuナレロー二重チェックを無効にする})
        Me.menuオプション.Name = "menuオプション"
        resources.ApplyResources(Me.menuオプション, "menuオプション")
        '
        'menuスタートアップスキルアップ結果を削除
        '
        Me.menuスタートアップスキルアップ結果を削除.Name = "menuスタートアップスキルアップ結果を削除"
        resources.ApplyResources(Me.menuスタートアップスキルアップ結果を削除, "menuスタートアップスキルアップ結果を削除")
        '
        'menuサウンドOFF
        '
        Me.menuサウンドOFF.CheckOnClick = True
        Me.menuサウンドOFF.Name = "menuサウンドOFF"
        resources.ApplyResources(Me.menuサウンドOFF, "menuサウンドOFF")
        '
        'menuインストール科目表示
        '
        Me.menuインストール科目表示.CheckOnClick = True
        Me.menuインストール科目表示.Name = "menuインストール科目表示"
        resources.ApplyResources(Me.menuインストール科目表示, "menuインストール科目表示")
        '
        'menuショートカットキーの設定
        '
        Me.menuショートカットキーの設定.Name = "menuショートカットキーの設定"
        resources.ApplyResources(Me.menuショートカットキーの設定, "menuショートカットキーの設定")
        '
        'menu完成例を表示しない
        '
        Me.menu完成例を表示しない.CheckOnClick = True
        Me.menu完成例を表示しない.Name = "menu完成例を表示しない"
        resources.ApplyResources(Me.menu完成例を表示しない, "menu完成例を表示しない")
        '
        'menuタスクバーを常に表示する
        '
        Me.menuタスクバーを常に表示する.CheckOnClick = True
        Me.menuタスクバーを常に表示する.Name = "menuタスクバーを常に表示する"
        resources.ApplyResources(Me.menuタスクバーを常に表示する, "menuタスクバーを常に表示する")
        '
        'menuOfficeインストールチェックを無効にする
        '
        Me.menuOfficeインストールチェックを無効にする.CheckOnClick = True
        Me.menuOfficeインストールチェックを無効にする.Name = "menuOfficeインストールチェックを無効にする"
        resources.ApplyResources(Me.menuOfficeインストールチェックを無効にする, "menuOfficeインストールチェックを無効にする")
        '
        'menuOffice起動時に型のキャストをしない
        '
        Me.menuOffice起動時に型のキャストをしない.CheckOnClick = True
        Me.menuOffice起動時に型のキャストをしない.Name = "menuOffice起動時に型のキャストをしない"
        resources.ApplyResources(Me.menuOffice起動時に型のキャストをしない, "menuOffice起動時に型のキャストをしない")
        '
        'menuOffice起動チェックを無効にする
        '
        Me.menuOffice起動チェックを無効にする.CheckOnClick = True
        Me.menuOffice起動チェックを無効にする.Name = "menuOffice起動チェックを無効にする"
        resources.ApplyResources(Me.menuOffice起動チェックを無効にする, "menuOffice起動チェックを無効にする")
        '
        'menu動画をInternetExplorerで再生する
        '
        Me.menu動画をInternetExplorerで再生する.CheckOnClick = True
        Me.menu動画をInternetExplorerで再生する.Name = "menu動画をInternetExplorerで再生する"
        resources.ApplyResources(Me.menu動画をInternetExplorerで再生する, "menu動画をInternetExplorerで再生する")
        '
        'menuシミュレーションサイズ自動調整を無効にする
        '
        Me.menuシミュレーションサイズ自動調整を無効にする.CheckOnClick = True
        Me.menuシミュレーションサイズ自動調整を無効にする.Name = "menuシミュレーションサイズ自動調整を無効にする"
        resources.ApplyResources(Me.menuシミュレーションサイズ自動調整を無効にする, "menuシミュレーションサイズ自動調整を無効にする")
        '
        'menu自動アップデートを無効にする
        '
        Me.menu自動アップデートを無効にする.CheckOnClick = True
        Me.menu自動アップデートを無効にする.Name = "menu自動アップデートを無効にする"
        resources.ApplyResources(Me.menu自動アップデートを無効にする, "menu自動アップデートを無効にする")
        '
        'menu既定のフォルダの場所を指定する
        '
        Me.menu既定のフォルダの場所を指定する.CheckOnClick = True
        Me.menu既定のフォルダの場所を指定する.Name = "menu既定のフォルダの場所を指定する"
        resources.ApplyResources(Me.menu既定のフォルダの場所を指定する, "menu既定のフォルダの場所を指定する")
        '
        'menuナレロー二重チェックを無効にする
        '
        Me.menuナレロー二重チェックを無効にする.CheckOnClick = True
        Me.menuナレロー二重チェックを無効にする.Name = "menuナレロー二重チェックを無効にする"
        resources.ApplyResources(Me.menuナレロー二重チェックを無効にする, "menuナレロー二重チェックを無効にする")
        '
        'ToolStripSeparatorPS10
        '
        Me.ToolStripSeparatorPS10.Name = "ToolStripSeparatorPS10"
        resources.ApplyResources(Me.ToolStripSeparatorPS10, "ToolStripSeparatorPS10")
        '
        'menuプレミアムシステム
        '
        Me.menuプレミアムシステム.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu管理ツール, Me.menuカスタム科目管理ツール, Me.menu運用ツール, Me.separator管理ツール, Me.menuCATツール, Me.menuCAL習熟度分析ツール, Me.separatorCAT, Me.menu共有科目ツール, Me.menuグループツール, Me.menu出席管理, Me.menu保存した管理ツールを開く, Me.menuナレローへのフィードバック, Me.SeparatorPSツール, Me.menuPS初期設定, Me.SeparatorPSマニュアル, Me.menuPSマニュアル, Me.SeparatorPSStaff, Me.menuPSスタッフ専用})
        Me.menuプレミアムシステム.Name = "menuプレミアムシステム"
        resources.ApplyResources(Me.menuプレミアムシステム, "menuプレミアムシステム")
        '
        'menu管理ツール
        '
        Me.menu管理ツール.Name = "menu管理ツール"
        resources.ApplyResources(Me.menu管理ツール, "menu管理ツール")
        '
        'menuカスタム科目管理ツール
        '
        Me.menuカスタム科目管理ツール.Name = "menuカスタム科目管理ツール"
        resources.ApplyResources(Me.menuカスタム科目管理ツール, "menuカスタム科目管理ツール")
        '
        'menu運用ツール
        '
        Me.menu運用ツール.Name = "menu運用ツール"
        resources.ApplyResources(Me.menu運用ツール, "menu運用ツール")
        '
        'separator管理ツール
        '
        Me.separator管理ツール.Name = "separator管理ツール"
        resources.ApplyResources(Me.separator管理ツール, "separator管理ツール")
        '
        'menuCATツール
        '
        Me.menuCATツール.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuCAT可視化ツール, Me.menuCATサマリーツール, Me.menuCATログ分析ツール})
        Me.menuCATツール.Name = "menuCATツール"
        resources.ApplyResources(Me.menuCATツール, "menuCATツール")
        '
        'menuCAT可視化ツール
        '
        Me.menuCAT可視化ツール.Name = "menuCAT可視化ツール"
        resources.ApplyResources(Me.menuCAT可視化ツール, "menuCAT可視化ツール")
        '
        'menuCATサマリーツール
        '
        Me.menuCATサマリーツール.Name = "menuCATサマリーツール"
        resources.ApplyResources(Me.menuCATサマリーツール, "menuCATサマリーツール")
        '
        'menuCATログ分析ツール
        '
        Me.menuCATログ分析ツール.Name = "menuCATログ分析ツール"
        resources.ApplyResources(Me.menuCATログ分析ツール, "menuCATログ分析ツール")
        '
        'menuCAL習熟度分析ツール
        '
        Me.menuCAL習熟度分析ツール.Name = "menuCAL習熟度分析ツール"
        resources.ApplyResources(Me.menuCAL習熟度分析ツール, "menuCAL習熟度分析ツール")
        '
        'separatorCAT
        '
        Me.separatorCAT.Name = "separatorCAT"
        resources.ApplyResources(Me.separatorCAT, "separatorCAT")
        '
        'menu共有科目ツール
        '
        Me.menu共有科目ツール.Name = "menu共有科目ツール"
        resources.ApplyResources(Me.menu共有科目ツール, "menu共有科目ツール")
        '
        'menuグループツール
        '
        Me.menuグループツール.Name = "menuグループツール"
        resources.ApplyResources(Me.menuグループツール, "menuグループツール")
        '
        'menu出席管理
        '
        Me.menu出席管理.Name = "menu出席管理"
        resources.ApplyResources(Me.menu出席管理, "menu出席管理")
        '
        'menu保存した管理ツールを開く
        '
        Me.menu保存した管理ツールを開く.Name = "menu保存した管理ツールを開く"
        resources.ApplyResources(Me.menu保存した管理ツールを開く, "menu保存した管理ツールを開く")
        '
        'menuナレローへのフィードバック
        '
        Me.menuナレローへのフィードバック.Name = "menuナレローへのフィードバック"
        resources.ApplyResources(Me.menuナレローへのフィードバック, "menuナレローへのフィードバック")
        '
        'SeparatorPSツール
        '
        Me.SeparatorPSツール.Name = "SeparatorPSツール"
        resources.ApplyResources(Me.SeparatorPSツール, "SeparatorPSツール")
        '
        'menuPS初期設定
        '
        Me.menuPS初期設定.Name = "menuPS初期設定"
        resources.ApplyResources(Me.menuPS初期設定, "menuPS初期設定")
        '
        'SeparatorPSマニュアル
        '
        Me.SeparatorPSマニュアル.Name = "SeparatorPSマニュアル"
        resources.ApplyResources(Me.SeparatorPSマニュアル, "SeparatorPSマニュアル")
        '
        'menuPSマニュアル
        '
        Me.menuPSマニュアル.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuQuickGuideUser, Me.menuQuickGuideAdministrator, Me.menuQuickGuideOperator, Me.separatorManual, Me.menuPSUserManual, Me.menuPSAdministratorManual, Me.menuPSOperatorManual, Me.separatorCATマニュアル, Me.menuCATGuideUser, Me.menuCATGuideAdministrator, Me.menuCATGuideOperator, Me.separatorAttendance, Me.menuAttendanceUser, Me.menuAttendanceAdministrator})
        Me.menuPSマニュアル.Name = "menuPSマニュアル"
        resources.ApplyResources(Me.menuPSマニュアル, "menuPSマニュアル")
        '
        'menuQuickGuideUser
        '
        Me.menuQuickGuideUser.Name = "menuQuickGuideUser"
        resources.ApplyResources(Me.menuQuickGuideUser, "menuQuickGuideUser")
        '
        'menuQuickGuideAdministrator
        '
        Me.menuQuickGuideAdministrator.Name = "menuQuickGuideAdministrator"
        resources.ApplyResources(Me.menuQuickGuideAdministrator, "menuQuickGuideAdministrator")
        '
        'menuQuickGuideOperator
        '
        Me.menuQuickGuideOperator.Name = "menuQuickGuideOperator"
        resources.ApplyResources(Me.menuQuickGuideOperator, "menuQuickGuideOperator")
        '
        'separatorManual
        '
        Me.separatorManual.Name = "separatorManual"
        resources.ApplyResources(Me.separatorManual, "separatorManual")
        '
        'menuPSUserManual
        '
        Me.menuPSUserManual.Name = "menuPSUserManual"
        resources.ApplyResources(Me.menuPSUserManual, "menuPSUserManual")
        '
        'menuPSAdministratorManual
        '
        Me.menuPSAdministratorManual.Name = "menuPSAdministratorManual"
        resources.ApplyResources(Me.menuPSAdministratorManual, "menuPSAdministratorManual")
        '
        'menuPSOperatorManual
        '
        Me.menuPSOperatorManual.Name = "menuPSOperatorManual"
        resources.ApplyResources(Me.menuPSOperatorManual, "menuPSOperatorManual")
        '
        'separatorCATマニュアル
        '
        Me.separatorCATマニュアル.Name = "separatorCATマニュアル"
        resources.ApplyResources(Me.separatorCATマニュアル, "separatorCATマニュアル")
        '
        'menuCATGuideUser
        '
        Me.menuCATGuideUser.Name = "menuCATGuideUser"
        resources.ApplyResources(Me.menuCATGuideUser, "menuCATGuideUser")
        '
        'menuCATGuideAdministrator
        '
        Me.menuCATGuideAdministrator.Name = "menuCATGuideAdministrator"
        resources.ApplyResources(Me.menuCATGuideAdministrator, "menuCATGuideAdministrator")
        '
        'menuCATGuideOperator
        '
        Me.menuCATGuideOperator.Name = "menuCATGuideOperator"
        resources.ApplyResources(Me.menuCATGuideOperator, "menuCATGuideOperator")
        '
        'separatorAttendance
        '
        Me.separatorAttendance.Name = "separatorAttendance"
        resources.ApplyResources(Me.separatorAttendance, "separatorAttendance")
        '
        'menuAttendanceUser
        '
        Me.menuAttendanceUser.Name = "menuAttendanceUser"
        resources.ApplyResources(Me.menuAttendanceUser, "menuAttendanceUser")
        '
        'menuAttendanceAdministrator
        '
        Me.menuAttendanceAdministrator.Name = "menuAttendanceAdministrator"
        resources.ApplyResources(Me.menuAttendanceAdministrator, "menuAttendanceAdministrator")
        '
        'SeparatorPSStaff
        '
        Me.SeparatorPSStaff.Name = "SeparatorPSStaff"
        resources.ApplyResources(Me.SeparatorPSStaff, "SeparatorPSStaff")
        '
        'menuPSスタッフ専用
        '
        Me.menuPSスタッフ専用.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuスタッフログイン, Me.menuスタッフツール, Me.ToolStripSeparator21, Me.menu問題募集科目開発モード, Me.menu問題募集科目を利用するにあたっての同意事項取消, Me.ToolStripSeparator24, Me.menu共有科目ツール_スタッフ専用, Me.menu共有科目開発モード, Me.ToolStripSeparator22, Me.menuメールサポート管理ツール, Me.menuPC時刻許容誤差範囲, Me.menuマニュアル管理, Me.menuスタートアップスキルチェックアンケート結果, Me.menu研究開発権限アップロード, Me.ToolStripSeparator1, Me.menuWCF接続区分設定, Me.menu学習ログダミーデータ作成, Me.menu即時メールサポートテスト, Me.menuクーポン管理})
        Me.menuPSスタッフ専用.Name = "menuPSスタッフ専用"
        resources.ApplyResources(Me.menuPSスタッフ専用, "menuPSスタッフ専用")
        '
        'menuスタッフログイン
        '
        Me.menuスタッフログイン.CheckOnClick = True
        Me.menuスタッフログイン.Name = "menuスタッフログイン"
        resources.ApplyResources(Me.menuスタッフログイン, "menuスタッフログイン")
        '
        'menuスタッフツール
        '
        Me.menuスタッフツール.Name = "menuスタッフツール"
        resources.ApplyResources(Me.menuスタッフツール, "menuスタッフツール")
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        resources.ApplyResources(Me.ToolStripSeparator21, "ToolStripSeparator21")
        '
        'menu問題募集科目開発モード
        '
        Me.menu問題募集科目開発モード.CheckOnClick = True
        Me.menu問題募集科目開発モード.Name = "menu問題募集科目開発モード"
        resources.ApplyResources(Me.menu問題募集科目開発モード, "menu問題募集科目開発モード")
        '
        'menu問題募集科目を利用するにあたっての同意事項取消
        '
        Me.menu問題募集科目を利用するにあたっての同意事項取消.Name = "menu問題募集科目を利用するにあたっての同意事項取消"
        resources.ApplyResources(Me.menu問題募集科目を利用するにあたっての同意事項取消, "menu問題募集科目を利用するにあたっての同意事項取消")
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        resources.ApplyResources(Me.ToolStripSeparator24, "ToolStripSeparator24")
        '
        'menu共有科目ツール_スタッフ専用
        '
        Me.menu共有科目ツール_スタッフ専用.Name = "menu共有科目ツール_スタッフ専用"
        resources.ApplyResources(Me.menu共有科目ツール_スタッフ専用, "menu共有科目ツール_スタッフ専用")
        '
        'menu共有科目開発モード
        '
        Me.menu共有科目開発モード.CheckOnClick = True
        Me.menu共有科目開発モード.Name = "menu共有科目開発モード"
        resources.ApplyResources(Me.menu共有科目開発モード, "menu共有科目開発モード")
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        resources.ApplyResources(Me.ToolStripSeparator22, "ToolStripSeparator22")
        '
        'menuメールサポート管理ツール
        '
        Me.menuメールサポート管理ツール.Name = "menuメールサポート管理ツール"
        resources.ApplyResources(Me.menuメールサポート管理ツール, "menuメールサポート管理ツール")
        '
        'menuPC時刻許容誤差範囲
        '
        Me.menuPC時刻許容誤差範囲.Name = "menuPC時刻許容誤差範囲"
        resources.ApplyResources(Me.menuPC時刻許容誤差範囲, "menuPC時刻許容誤差範囲")
        '
        'menuマニュアル管理
        '
        Me.menuマニュアル管理.Name = "menuマニュアル管理"
        resources.ApplyResources(Me.menuマニュアル管理, "menuマニュアル管理")
        '
        'menuスタートアップスキルチェックアンケート結果
        '
        Me.menuスタートアップスキルチェックアンケート結果.Name = "menuスタートアップスキルチェックアンケート結果"
        resources.ApplyResources(Me.menuスタートアップスキルチェックアンケート結果, "menuスタートアップスキルチェックアンケート結果")
        '
        'menu研究開発権限アップロード
        '
        Me.menu研究開発権限アップロード.Name = "menu研究開発権限アップロード"
        resources.ApplyResources(Me.menu研究開発権限アップロード, "menu研究開発権限アップロード")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'menuWCF接続区分設定
        '
        Me.menuWCF接続区分設定.Name = "menuWCF接続区分設定"
        resources.ApplyResources(Me.menuWCF接続区分設定, "menuWCF接続区分設定")
        '
        'menu学習ログダミーデータ作成
        '
        Me.menu学習ログダミーデータ作成.Name = "menu学習ログダミーデータ作成"
        resources.ApplyResources(Me.menu学習ログダミーデータ作成, "menu学習ログダミーデータ作成")
        '
        'menu即時メールサポートテスト
        '
        Me.menu即時メールサポートテスト.Name = "menu即時メールサポートテスト"
        resources.ApplyResources(Me.menu即時メールサポートテスト, "menu即時メールサポートテスト")
        '
        'menuクーポン管理
        '
        Me.menuクーポン管理.Name = "menuクーポン管理"
        resources.ApplyResources(Me.menuクーポン管理, "menuクーポン管理")
        '
        'menu研究開発
        '
        Me.menu研究開発.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu研究開発_prirelia, Me.menu研究開発_telvibex})
        Me.menu研究開発.Name = "menu研究開発"
        resources.ApplyResources(Me.menu研究開発, "menu研究開発")
        '
        'menu研究開発_prirelia
        '
        Me.menu研究開発_prirelia.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu研究開発_prirelia_ログインログ, Me.menu研究開発_prirelia_ライセンス認証_新, Me.menu研究開発_prirelia_ライセンス認証_旧})
        Me.menu研究開発_prirelia.Name = "menu研究開発_prirelia"
        resources.ApplyResources(Me.menu研究開発_prirelia, "menu研究開発_prirelia")
        '
        'menu研究開発_prirelia_ログインログ
        '
        Me.menu研究開発_prirelia_ログインログ.Name = "menu研究開発_prirelia_ログインログ"
        resources.ApplyResources(Me.menu研究開発_prirelia_ログインログ, "menu研究開発_prirelia_ログインログ")
        '
        'menu研究開発_prirelia_ライセンス認証_新
        '
        Me.menu研究開発_prirelia_ライセンス認証_新.Name = "menu研究開発_prirelia_ライセンス認証_新"
        resources.ApplyResources(Me.menu研究開発_prirelia_ライセンス認証_新, "menu研究開発_prirelia_ライセンス認証_新")
        '
        'menu研究開発_prirelia_ライセンス認証_旧
        '
        Me.menu研究開発_prirelia_ライセンス認証_旧.Name = "menu研究開発_prirelia_ライセンス認証_旧"
        resources.ApplyResources(Me.menu研究開発_prirelia_ライセンス認証_旧, "menu研究開発_prirelia_ライセンス認証_旧")
        '
        'menu研究開発_telvibex
        '
        Me.menu研究開発_telvibex.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu研究開発_CAT可視化ツール, Me.menu研究開発_CATサマリーツール, Me.menu研究開発_CATログ分析ツール, Me.ToolStripSeparator18, Me.menu研究開発_CAT可視化ツール_スクール, Me.menu研究開発_CATサマリーツール_スクール, Me.menu研究開発_CATログ分析_スクール, Me.ToolStripSeparator17, Me.menu研究開発_CAL分析ツール, Me.menu研究開発_CAL分析ツール_スクール, Me.ToolStripSeparator13, Me.menu研究開発_学習問題ログ1, Me.menu研究開発_学習問題ログ2, Me.menu研究開発_アイテムバンク, Me.menu研究開発_アイテム分析, Me.menu研究開発_CAT環境設定})
        Me.menu研究開発_telvibex.Name = "menu研究開発_telvibex"
        resources.ApplyResources(Me.menu研究開発_telvibex, "menu研究開発_telvibex")
        '
        'menu研究開発_CAT可視化ツール
        '
        Me.menu研究開発_CAT可視化ツール.Name = "menu研究開発_CAT可視化ツール"
        resources.ApplyResources(Me.menu研究開発_CAT可視化ツール, "menu研究開発_CAT可視化ツール")
        '
        'menu研究開発_CATサマリーツール
        '
        Me.menu研究開発_CATサマリーツール.Name = "menu研究開発_CATサマリーツール"
        resources.ApplyResources(Me.menu研究開発_CATサマリーツール, "menu研究開発_CATサマリーツール")
        '
        'menu研究開発_CATログ分析ツール
        '
        Me.menu研究開発_CATログ分析ツール.Name = "menu研究開発_CATログ分析ツール"
        resources.ApplyResources(Me.menu研究開発_CATログ分析ツール, "menu研究開発_CATログ分析ツール")
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        resources.ApplyResources(Me.ToolStripSeparator18, "ToolStripSeparator18")
        '
        'menu研究開発_CAT可視化ツール_スクール
        '
        Me.menu研究開発_CAT可視化ツール_スクール.Name = "menu研究開発_CAT可視化ツール_スクール"
        resources.ApplyResources(Me.menu研究開発_CAT可視化ツール_スクール, "menu研究開発_CAT可視化ツール_スクール")
        '
        'menu研究開発_CATサマリーツール_スクール
        '
        Me.menu研究開発_CATサマリーツール_スクール.Name = "menu研究開発_CATサマリーツール_スクール"
        resources.ApplyResources(Me.menu研究開発_CATサマリーツール_スクール, "menu研究開発_CATサマリーツール_スクール")
        '
        'menu研究開発_CATログ分析_スクール
        '
        Me.menu研究開発_CATログ分析_スクール.Name = "menu研究開発_CATログ分析_スクール"
        resources.ApplyResources(Me.menu研究開発_CATログ分析_スクール, "menu研究開発_CATログ分析_スクール")
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        resources.ApplyResources(Me.ToolStripSeparator17, "ToolStripSeparator17")
        '
        'menu研究開発_CAL分析ツール
        '
        Me.menu研究開発_CAL分析ツール.Name = "menu研究開発_CAL分析ツール"
        resources.ApplyResources(Me.menu研究開発_CAL分析ツール, "menu研究開発_CAL分析ツール")
        '
        'menu研究開発_CAL分析ツール_スクール
        '
        Me.menu研究開発_CAL分析ツール_スクール.Name = "menu研究開発_CAL分析ツール_スクール"
        resources.ApplyResources(Me.menu研究開発_CAL分析ツール_スクール, "menu研究開発_CAL分析ツール_スクール")
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        resources.ApplyResources(Me.ToolStripSeparator13, "ToolStripSeparator13")
        '
        'menu研究開発_学習問題ログ1
        '
        Me.menu研究開発_学習問題ログ1.Name = "menu研究開発_学習問題ログ1"
        resources.ApplyResources(Me.menu研究開発_学習問題ログ1, "menu研究開発_学習問題ログ1")
        '
        'menu研究開発_学習問題ログ2
        '
        Me.menu研究開発_学習問題ログ2.Name = "menu研究開発_学習問題ログ2"
        resources.ApplyResources(Me.menu研究開発_学習問題ログ2, "menu研究開発_学習問題ログ2")
        '
        'menu研究開発_アイテムバンク
        '
        Me.menu研究開発_アイテムバンク.Name = "menu研究開発_アイテムバンク"
        resources.ApplyResources(Me.menu研究開発_アイテムバンク, "menu研究開発_アイテムバンク")
        '
        'menu研究開発_アイテム分析
        '
        Me.menu研究開発_アイテム分析.Name = "menu研究開発_アイテム分析"
        resources.ApplyResources(Me.menu研究開発_アイテム分析, "menu研究開発_アイテム分析")
        '
        'menu研究開発_CAT環境設定
        '
        Me.menu研究開発_CAT環境設定.Name = "menu研究開発_CAT環境設定"
        resources.ApplyResources(Me.menu研究開発_CAT環境設定, "menu研究開発_CAT環境設定")
        '
        'menu大学生協ログイン
        '
        Me.menu大学生協ログイン.Name = "menu大学生協ログイン"
        resources.ApplyResources(Me.menu大学生協ログイン, "menu大学生協ログイン")
        '
        'SeparatorStaff
        '
        Me.SeparatorStaff.Name = "SeparatorStaff"
        resources.ApplyResources(Me.SeparatorStaff, "SeparatorStaff")
        '
        'menuスタッフ専用
        '
        Me.menuスタッフ専用.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu開発環境バックアップ, Me.menuフルバックアップ, Me.ToolStripSeparator25, Me.menu開発ツール, Me.menuインストールライセンス認証, Me.menuナレロークラウド, Me.menuローカライズ, Me.menuライセンス認証_大学生協, Me.menuその他})
        Me.menuスタッフ専用.Name = "menuスタッフ専用"
        resources.ApplyResources(Me.menuスタッフ専用, "menuスタッフ専用")
        '
        'menu開発環境バックアップ
        '
        Me.menu開発環境バックアップ.Name = "menu開発環境バックアップ"
        resources.ApplyResources(Me.menu開発環境バックアップ, "menu開発環境バックアップ")
        '
        'menuフルバックアップ
        '
        Me.menuフルバックアップ.Name = "menuフルバックアップ"
        resources.ApplyResources(Me.menuフルバックアップ, "menuフルバックアップ")
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        resources.ApplyResources(Me.ToolStripSeparator25, "ToolStripSeparator25")
        '
        'menu開発ツール
        '
        Me.menu開発ツール.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuドキュメントのプロパティ削除, Me.ToolStripSeparator8, Me.menuナレロープロジェクトをエクスポート, Me.ToolStripSeparator14, Me.menu試験を無効にする, Me.ToolStripSeparator9, Me.menuファイル名の置換, Me.ToolStripSeparator10, Me.menuデジタル署名, Me.menuデジタル署名_Verify, Me.ToolStripSeparator26, Me.menu実行速度測定, Me.menu仮想デスクトップ構成ファイル作成, Me.menu仮想デスクトップ構成ファイル表示, Me.menu学習時間データ取得, Me.menuAzure時刻検証, Me.menuCAT開発支援ツール, Me.menuCAT環境設定, Me.menuアクセス管理_すべてのスクール, Me.menu習熟度分析, Me.menuDalrorioUniqueKey, Me.menu複数のExcelワークブックを結合, Me.menuExcelカレントセルの配置, Me.menuOfficeファイルベリファイ, Me.menu正解不正解フォーム表示, Me.menuバージョン変更, Me.menuバージョン変更_old, Me.menuデモ最終処理, Me.menuサブフォルダ名一覧をクリップボードにコピー, Me.menuファイル名一覧をクリップボードにコピー, Me.menuPowerPointシナリオ印刷, Me.menu暗号化と復号化, Me.menu製品情報出力, Me.menuナレロー色設定, Me.menuOffce起動の問題をWin7用にする, Me.menuマニフェストを埋め込む, Me.menu創価大学修正20230511, Me.menu動画ファイルサイズ分析, Me.menu購入チェック製品条件テスト, Me.menu学習内容を出力})
        Me.menu開発ツール.Name = "menu開発ツール"
        resources.ApplyResources(Me.menu開発ツール, "menu開発ツール")
        '
        'menuドキュメントのプロパティ削除
        '
        Me.menuドキュメントのプロパティ削除.Name = "menuドキュメントのプロパティ削除"
        resources.ApplyResources(Me.menuドキュメントのプロパティ削除, "menuドキュメントのプロパティ削除")
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'menuナレロープロジェクトをエクスポート
        '
        Me.menuナレロープロジェクトをエクスポート.Name = "menuナレロープロジェクトをエクスポート"
        resources.ApplyResources(Me.menuナレロープロジェクトをエクスポート, "menuナレロープロジェクトをエクスポート")
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        resources.ApplyResources(Me.ToolStripSeparator14, "ToolStripSeparator14")
        '
        'menu試験を無効にする
        '
        Me.menu試験を無効にする.CheckOnClick = True
        Me.menu試験を無効にする.Name = "menu試験を無効にする"
        resources.ApplyResources(Me.menu試験を無効にする, "menu試験を無効にする")
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'menuファイル名の置換
        '
        Me.menuファイル名の置換.Name = "menuファイル名の置換"
        resources.ApplyResources(Me.menuファイル名の置換, "menuファイル名の置換")
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'menuデジタル署名
        '
        Me.menuデジタル署名.Name = "menuデジタル署名"
        resources.ApplyResources(Me.menuデジタル署名, "menuデジタル署名")
        '
        'menuデジタル署名_Verify
        '
        Me.menuデジタル署名_Verify.Name = "menuデジタル署名_Verify"
        resources.ApplyResources(Me.menuデジタル署名_Verify, "menuデジタル署名_Verify")
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        resources.ApplyResources(Me.ToolStripSeparator26, "ToolStripSeparator26")
        '
        'menu実行速度測定
        '
        Me.menu実行速度測定.Name = "menu実行速度測定"
        resources.ApplyResources(Me.menu実行速度測定, "menu実行速度測定")
        '
        'menu仮想デスクトップ構成ファイル作成
        '
        Me.menu仮想デスクトップ構成ファイル作成.Name = "menu仮想デスクトップ構成ファイル作成"
        resources.ApplyResources(Me.menu仮想デスクトップ構成ファイル作成, "menu仮想デスクトップ構成ファイル作成")
        '
        'menu仮想デスクトップ構成ファイル表示
        '
        Me.menu仮想デスクトップ構成ファイル表示.Name = "menu仮想デスクトップ構成ファイル表示"
        resources.ApplyResources(Me.menu仮想デスクトップ構成ファイル表示, "menu仮想デスクトップ構成ファイル表示")
        '
        'menu学習時間データ取得
        '
        Me.menu学習時間データ取得.Name = "menu学習時間データ取得"
        resources.ApplyResources(Me.menu学習時間データ取得, "menu学習時間データ取得")
        '
        'menuAzure時刻検証
        '
        Me.menuAzure時刻検証.Name = "menuAzure時刻検証"
        resources.ApplyResources(Me.menuAzure時刻検証, "menuAzure時刻検証")
        '
        'menuCAT開発支援ツール
        '
        Me.menuCAT開発支援ツール.Name = "menuCAT開発支援ツール"
        resources.ApplyResources(Me.menuCAT開発支援ツール, "menuCAT開発支援ツール")
        '
        'menuCAT環境設定
        '
        Me.menuCAT環境設定.Name = "menuCAT環境設定"
        resources.ApplyResources(Me.menuCAT環境設定, "menuCAT環境設定")
        '
        'menuアクセス管理_すべてのスクール
        '
        Me.menuアクセス管理_すべてのスクール.Name = "menuアクセス管理_すべてのスクール"
        resources.ApplyResources(Me.menuアクセス管理_すべてのスクール, "menuアクセス管理_すべてのスクール")
        '
        'menu習熟度分析
        '
        Me.menu習熟度分析.Name = "menu習熟度分析"
        resources.ApplyResources(Me.menu習熟度分析, "menu習熟度分析")
        '
        'menuDalrorioUniqueKey
        '
        Me.menuDalrorioUniqueKey.Name = "menuDalrorioUniqueKey"
        resources.ApplyResources(Me.menuDalrorioUniqueKey, "menuDalrorioUniqueKey")
        '
        'menu複数のExcelワークブックを結合
        '
        Me.menu複数のExcelワークブックを結合.Name = "menu複数のExcelワークブックを結合"
        resources.ApplyResources(Me.menu複数のExcelワークブックを結合, "menu複数のExcelワークブックを結合")
        '
        'menuExcelカレントセルの配置
        '
        Me.menuExcelカレントセルの配置.Name = "menuExcelカレントセルの配置"
        resources.ApplyResources(Me.menuExcelカレントセルの配置, "menuExcelカレントセルの配置")
        '
        'menuOfficeファイルベリファイ
        '
        Me.menuOfficeファイルベリファイ.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuOfficeファイルベリファイ_Excel, Me.menuOfficeファイルベリファイ_Word, Me.menuOfficeファイルベリファイ_PowerPoint})
        Me.menuOfficeファイルベリファイ.Name = "menuOfficeファイルベリファイ"
        resources.ApplyResources(Me.menuOfficeファイルベリファイ, "menuOfficeファイルベリファイ")
        '
        'menuOfficeファイルベリファイ_Excel
        '
        Me.menuOfficeファイルベリファイ_Excel.Name = "menuOfficeファイルベリファイ_Excel"
        resources.ApplyResources(Me.menuOfficeファイルベリファイ_Excel, "menuOfficeファイルベリファイ_Excel")
        '
        'menuOfficeファイルベリファイ_Word
        '
        Me.menuOfficeファイルベリファイ_Word.Name = "menuOfficeファイルベリファイ_Word"
        resources.ApplyResources(Me.menuOfficeファイルベリファイ_Word, "menuOfficeファイルベリファイ_Word")
        '
        'menuOfficeファイルベリファイ_PowerPoint
        '
        Me.menuOfficeファイルベリファイ_PowerPoint.Name = "menuOfficeファイルベリファイ_PowerPoint"
        resources.ApplyResources(Me.menuOfficeファイルベリファイ_PowerPoint, "menuOfficeファイルベリファイ_PowerPoint")
        '
        'menu正解不正解フォーム表示
        '
        Me.menu正解不正解フォーム表示.Name = "menu正解不正解フォーム表示"
        resources.ApplyResources(Me.menu正解不正解フォーム表示, "menu正解不正解フォーム表示")
        '
        'menuバージョン変更
        '
        Me.menuバージョン変更.Name = "menuバージョン変更"
        resources.ApplyResources(Me.menuバージョン変更, "menuバージョン変更")
        '
        'menuバージョン変更_old
        '
        Me.menuバージョン変更_old.Name = "menuバージョン変更_old"
        resources.ApplyResources(Me.menuバージョン変更_old, "menuバージョン変更_old")
        '
        'menuデモ最終処理
        '
        Me.menuデモ最終処理.Name = "menuデモ最終処理"
        resources.ApplyResources(Me.menuデモ最終処理, "menuデモ最終処理")
        '
        'menuサブフォルダ名一覧をクリップボードにコピー
        '
        Me.menuサブフォルダ名一覧をクリップボードにコピー.Name = "menuサブフォルダ名一覧をクリップボードにコピー"
        resources.ApplyResources(Me.menuサブフォルダ名一覧をクリップボードにコピー, "menuサブフォルダ名一覧をクリップボードにコピー")
        '
        'menuファイル名一覧をクリップボードにコピー
        '
        Me.menuファイル名一覧をクリップボードにコピー.Name = "menuファイル名一覧をクリップボードにコピー"
        resources.ApplyResources(Me.menuファイル名一覧をクリップボードにコピー, "menuファイル名一覧をクリップボードにコピー")
        '
        'menuPowerPointシナリオ印刷
        '
        Me.menuPowerPointシナリオ印刷.Name = "menuPowerPointシナリオ印刷"
        resources.ApplyResources(Me.menuPowerPointシナリオ印刷, "menuPowerPointシナリオ印刷")
        '
        'menu暗号化と復号化
        '
        Me.menu暗号化と復号化.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu暗号化, Me.menu復号化, Me.menu暗号化されているか})
        Me.menu暗号化と復号化.Name = "menu暗号化と復号化"
        resources.ApplyResources(Me.menu暗号化と復号化, "menu暗号化と復号化")
        '
        'menu暗号化
        '
        Me.menu暗号化.Name = "menu暗号化"
        resources.ApplyResources(Me.menu暗号化, "menu暗号化")
        '
        'menu復号化
        '
        Me.menu復号化.Name = "menu復号化"
        resources.ApplyResources(Me.menu復号化, "menu復号化")
        '
        'menu暗号化されているか
        '
        Me.menu暗号化されているか.Name = "menu暗号化されているか"
        resources.ApplyResources(Me.menu暗号化されているか, "menu暗号化されているか")
        '
        'menu製品情報出力
        '
        Me.menu製品情報出力.Name = "menu製品情報出力"
        resources.ApplyResources(Me.menu製品情報出力, "menu製品情報出力")
        '
        'menuナレロー色設定
        '
        Me.menuナレロー色設定.Name = "menuナレロー色設定"
        resources.ApplyResources(Me.menuナレロー色設定, "menuナレロー色設定")
        '
        'menuOffce起動の問題をWin7用にする
        '
        Me.menuOffce起動の問題をWin7用にする.CheckOnClick = True
        Me.menuOffce起動の問題をWin7用にする.Name = "menuOffce起動の問題をWin7用にする"
        resources.ApplyResources(Me.menuOffce起動の問題をWin7用にする, "menuOffce起動の問題をWin7用にする")
        '
        'menuマニフェストを埋め込む
        '
        Me.menuマニフェストを埋め込む.Name = "menuマニフェストを埋め込む"
        resources.ApplyResources(Me.menuマニフェストを埋め込む, "menuマニフェストを埋め込む")
        '
        'menu創価大学修正20230511
        '
        Me.menu創価大学修正20230511.Name = "menu創価大学修正20230511"
        resources.ApplyResources(Me.menu創価大学修正20230511, "menu創価大学修正20230511")
        '
        'menu動画ファイルサイズ分析
        '
        Me.menu動画ファイルサイズ分析.Name = "menu動画ファイルサイズ分析"
        resources.ApplyResources(Me.menu動画ファイルサイズ分析, "menu動画ファイルサイズ分析")
        '
        'menu購入チェック製品条件テスト
        '
        Me.menu購入チェック製品条件テスト.Name = "menu購入チェック製品条件テスト"
        resources.ApplyResources(Me.menu購入チェック製品条件テスト, "menu購入チェック製品条件テスト")
        '
        'menu学習内容を出力
        '
        Me.menu学習内容を出力.Name = "menu学習内容を出力"
        resources.ApplyResources(Me.menu学習内容を出力, "menu学習内容を出力")
        '
        'menuインストールライセンス認証
        '
        Me.menuインストールライセンス認証.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuインストール, Me.menuライセンス認証メニュー})
        Me.menuインストールライセンス認証.Name = "menuインストールライセンス認証"
        resources.ApplyResources(Me.menuインストールライセンス認証, "menuインストールライセンス認証")
        '
        'menuインストール
        '
        Me.menuインストール.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuインストールする, Me.menuアンインストールする, Me.menuアンインストールする_すべて})
        Me.menuインストール.Name = "menuインストール"
        resources.ApplyResources(Me.menuインストール, "menuインストール")
        '
        'menuインストールする
        '
        Me.menuインストールする.Name = "menuインストールする"
        resources.ApplyResources(Me.menuインストールする, "menuインストールする")
        '
        'menuアンインストールする
        '
        Me.menuアンインストールする.Name = "menuアンインストールする"
        resources.ApplyResources(Me.menuアンインストールする, "menuアンインストールする")
        '
        'menuアンインストールする_すべて
        '
        Me.menuアンインストールする_すべて.Name = "menuアンインストールする_すべて"
        resources.ApplyResources(Me.menuアンインストールする_すべて, "menuアンインストールする_すべて")
        '
        'menuライセンス認証メニュー
        '
        Me.menuライセンス認証メニュー.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu認証する, Me.menu認証を取り消す, Me.menu認証を取り消す_すべて})
        Me.menuライセンス認証メニュー.Name = "menuライセンス認証メニュー"
        resources.ApplyResources(Me.menuライセンス認証メニュー, "menuライセンス認証メニュー")
        '
        'menu認証する
        '
        Me.menu認証する.Name = "menu認証する"
        resources.ApplyResources(Me.menu認証する, "menu認証する")
        '
        'menu認証を取り消す
        '
        Me.menu認証を取り消す.Name = "menu認証を取り消す"
        resources.ApplyResources(Me.menu認証を取り消す, "menu認証を取り消す")
        '
        'menu認証を取り消す_すべて
        '
        Me.menu認証を取り消す_すべて.Name = "menu認証を取り消す_すべて"
        resources.ApplyResources(Me.menu認証を取り消す_すべて, "menu認証を取り消す_すべて")
        '
        'menuナレロークラウド
        '
        Me.menuナレロークラウド.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuアップデートと同期, Me.ToolStripSeparator3, Me.menuプログラムをアップロード, Me.menu科目バージョン管理, Me.ToolStripSeparator23, Me.menuコンテンツをインストール, Me.menuコンテンツをアンインストール, Me.ToolStripSeparator5, Me.menuセットアップビルダ, Me.menuMSIビルダ, Me.menu疑似ClientPC, Me.menu試験ビルダ, Me.ToolStripSeparator6, Me.menuライセンス認証スタッフ, Me.menuPS利用権, Me.ToolStripSeparator15, Me.menuWorkingを出力, Me.menuデモがあるかチェック})
        Me.menuナレロークラウド.Name = "menuナレロークラウド"
        resources.ApplyResources(Me.menuナレロークラウド, "menuナレロークラウド")
        '
        'menuアップデートと同期
        '
        Me.menuアップデートと同期.Name = "menuアップデートと同期"
        resources.ApplyResources(Me.menuアップデートと同期, "menuアップデートと同期")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'menuプログラムをアップロード
        '
        Me.menuプログラムをアップロード.Name = "menuプログラムをアップロード"
        resources.ApplyResources(Me.menuプログラムをアップロード, "menuプログラムをアップロード")
        '
        'menu科目バージョン管理
        '
        Me.menu科目バージョン管理.Name = "menu科目バージョン管理"
        resources.ApplyResources(Me.menu科目バージョン管理, "menu科目バージョン管理")
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        resources.ApplyResources(Me.ToolStripSeparator23, "ToolStripSeparator23")
        '
        'menuコンテンツをインストール
        '
        Me.menuコンテンツをインストール.Name = "menuコンテンツをインストール"
        resources.ApplyResources(Me.menuコンテンツをインストール, "menuコンテンツをインストール")
        '
        'menuコンテンツをアンインストール
        '
        Me.menuコンテンツをアンインストール.Name = "menuコンテンツをアンインストール"
        resources.ApplyResources(Me.menuコンテンツをアンインストール, "menuコンテンツをアンインストール")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'menuセットアップビルダ
        '
        Me.menuセットアップビルダ.Name = "menuセットアップビルダ"
        resources.ApplyResources(Me.menuセットアップビルダ, "menuセットアップビルダ")
        '
        'menuMSIビルダ
        '
        Me.menuMSIビルダ.Name = "menuMSIビルダ"
        resources.ApplyResources(Me.menuMSIビルダ, "menuMSIビルダ")
        '
        'menu疑似ClientPC
        '
        Me.menu疑似ClientPC.Name = "menu疑似ClientPC"
        resources.ApplyResources(Me.menu疑似ClientPC, "menu疑似ClientPC")
        '
        'menu試験ビルダ
        '
        Me.menu試験ビルダ.Name = "menu試験ビルダ"
        resources.ApplyResources(Me.menu試験ビルダ, "menu試験ビルダ")
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'menuライセンス認証スタッフ
        '
        Me.menuライセンス認証スタッフ.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuシリアルNO検索, Me.menuシリアルNO検索_大量出力, Me.menuシリアルNO発行, Me.menuシリアルNO差し込み印刷, Me.ToolStripSeparator19, Me.menuオンライン購入者へメール送信, Me.ToolStripSeparator20, Me.menuデジタルライセンスカード, Me.ToolStripSeparatorStaffLogin, Me.menuオフラインシリアルNO発行, Me.menuオフラインシリアルNO暗号化CSV, Me.menuオフラインシリアルNO暗号化XML, Me.menuオフラインシリアルNOチェック})
        Me.menuライセンス認証スタッフ.Name = "menuライセンス認証スタッフ"
        resources.ApplyResources(Me.menuライセンス認証スタッフ, "menuライセンス認証スタッフ")
        '
        'menuシリアルNO検索
        '
        Me.menuシリアルNO検索.Name = "menuシリアルNO検索"
        resources.ApplyResources(Me.menuシリアルNO検索, "menuシリアルNO検索")
        '
        'menuシリアルNO検索_大量出力
        '
        Me.menuシリアルNO検索_大量出力.Name = "menuシリアルNO検索_大量出力"
        resources.ApplyResources(Me.menuシリアルNO検索_大量出力, "menuシリアルNO検索_大量出力")
        '
        'menuシリアルNO発行
        '
        Me.menuシリアルNO発行.Name = "menuシリアルNO発行"
        resources.ApplyResources(Me.menuシリアルNO発行, "menuシリアルNO発行")
        '
        'menuシリアルNO差し込み印刷
        '
        Me.menuシリアルNO差し込み印刷.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuシリアルNO差し込み印刷_差し込み印刷, Me.menuシリアルNO差し込み印刷_アップロード, Me.menuシリアルNO差し込み印刷_ダウンロード})
        Me.menuシリアルNO差し込み印刷.Name = "menuシリアルNO差し込み印刷"
        resources.ApplyResources(Me.menuシリアルNO差し込み印刷, "menuシリアルNO差し込み印刷")
        '
        'menuシリアルNO差し込み印刷_差し込み印刷
        '
        Me.menuシリアルNO差し込み印刷_差し込み印刷.Name = "menuシリアルNO差し込み印刷_差し込み印刷"
        resources.ApplyResources(Me.menuシリアルNO差し込み印刷_差し込み印刷, "menuシリアルNO差し込み印刷_差し込み印刷")
        '
        'menuシリアルNO差し込み印刷_アップロード
        '
        Me.menuシリアルNO差し込み印刷_アップロード.Name = "menuシリアルNO差し込み印刷_アップロード"
        resources.ApplyResources(Me.menuシリアルNO差し込み印刷_アップロード, "menuシリアルNO差し込み印刷_アップロード")
        '
        'menuシリアルNO差し込み印刷_ダウンロード
        '
        Me.menuシリアルNO差し込み印刷_ダウンロード.Name = "menuシリアルNO差し込み印刷_ダウンロード"
        resources.ApplyResources(Me.menuシリアルNO差し込み印刷_ダウンロード, "menuシリアルNO差し込み印刷_ダウンロード")
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        resources.ApplyResources(Me.ToolStripSeparator19, "ToolStripSeparator19")
        '
        'menuオンライン購入者へメール送信
        '
        Me.menuオンライン購入者へメール送信.Name = "menuオンライン購入者へメール送信"
        resources.ApplyResources(Me.menuオンライン購入者へメール送信, "menuオンライン購入者へメール送信")
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        resources.ApplyResources(Me.ToolStripSeparator20, "ToolStripSeparator20")
        '
        'menuデジタルライセンスカード
        '
        Me.menuデジタルライセンスカード.Name = "menuデジタルライセンスカード"
        resources.ApplyResources(Me.menuデジタルライセンスカード, "menuデジタルライセンスカード")
        '
        'ToolStripSeparatorStaffLogin
        '
        Me.ToolStripSeparatorStaffLogin.Name = "ToolStripSeparatorStaffLogin"
        resources.ApplyResources(Me.ToolStripSeparatorStaffLogin, "ToolStripSeparatorStaffLogin")
        '
        'menuオフラインシリアルNO発行
        '
        Me.menuオフラインシリアルNO発行.Name = "menuオフラインシリアルNO発行"
        resources.ApplyResources(Me.menuオフラインシリアルNO発行, "menuオフラインシリアルNO発行")
        '
        'menuオフラインシリアルNO暗号化CSV
        '
        Me.menuオフラインシリアルNO暗号化CSV.Name = "menuオフラインシリアルNO暗号化CSV"
        resources.ApplyResources(Me.menuオフラインシリアルNO暗号化CSV, "menuオフラインシリアルNO暗号化CSV")
        '
        'menuオフラインシリアルNO暗号化XML
        '
        Me.menuオフラインシリアルNO暗号化XML.Name = "menuオフラインシリアルNO暗号化XML"
        resources.ApplyResources(Me.menuオフラインシリアルNO暗号化XML, "menuオフラインシリアルNO暗号化XML")
        '
        'menuオフラインシリアルNOチェック
        '
        Me.menuオフラインシリアルNOチェック.Name = "menuオフラインシリアルNOチェック"
        resources.ApplyResources(Me.menuオフラインシリアルNOチェック, "menuオフラインシリアルNOチェック")
        '
        'menuPS利用権
        '
        Me.menuPS利用権.Name = "menuPS利用権"
        resources.ApplyResources(Me.menuPS利用権, "menuPS利用権")
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        resources.ApplyResources(Me.ToolStripSeparator15, "ToolStripSeparator15")
        '
        'menuWorkingを出力
        '
        Me.menuWorkingを出力.Name = "menuWorkingを出力"
        resources.ApplyResources(Me.menuWorkingを出力, "menuWorkingを出力")
        '
        'menuデモがあるかチェック
        '
        Me.menuデモがあるかチェック.Name = "menuデモがあるかチェック"
        resources.ApplyResources(Me.menuデモがあるかチェック, "menuデモがあるかチェック")
        '
        'menuローカライズ
        '
        Me.menuローカライズ.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuローカライズ_リソースバインドコードをコピー, Me.menuローカライズ_言語を指定する, Me.ToolStripSeparator11, Me.menuローカライズ_ResourceManagerを起動, Me.menuローカライズ_ControlsPropertiesManagerを起動, Me.ToolStripSeparator12, Me.menuローカライズ_言語リストを出力する, Me.menuローカライズ_フォーム名を出力する, Me.menuローカライズ_クラス名を出力する})
        Me.menuローカライズ.Name = "menuローカライズ"
        resources.ApplyResources(Me.menuローカライズ, "menuローカライズ")
        '
        'menuローカライズ_リソースバインドコードをコピー
        '
        Me.menuローカライズ_リソースバインドコードをコピー.Name = "menuローカライズ_リソースバインドコードをコピー"
        resources.ApplyResources(Me.menuローカライズ_リソースバインドコードをコピー, "menuローカライズ_リソースバインドコードをコピー")
        '
        'menuローカライズ_言語を指定する
        '
        Me.menuローカライズ_言語を指定する.Name = "menuローカライズ_言語を指定する"
        resources.ApplyResources(Me.menuローカライズ_言語を指定する, "menuローカライズ_言語を指定する")
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        '
        'menuローカライズ_ResourceManagerを起動
        '
        Me.menuローカライズ_ResourceManagerを起動.Name = "menuローカライズ_ResourceManagerを起動"
        resources.ApplyResources(Me.menuローカライズ_ResourceManagerを起動, "menuローカライズ_ResourceManagerを起動")
        '
        'menuローカライズ_ControlsPropertiesManagerを起動
        '
        Me.menuローカライズ_ControlsPropertiesManagerを起動.Name = "menuローカライズ_ControlsPropertiesManagerを起動"
        resources.ApplyResources(Me.menuローカライズ_ControlsPropertiesManagerを起動, "menuローカライズ_ControlsPropertiesManagerを起動")
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        '
        'menuローカライズ_言語リストを出力する
        '
        Me.menuローカライズ_言語リストを出力する.Name = "menuローカライズ_言語リストを出力する"
        resources.ApplyResources(Me.menuローカライズ_言語リストを出力する, "menuローカライズ_言語リストを出力する")
        '
        'menuローカライズ_フォーム名を出力する
        '
        Me.menuローカライズ_フォーム名を出力する.Name = "menuローカライズ_フォーム名を出力する"
        resources.ApplyResources(Me.menuローカライズ_フォーム名を出力する, "menuローカライズ_フォーム名を出力する")
        '
        'menuローカライズ_クラス名を出力する
        '
        Me.menuローカライズ_クラス名を出力する.Name = "menuローカライズ_クラス名を出力する"
        resources.ApplyResources(Me.menuローカライズ_クラス名を出力する, "menuローカライズ_クラス名を出力する")
        '
        'menuライセンス認証_大学生協
        '
        Me.menuライセンス認証_大学生協.Name = "menuライセンス認証_大学生協"
        resources.ApplyResources(Me.menuライセンス認証_大学生協, "menuライセンス認証_大学生協")
        '
        'menuその他
        '
        Me.menuその他.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuすべての科目を表示, Me.menuOffice起動チェックを無効にする_staff})
        Me.menuその他.Name = "menuその他"
        resources.ApplyResources(Me.menuその他, "menuその他")
        '
        'menuすべての科目を表示
        '
        Me.menuすべての科目を表示.CheckOnClick = True
        Me.menuすべての科目を表示.Name = "menuすべての科目を表示"
        resources.ApplyResources(Me.menuすべての科目を表示, "menuすべての科目を表示")
        '
        'menuOffice起動チェックを無効にする_staff
        '
        Me.menuOffice起動チェックを無効にする_staff.CheckOnClick = True
        Me.menuOffice起動チェックを無効にする_staff.Name = "menuOffice起動チェックを無効にする_staff"
        resources.ApplyResources(Me.menuOffice起動チェックを無効にする_staff, "menuOffice起動チェックを無効にする_staff")
        '
        'btnツール
        '
        Me.btnツール.BackColor = System.Drawing.Color.White
        Me.btnツール.ContextMenuStrip = Me.contextツール
        resources.ApplyResources(Me.btnツール, "btnツール")
        Me.btnツール.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnツール.Name = "btnツール"
        Me.btnツール.UseVisualStyleBackColor = True
        '
        'btn次へ
        '
        Me.btn次へ.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn次へ, "btn次へ")
        Me.btn次へ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn次へ.Name = "btn次へ"
        Me.btn次へ.UseVisualStyleBackColor = True
        '
        'btn終了
        '
        Me.btn終了.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn終了, "btn終了")
        Me.btn終了.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn終了.Name = "btn終了"
        Me.btn終了.UseVisualStyleBackColor = True
        '
        'lbl科目ありません
        '
        resources.ApplyResources(Me.lbl科目ありません, "lbl科目ありません")
        Me.lbl科目ありません.Name = "lbl科目ありません"
        '
        'contextヘルプ
        '
        Me.contextヘルプ.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.contextヘルプ.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuご利用の手引き, Me.ToolStripSeparator4, Me.menuバージョン情報, Me.menuインストール履歴, Me.menuエラーログ, Me.menu使用許諾契約書, Me.menu個人情報同意書, Me.menuアンケート, Me.ToolStripSeparator2, Me.menuナレローのホームページ, Me.menuナレローカスタマーサポート, Me.menuナレローに関するお問い合わせ})
        Me.contextヘルプ.Name = "contextヘルプ"
        resources.ApplyResources(Me.contextヘルプ, "contextヘルプ")
        '
        'menuご利用の手引き
        '
        Me.menuご利用の手引き.Name = "menuご利用の手引き"
        resources.ApplyResources(Me.menuご利用の手引き, "menuご利用の手引き")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'menuバージョン情報
        '
        Me.menuバージョン情報.Name = "menuバージョン情報"
        resources.ApplyResources(Me.menuバージョン情報, "menuバージョン情報")
        '
        'menuインストール履歴
        '
        Me.menuインストール履歴.Name = "menuインストール履歴"
        resources.ApplyResources(Me.menuインストール履歴, "menuインストール履歴")
        '
        'menuエラーログ
        '
        Me.menuエラーログ.Name = "menuエラーログ"
        resources.ApplyResources(Me.menuエラーログ, "menuエラーログ")
        '
        'menu使用許諾契約書
        '
        Me.menu使用許諾契約書.Name = "menu使用許諾契約書"
        resources.ApplyResources(Me.menu使用許諾契約書, "menu使用許諾契約書")
        '
        'menu個人情報同意書
        '
        Me.menu個人情報同意書.Name = "menu個人情報同意書"
        resources.ApplyResources(Me.menu個人情報同意書, "menu個人情報同意書")
        '
        'menuアンケート
        '
        Me.menuアンケート.Name = "menuアンケート"
        resources.ApplyResources(Me.menuアンケート, "menuアンケート")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'menuナレローのホームページ
        '
        Me.menuナレローのホームページ.Name = "menuナレローのホームページ"
        resources.ApplyResources(Me.menuナレローのホームページ, "menuナレローのホームページ")
        '
        'menuナレローカスタマーサポート
        '
        Me.menuナレローカスタマーサポート.Name = "menuナレローカスタマーサポート"
        resources.ApplyResources(Me.menuナレローカスタマーサポート, "menuナレローカスタマーサポート")
        '
        'menuナレローに関するお問い合わせ
        '
        Me.menuナレローに関するお問い合わせ.Name = "menuナレローに関するお問い合わせ"
        resources.ApplyResources(Me.menuナレローに関するお問い合わせ, "menuナレローに関するお問い合わせ")
        '
        'contextスタッフツール
        '
        Me.contextスタッフツール.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.contextスタッフツール.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu科目_アップロード, Me.menu科目_ダウンロード, Me.ToolStripSeparator7, Me.menu科目_インポート, Me.menu科目_削除, Me.menu科目_クリーニング})
        Me.contextスタッフツール.Name = "contextスタッフツール"
        resources.ApplyResources(Me.contextスタッフツール, "contextスタッフツール")
        '
        'menu科目_アップロード
        '
        Me.menu科目_アップロード.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu科目_アップロード_コンテンツ, Me.menu科目_アップロード_QuestionData, Me.menu科目_アップロード_正解})
        Me.menu科目_アップロード.Name = "menu科目_アップロード"
        resources.ApplyResources(Me.menu科目_アップロード, "menu科目_アップロード")
        '
        'menu科目_アップロード_コンテンツ
        '
        Me.menu科目_アップロード_コンテンツ.Name = "menu科目_アップロード_コンテンツ"
        resources.ApplyResources(Me.menu科目_アップロード_コンテンツ, "menu科目_アップロード_コンテンツ")
        '
        'menu科目_アップロード_QuestionData
        '
        Me.menu科目_アップロード_QuestionData.Name = "menu科目_アップロード_QuestionData"
        resources.ApplyResources(Me.menu科目_アップロード_QuestionData, "menu科目_アップロード_QuestionData")
        '
        'menu科目_アップロード_正解
        '
        Me.menu科目_アップロード_正解.Name = "menu科目_アップロード_正解"
        resources.ApplyResources(Me.menu科目_アップロード_正解, "menu科目_アップロード_正解")
        '
        'menu科目_ダウンロード
        '
        Me.menu科目_ダウンロード.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu科目_ダウンロード_コンテンツ, Me.menu科目_ダウンロード_QuestionData, Me.menu科目_ダウンロード_正解})
        Me.menu科目_ダウンロード.Name = "menu科目_ダウンロード"
        resources.ApplyResources(Me.menu科目_ダウンロード, "menu科目_ダウンロード")
        '
        'menu科目_ダウンロード_コンテンツ
        '
        Me.menu科目_ダウンロード_コンテンツ.Name = "menu科目_ダウンロード_コンテンツ"
        resources.ApplyResources(Me.menu科目_ダウンロード_コンテンツ, "menu科目_ダウンロード_コンテンツ")
        '
        'menu科目_ダウンロード_QuestionData
        '
        Me.menu科目_ダウンロード_QuestionData.Name = "menu科目_ダウンロード_QuestionData"
        resources.ApplyResources(Me.menu科目_ダウンロード_QuestionData, "menu科目_ダウンロード_QuestionData")
        '
        'menu科目_ダウンロード_正解
        '
        Me.menu科目_ダウンロード_正解.Name = "menu科目_ダウンロード_正解"
        resources.ApplyResources(Me.menu科目_ダウンロード_正解, "menu科目_ダウンロード_正解")
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'menu科目_インポート
        '
        Me.menu科目_インポート.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu科目_インポート_コンテンツ, Me.menu科目_インポート_QuestionData, Me.menu科目_インポート_QuestionDataコンペア})
        Me.menu科目_インポート.Name = "menu科目_インポート"
        resources.ApplyResources(Me.menu科目_インポート, "menu科目_インポート")
        '
        'menu科目_インポート_コンテンツ
        '
        Me.menu科目_インポート_コンテンツ.Name = "menu科目_インポート_コンテンツ"
        resources.ApplyResources(Me.menu科目_インポート_コンテンツ, "menu科目_インポート_コンテンツ")
        '
        'menu科目_インポート_QuestionData
        '
        Me.menu科目_インポート_QuestionData.Name = "menu科目_インポート_QuestionData"
        resources.ApplyResources(Me.menu科目_インポート_QuestionData, "menu科目_インポート_QuestionData")
        '
        'menu科目_インポート_QuestionDataコンペア
        '
        Me.menu科目_インポート_QuestionDataコンペア.Name = "menu科目_インポート_QuestionDataコンペア"
        resources.ApplyResources(Me.menu科目_インポート_QuestionDataコンペア, "menu科目_インポート_QuestionDataコンペア")
        '
        'menu科目_削除
        '
        Me.menu科目_削除.Name = "menu科目_削除"
        resources.ApplyResources(Me.menu科目_削除, "menu科目_削除")
        '
        'menu科目_クリーニング
        '
        Me.menu科目_クリーニング.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu科目_クリーニング_クラウド, Me.menu科目_クリーニング_ローカル})
        Me.menu科目_クリーニング.Name = "menu科目_クリーニング"
        resources.ApplyResources(Me.menu科目_クリーニング, "menu科目_クリーニング")
        '
        'menu科目_クリーニング_クラウド
        '
        Me.menu科目_クリーニング_クラウド.Name = "menu科目_クリーニング_クラウド"
        resources.ApplyResources(Me.menu科目_クリーニング_クラウド, "menu科目_クリーニング_クラウド")
        '
        'menu科目_クリーニング_ローカル
        '
        Me.menu科目_クリーニング_ローカル.Name = "menu科目_クリーニング_ローカル"
        resources.ApplyResources(Me.menu科目_クリーニング_ローカル, "menu科目_クリーニング_ローカル")
        '
        'frm_スタートメニュー
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.lbl科目ありません)
        Me.Controls.Add(Me.myListView)
        Me.Controls.Add(Me.PanelB)
        Me.Controls.Add(Me.PanelU)
        Me.Name = "frm_スタートメニュー"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelU.ResumeLayout(False)
        Me.PanelU.PerformLayout()
        Me.pn習熟度バー.ResumeLayout(False)
        Me.pn習熟度バー.PerformLayout()
        CType(Me.習熟度バー, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelB.ResumeLayout(False)
        Me.PanelB.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ボタンパネル.ResumeLayout(False)
        Me.contextツール.ResumeLayout(False)
        Me.contextヘルプ.ResumeLayout(False)
        Me.contextスタッフツール.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
