Partial Class frm_Index
    Inherits System.Windows.Forms.Form

    Friend WithEvents menu判定検査_不正解 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu判定検査_検査結果出力 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu一括削除ローカル As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu一括削除ローカルlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu完成例ビルダ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu完成例ビルダ_保存 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu完成例ビルダ_開く As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu完成例ビルダ_削除ローカル As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu完成例ビルダ_アップロード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu完成例ビルダlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu完成例ビルダ_保存lv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu完成例ビルダ_開くlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu完成例ビルダ_削除ローカルlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu完成例ビルダ_アップロードlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu解説の印刷 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelB As System.Windows.Forms.Panel
    Friend WithEvents PanelBB As System.Windows.Forms.Panel

End Class
