Namespace Excel2016
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 印刷
    Inherits IxleTia.Simulation基準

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
    Friend WithEvents ctrl部数 As System.Windows.Forms.NumericUpDown

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Me.ctrl部数.Location = New System.Drawing.Point(320, 119)
        Me.ctrl部数.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ctrl部数.Name = "ctrl部数"
        Me.ctrl部数.Size = New System.Drawing.Size(74, 23)
        Me.ctrl部数.TabIndex = 2
        Me.ctrl部数.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ctrl部数.Visible = False
        '
        '印刷
        '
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
