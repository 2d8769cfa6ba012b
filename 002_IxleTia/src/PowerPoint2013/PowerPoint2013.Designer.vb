Imports System.Windows.Forms

Namespace PowerPoint2013
Partial Public Class PowerPoint起動2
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

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AutoScaleBaseSize
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Name = "PowerPoint起動2"
        Me.ShowInTaskbar = False
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

Partial Public Class 印刷
    Inherits Simulation基準

    Friend WithEvents ctrl部数 As System.Windows.Forms.NumericUpDown
    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(印刷))
        Me.ctrl部数 = New System.Windows.Forms.NumericUpDown()
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctrl部数, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPictureBox
        '
        Me.MainPictureBox.Image = CType(resources.GetObject("MainPictureBox.Image"), System.Drawing.Image)
        '
        'ctrl部数
        '
        Me.ctrl部数.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ctrl部数.Location = New System.Drawing.Point(320, 114)
        Me.ctrl部数.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ctrl部数.Name = "ctrl部数"
        Me.ctrl部数.Size = New System.Drawing.Size(74, 23)
        Me.ctrl部数.TabIndex = 2
        Me.ctrl部数.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ctrl部数.Visible = False
        '
        '印刷
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Controls.Add(Me.ctrl部数)
        Me.Name = "印刷"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.ctrl部数, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctrl部数, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
