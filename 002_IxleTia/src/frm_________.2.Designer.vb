Partial Class frm_スタートメニュー
    Inherits System.Windows.Forms.Form

    Friend WithEvents menuローカライズ_フォーム名を出力する As System.Windows.Forms.ToolStripMenuItem
End Class
