Imports System.ServiceModel

Partial Class frm_スタートメニュー
    Inherits System.Windows.Forms.Form

    Friend WithEvents menu大学生協ログイン As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCATツール As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu研究開発_prirelia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu研究開発_prirelia_ログインログ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu研究開発_prirelia_ライセンス認証_旧 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu研究開発_prirelia_ライセンス認証_新 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuアクセス管理_すべてのスクール As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblクリアスター As System.Windows.Forms.Label
    Friend WithEvents menu研究開発_アイテム分析 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCAT可視化ツール As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCATログ分析ツール As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu研究開発_CAT可視化ツール As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu研究開発_CATサマリーツール As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCATサマリーツール As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu研究開発_CAT可視化ツール_スクール As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu研究開発_CATサマリーツール_スクール As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCAT開発支援ツール As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu出席管理 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuAzure時刻検証 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu学習時間データ取得 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuマニュアル管理 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents separatorCATマニュアル As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuCATGuideUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCATGuideAdministrator As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCATGuideOperator As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents separatorAttendance As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuAttendanceUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuAttendanceAdministrator As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuOffice起動時に型のキャストをしない As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuOffice起動チェックを無効にする As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu研究開発_CAL分析ツール As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu研究開発_CAL分析ツール_スクール As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu動画をInternetExplorerで再生する As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuライセンス認証_大学生協 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuシミュレーションサイズ自動調整を無効にする As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu仮想デスクトップ構成ファイル作成 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuWCF接続区分設定 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu仮想デスクトップ構成ファイル表示 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu自動アップデートを無効にする As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuPC時刻許容誤差範囲 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu既定のフォルダの場所を指定する As System.Windows.Forms.ToolStripMenuItem
End Class
