Partial Class 正解アップダミー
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

    Friend WithEvents picUe As System.Windows.Forms.PictureBox
    Friend WithEvents msg As System.Windows.Forms.TextBox
    Friend WithEvents picMaru As System.Windows.Forms.PictureBox
    Friend WithEvents アップコメント As System.Windows.Forms.TextBox
    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(正解アップダミー))
        Me.picUe = New System.Windows.Forms.PictureBox()
        Me.msg = New System.Windows.Forms.TextBox()
        Me.picMaru = New System.Windows.Forms.PictureBox()
        Me.アップコメント = New System.Windows.Forms.TextBox()
        CType(Me.picUe,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.picMaru,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'picUe
        '
        Me.picUe.Image = CType(resources.GetObject("picUe.Image"),System.Drawing.Image)
        Me.picUe.Location = New System.Drawing.Point(128, 32)
        Me.picUe.Name = "picUe"
        Me.picUe.Size = New System.Drawing.Size(56, 104)
        Me.picUe.TabIndex = 0
        Me.picUe.TabStop = false
        '
        'msg
        '
        Me.msg.BackColor = System.Drawing.Color.White
        Me.msg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.msg.Font = New System.Drawing.Font("MS UI Gothic", 14!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.msg.Location = New System.Drawing.Point(192, 56)
        Me.msg.Multiline = true
        Me.msg.Name = "msg"
        Me.msg.ReadOnly = true
        Me.msg.Size = New System.Drawing.Size(152, 24)
        Me.msg.TabIndex = 1
        Me.msg.TabStop = false
        Me.msg.Text = "正解です！"
        '
        'picMaru
        '
        Me.picMaru.Image = CType(resources.GetObject("picMaru.Image"),System.Drawing.Image)
        Me.picMaru.Location = New System.Drawing.Point(16, 32)
        Me.picMaru.Name = "picMaru"
        Me.picMaru.Size = New System.Drawing.Size(104, 112)
        Me.picMaru.TabIndex = 4
        Me.picMaru.TabStop = false
        '
        'アップコメント
        '
        Me.アップコメント.BackColor = System.Drawing.Color.White
        Me.アップコメント.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.アップコメント.Font = New System.Drawing.Font("MS UI Gothic", 14!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.アップコメント.Location = New System.Drawing.Point(192, 88)
        Me.アップコメント.Multiline = true
        Me.アップコメント.Name = "アップコメント"
        Me.アップコメント.ReadOnly = true
        Me.アップコメント.Size = New System.Drawing.Size(240, 24)
        Me.アップコメント.TabIndex = 5
        Me.アップコメント.TabStop = false
        Me.アップコメント.Text = "習熟度がBにアップしました！"
        '
        '正解アップダミー
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 12!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(532, 166)
        Me.ControlBox = false
        Me.Controls.Add(Me.アップコメント)
        Me.Controls.Add(Me.picMaru)
        Me.Controls.Add(Me.msg)
        Me.Controls.Add(Me.picUe)
        Me.Name = "正解アップダミー"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "正解　習熟度アップ！"
        Me.TopMost = true
        CType(Me.picUe,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.picMaru,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
End Class
