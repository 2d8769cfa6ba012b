Namespace Windows7
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class メールの送信形式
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
    Friend WithEvents rテキスト形式 As System.Windows.Forms.RadioButton
    Friend WithEvents rHTML形式 As System.Windows.Forms.RadioButton

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(メールの送信形式))
        Me.rテキスト形式 = New System.Windows.Forms.RadioButton()
        Me.rHTML形式 = New System.Windows.Forms.RadioButton()
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPictureBox
        '
        Me.MainPictureBox.Image = CType(resources.GetObject("MainPictureBox.Image"), System.Drawing.Image)
        '
        'rテキスト形式
        '
        Me.rテキスト形式.AutoSize = True
        Me.rテキスト形式.BackColor = System.Drawing.Color.White
        Me.rテキスト形式.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rテキスト形式.Location = New System.Drawing.Point(291, 406)
        Me.rテキスト形式.Name = "rテキスト形式"
        Me.rテキスト形式.Size = New System.Drawing.Size(114, 22)
        Me.rテキスト形式.TabIndex = 5
        Me.rテキスト形式.Text = "テキスト形式    "
        Me.rテキスト形式.UseVisualStyleBackColor = False
        Me.rテキスト形式.Visible = False
        '
        'rHTML形式
        '
        Me.rHTML形式.AutoSize = True
        Me.rHTML形式.BackColor = System.Drawing.Color.White
        Me.rHTML形式.Checked = True
        Me.rHTML形式.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rHTML形式.Location = New System.Drawing.Point(291, 378)
        Me.rHTML形式.Name = "rHTML形式"
        Me.rHTML形式.Size = New System.Drawing.Size(108, 22)
        Me.rHTML形式.TabIndex = 5
        Me.rHTML形式.TabStop = True
        Me.rHTML形式.Text = "HTML形式      "
        Me.rHTML形式.UseVisualStyleBackColor = False
        Me.rHTML形式.Visible = False
        '
        'メールの送信形式
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Controls.Add(Me.rHTML形式)
        Me.Controls.Add(Me.rテキスト形式)
        Me.Name = "メールの送信形式"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.rテキスト形式, 0)
        Me.Controls.SetChildIndex(Me.rHTML形式, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
