Partial Class 不正解ダウンダミー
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents picBatsu As System.Windows.Forms.PictureBox
    Friend WithEvents picShita As System.Windows.Forms.PictureBox
    Public WithEvents 判定コメント As System.Windows.Forms.TextBox
    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(不正解ダウンダミー))
        Me.picBatsu = New System.Windows.Forms.PictureBox()
        Me.判定コメント = New System.Windows.Forms.TextBox()
        Me.picShita = New System.Windows.Forms.PictureBox()
        CType(Me.picBatsu,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.picShita,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'picBatsu
        '
        Me.picBatsu.Image = CType(resources.GetObject("picBatsu.Image"),System.Drawing.Image)
        Me.picBatsu.Location = New System.Drawing.Point(16, 32)
        Me.picBatsu.Name = "picBatsu"
        Me.picBatsu.Size = New System.Drawing.Size(100, 104)
        Me.picBatsu.TabIndex = 6
        Me.picBatsu.TabStop = false
        '
        '判定コメント
        '
        Me.判定コメント.BackColor = System.Drawing.Color.White
        Me.判定コメント.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.判定コメント.Font = New System.Drawing.Font("MS UI Gothic", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.判定コメント.Location = New System.Drawing.Point(176, 8)
        Me.判定コメント.Multiline = true
        Me.判定コメント.Name = "判定コメント"
        Me.判定コメント.ReadOnly = true
        Me.判定コメント.Size = New System.Drawing.Size(256, 160)
        Me.判定コメント.TabIndex = 7
        Me.判定コメント.TabStop = false
        Me.判定コメント.Text = "判定コメント"
        '
        'picShita
        '
        Me.picShita.Image = CType(resources.GetObject("picShita.Image"),System.Drawing.Image)
        Me.picShita.Location = New System.Drawing.Point(120, 32)
        Me.picShita.Name = "picShita"
        Me.picShita.Size = New System.Drawing.Size(56, 104)
        Me.picShita.TabIndex = 9
        Me.picShita.TabStop = false
        '
        '不正解ダウンダミー
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 12!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(532, 166)
        Me.ControlBox = false
        Me.Controls.Add(Me.picShita)
        Me.Controls.Add(Me.判定コメント)
        Me.Controls.Add(Me.picBatsu)
        Me.Name = "不正解ダウンダミー"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "不正解です！　習熟度をダウンさせますか？"
        Me.TopMost = true
        CType(Me.picBatsu,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.picShita,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
End Class
