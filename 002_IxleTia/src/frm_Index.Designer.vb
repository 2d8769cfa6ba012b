Partial Class frm_Index
    Inherits System.Windows.Forms.Form


    Friend WithEvents menu解説ビルダアップロード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu解説ビルダlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu解説ビルダ編集lv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu解説ビルダアップロードlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuスタッフ専用lv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuQuestionDataをダウンロードlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu学習分野ビルダ編集 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu学習分野ビルダアップロード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu学習分野ビルダlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu学習分野ビルダ編集lv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu学習分野ビルダアップロードlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuQuestionDataをアップロード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuQuestionDataをアップロードlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu問題学習分野 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題表示順 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu問題学習分野lv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題表示順lv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題作成問題ID指定しない As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題作成問題ID指定する As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題作成問題ID指定しないlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題作成問題ID指定するlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題学習内容 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題学習内容lv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu一括削除クラウド As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu一括削除クラウドlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu一括アップロード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu一括アップロードlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu学習情報リセット_習熟度 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu学習情報リセット_ふせん As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu学習情報リセット_コメント As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu試験ビルダ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu試験ビルダlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rtxtLearningInfomation As System.Windows.Forms.RichTextBox
    Friend WithEvents llbl学習計画 As System.Windows.Forms.LinkLabel
    Friend WithEvents llblポイントについて As System.Windows.Forms.LinkLabel
    Friend WithEvents llblランキング As System.Windows.Forms.LinkLabel
    Friend WithEvents pn習熟度バー As System.Windows.Forms.Panel
    Friend WithEvents 習熟度バー As System.Windows.Forms.PictureBox
    Friend WithEvents Logo As System.Windows.Forms.PictureBox
    Friend WithEvents menuナレローへのフィードバック As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu判定検査_正解 As System.Windows.Forms.ToolStripMenuItem
End Class
