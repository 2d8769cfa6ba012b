Namespace Windows7
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class メールの送信
    Inherits IxleTia.Simulation基準

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents 宛先 As System.Windows.Forms.TextBox
    Friend WithEvents 件名 As System.Windows.Forms.TextBox
    Friend WithEvents 本文 As System.Windows.Forms.TextBox

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.宛先 = New System.Windows.Forms.TextBox()
        Me.件名 = New System.Windows.Forms.TextBox()
        Me.本文 = New System.Windows.Forms.TextBox()
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '宛先
        '
        Me.宛先.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.宛先.Location = New System.Drawing.Point(194, 123)
        Me.宛先.Name = "宛先"
        Me.宛先.Size = New System.Drawing.Size(691, 12)
        Me.宛先.TabIndex = 2
        Me.宛先.Visible = False
        '
        '件名
        '
        Me.件名.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.件名.Location = New System.Drawing.Point(194, 153)
        Me.件名.Name = "件名"
        Me.件名.Size = New System.Drawing.Size(570, 12)
        Me.件名.TabIndex = 3
        Me.件名.Visible = False
        '
        '本文
        '
        Me.本文.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.本文.Location = New System.Drawing.Point(136, 276)
        Me.本文.Multiline = True
        Me.本文.Name = "本文"
        Me.本文.Size = New System.Drawing.Size(749, 154)
        Me.本文.TabIndex = 4
        Me.本文.Visible = False
        '
        'メールの送信
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Controls.Add(Me.本文)
        Me.Controls.Add(Me.件名)
        Me.Controls.Add(Me.宛先)
        Me.Name = "メールの送信"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.宛先, 0)
        Me.Controls.SetChildIndex(Me.件名, 0)
        Me.Controls.SetChildIndex(Me.本文, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
