Partial Class frm_問題
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel As System.Windows.Forms.Panel
    Friend WithEvents menuシミュレーションビルダ削除クラウド As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuリソースビルダファイルのプロパティを削除 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu判定 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu判定検査 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents rtxtLearningInfomation As System.Windows.Forms.RichTextBox
    Friend WithEvents pnLearningInfomation As System.Windows.Forms.Panel
    Friend WithEvents llbl学習計画 As System.Windows.Forms.LinkLabel
    Friend WithEvents llblランキング As System.Windows.Forms.LinkLabel
    Friend WithEvents pb習熟度 As System.Windows.Forms.PictureBox
    Friend WithEvents separator正解保存 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuリソースビルダ正解として保存 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuリソースビルダ正解を開く As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuリソースビルダ_正解を削除 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuナレローへのフィードバック As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuXml判定検査 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu完成例 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu完成例ビルダ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu完成例ビルダ_保存 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu完成例ビルダ_削除ローカル As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu完成例ビルダ_開く As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu完成例ビルダ_削除クラウド As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu完成例ビルダ_アップロード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 問題位置 As Label
End Class
