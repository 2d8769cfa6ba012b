Namespace WindowsVista
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class メールの送信
    Inherits Simulation基準

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(メールの送信))
        Me.宛先 = New System.Windows.Forms.TextBox()
        Me.件名 = New System.Windows.Forms.TextBox()
        Me.本文 = New System.Windows.Forms.TextBox()
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPictureBox
        '
        Me.MainPictureBox.Image = CType(resources.GetObject("MainPictureBox.Image"), System.Drawing.Image)
        '
        '宛先
        '
        Me.宛先.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.宛先.Location = New System.Drawing.Point(321, 199)
        Me.宛先.Name = "宛先"
        Me.宛先.Size = New System.Drawing.Size(505, 12)
        Me.宛先.TabIndex = 2
        Me.宛先.Visible = False
        '
        '件名
        '
        Me.件名.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.件名.Location = New System.Drawing.Point(321, 267)
        Me.件名.Name = "件名"
        Me.件名.Size = New System.Drawing.Size(505, 12)
        Me.件名.TabIndex = 3
        Me.件名.Visible = False
        '
        '本文
        '
        Me.本文.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.本文.Location = New System.Drawing.Point(254, 333)
        Me.本文.Multiline = True
        Me.本文.Name = "本文"
        Me.本文.Size = New System.Drawing.Size(561, 168)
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
    Friend WithEvents 宛先 As System.Windows.Forms.TextBox
    Friend WithEvents 件名 As System.Windows.Forms.TextBox
    Friend WithEvents 本文 As System.Windows.Forms.TextBox
End Class
End Namespace
