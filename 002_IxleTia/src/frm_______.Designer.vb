<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_不正解ダウン
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents picBatsu As System.Windows.Forms.PictureBox
    Friend WithEvents picShita As System.Windows.Forms.PictureBox
    Public WithEvents 判定コメント As System.Windows.Forms.TextBox

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_不正解ダウン))
        Me.picBatsu = New System.Windows.Forms.PictureBox()
        Me.判定コメント = New System.Windows.Forms.TextBox()
        Me.picShita = New System.Windows.Forms.PictureBox()
        CType(Me.picBatsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picShita, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picBatsu
        '
        resources.ApplyResources(Me.picBatsu, "picBatsu")
        Me.picBatsu.Name = "picBatsu"
        Me.picBatsu.TabStop = False
        '
        '判定コメント
        '
        Me.判定コメント.BackColor = System.Drawing.Color.White
        Me.判定コメント.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.判定コメント, "判定コメント")
        Me.判定コメント.Name = "判定コメント"
        Me.判定コメント.ReadOnly = True
        Me.判定コメント.TabStop = False
        '
        'picShita
        '
        resources.ApplyResources(Me.picShita, "picShita")
        Me.picShita.Name = "picShita"
        Me.picShita.TabStop = False
        '
        'frm_不正解ダウン
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ControlBox = False
        Me.Controls.Add(Me.picShita)
        Me.Controls.Add(Me.判定コメント)
        Me.Controls.Add(Me.picBatsu)
        Me.Name = "frm_不正解ダウン"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        CType(Me.picBatsu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picShita, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
