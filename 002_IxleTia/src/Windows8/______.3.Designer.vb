Option Explicit On
Option Strict On

Namespace Windows8
Partial Class メールの転送
    Inherits Simulation基準

    Friend WithEvents 本文 As System.Windows.Forms.TextBox
    Friend WithEvents 宛先 As System.Windows.Forms.TextBox

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(メールの転送))
        Me.本文 = New System.Windows.Forms.TextBox
        Me.宛先 = New System.Windows.Forms.TextBox
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPictureBox
        '
        Me.MainPictureBox.Image = CType(resources.GetObject("MainPictureBox.Image"), System.Drawing.Image)
        '
        '本文
        '
        Me.本文.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.本文.Location = New System.Drawing.Point(101, 258)
        Me.本文.Multiline = True
        Me.本文.Name = "本文"
        Me.本文.Size = New System.Drawing.Size(793, 35)
        Me.本文.TabIndex = 4
        Me.本文.Visible = False
        '
        '宛先
        '
        Me.宛先.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.宛先.Location = New System.Drawing.Point(196, 180)
        Me.宛先.Name = "宛先"
        Me.宛先.Size = New System.Drawing.Size(690, 12)
        Me.宛先.TabIndex = 5
        Me.宛先.Visible = False
        '
        'メールの転送
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Controls.Add(Me.宛先)
        Me.Controls.Add(Me.本文)
        Me.Name = "メールの転送"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.本文, 0)
        Me.Controls.SetChildIndex(Me.宛先, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
