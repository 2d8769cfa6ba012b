Namespace WindowsVista
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CCの利用
    Inherits Simulation基準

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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents 宛先 As TextBox
    Friend WithEvents CC As TextBox

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CCの利用))
        Me.宛先 = New System.Windows.Forms.TextBox()
        Me.CC = New System.Windows.Forms.TextBox()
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
        Me.宛先.Location = New System.Drawing.Point(313, 192)
        Me.宛先.Name = "宛先"
        Me.宛先.Size = New System.Drawing.Size(505, 12)
        Me.宛先.TabIndex = 2
        '
        'CC
        '
        Me.CC.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CC.Location = New System.Drawing.Point(313, 226)
        Me.CC.Name = "CC"
        Me.CC.Size = New System.Drawing.Size(505, 12)
        Me.CC.TabIndex = 3
        '
        'CCの利用
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Controls.Add(Me.CC)
        Me.Controls.Add(Me.宛先)
        Me.Name = "CCの利用"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.宛先, 0)
        Me.Controls.SetChildIndex(Me.CC, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BCCの利用
    Inherits Simulation基準

    Private components As System.ComponentModel.IContainer
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents 宛先 As System.Windows.Forms.TextBox
    Friend WithEvents BCC As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BCCの利用))
        Me.宛先 = New System.Windows.Forms.TextBox()
        Me.BCC = New System.Windows.Forms.TextBox()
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
        Me.宛先.Location = New System.Drawing.Point(325, 201)
        Me.宛先.Name = "宛先"
        Me.宛先.Size = New System.Drawing.Size(505, 12)
        Me.宛先.TabIndex = 2
        Me.宛先.Visible = False
        '
        'BCC
        '
        Me.BCC.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.BCC.Location = New System.Drawing.Point(325, 269)
        Me.BCC.Name = "BCC"
        Me.BCC.Size = New System.Drawing.Size(505, 12)
        Me.BCC.TabIndex = 3
        Me.BCC.Visible = False
        '
        'BCCの利用
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Controls.Add(Me.BCC)
        Me.Controls.Add(Me.宛先)
        Me.Name = "BCCの利用"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.宛先, 0)
        Me.Controls.SetChildIndex(Me.BCC, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
