Partial Class frm_スタートメニュー
    Inherits System.Windows.Forms.Form

    Friend WithEvents menuすべての科目を表示 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuOffice起動チェックを無効にする_staff As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuインストールする As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuアンインストールする As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu認証する As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu認証を取り消す As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu開発環境バックアップ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuOffce起動の問題をWin7用にする As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu正解不正解フォーム表示 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuドキュメントのプロパティ削除 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu暗号化されているか As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuPowerPointシナリオ印刷 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuPS初期設定 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu管理ツール As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu運用ツール As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu保存した管理ツールを開く As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorPSツール As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeparatorPSStaff As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuPSスタッフ専用 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu即時メールサポートテスト As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu学習ログダミーデータ作成 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuスタッフツール As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuPSマニュアル As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuPSUserManual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuPSAdministratorManual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuPSOperatorManual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorPSマニュアル As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuクーポン管理 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuマニフェストを埋め込む As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAddCntents As System.Windows.Forms.Button
    Friend WithEvents btnコンテンツを追加 As System.Windows.Forms.Button
    Friend WithEvents menuナレロークラウド As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuアップデートと同期 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuプログラムをアップロード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuコンテンツをインストール As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuオプション As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuサウンドOFF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuショートカットキーの設定 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuインストール科目表示 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuセットアップビルダ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Logo As System.Windows.Forms.PictureBox
    Friend WithEvents menuコンテンツをアンインストール As System.Windows.Forms.ToolStripMenuItem

End Class
