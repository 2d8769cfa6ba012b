Namespace Windows7
Partial Class クリックとダブルクリック
    Inherits Simulation基準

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

    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.クリック = New System.Windows.Forms.PictureBox()
        Me.Labelクリック = New System.Windows.Forms.Label()
        Me.右クリック = New System.Windows.Forms.PictureBox()
        Me.Label右クリック = New System.Windows.Forms.Label()
        Me.ダブルクリック = New System.Windows.Forms.PictureBox()
        Me.Labelダブルクリック = New System.Windows.Forms.Label()
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.クリック, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.右クリック, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ダブルクリック, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'クリック
        '
        Me.クリック.BackColor = System.Drawing.Color.Red
        Me.クリック.Location = New System.Drawing.Point(146, 205)
        Me.クリック.Name = "クリック"
        Me.クリック.Size = New System.Drawing.Size(200, 200)
        Me.クリック.TabIndex = 2
        Me.クリック.TabStop = False
        '
        'Labelクリック
        '
        Me.Labelクリック.AutoSize = True
        Me.Labelクリック.BackColor = System.Drawing.SystemColors.Control
        Me.Labelクリック.Location = New System.Drawing.Point(203, 408)
        Me.Labelクリック.Name = "Labelクリック"
        Me.Labelクリック.Size = New System.Drawing.Size(86, 12)
        Me.Labelクリック.TabIndex = 3
        Me.Labelクリック.Text = "クリックしてください"
        '
        '右クリック
        '
        Me.右クリック.BackColor = System.Drawing.Color.Blue
        Me.右クリック.Location = New System.Drawing.Point(406, 205)
        Me.右クリック.Name = "右クリック"
        Me.右クリック.Size = New System.Drawing.Size(200, 200)
        Me.右クリック.TabIndex = 4
        Me.右クリック.TabStop = False
        '
        'Label右クリック
        '
        Me.Label右クリック.AutoSize = True
        Me.Label右クリック.BackColor = System.Drawing.SystemColors.Control
        Me.Label右クリック.Location = New System.Drawing.Point(464, 408)
        Me.Label右クリック.Name = "Label右クリック"
        Me.Label右クリック.Size = New System.Drawing.Size(98, 12)
        Me.Label右クリック.TabIndex = 5
        Me.Label右クリック.Text = "右クリックしてください"
        '
        'ダブルクリック
        '
        Me.ダブルクリック.BackColor = System.Drawing.Color.Yellow
        Me.ダブルクリック.Location = New System.Drawing.Point(675, 205)
        Me.ダブルクリック.Name = "ダブルクリック"
        Me.ダブルクリック.Size = New System.Drawing.Size(200, 200)
        Me.ダブルクリック.TabIndex = 6
        Me.ダブルクリック.TabStop = False
        '
        'Labelダブルクリック
        '
        Me.Labelダブルクリック.AutoSize = True
        Me.Labelダブルクリック.BackColor = System.Drawing.SystemColors.Control
        Me.Labelダブルクリック.Location = New System.Drawing.Point(732, 408)
        Me.Labelダブルクリック.Name = "Labelダブルクリック"
        Me.Labelダブルクリック.Size = New System.Drawing.Size(114, 12)
        Me.Labelダブルクリック.TabIndex = 7
        Me.Labelダブルクリック.Text = "ダブルクリックしてください"
        '
        'クリックとダブルクリック
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Controls.Add(Me.ダブルクリック)
        Me.Controls.Add(Me.Labelダブルクリック)
        Me.Controls.Add(Me.右クリック)
        Me.Controls.Add(Me.Label右クリック)
        Me.Controls.Add(Me.クリック)
        Me.Controls.Add(Me.Labelクリック)
        Me.Name = "クリックとダブルクリック"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.Labelクリック, 0)
        Me.Controls.SetChildIndex(Me.クリック, 0)
        Me.Controls.SetChildIndex(Me.Label右クリック, 0)
        Me.Controls.SetChildIndex(Me.右クリック, 0)
        Me.Controls.SetChildIndex(Me.Labelダブルクリック, 0)
        Me.Controls.SetChildIndex(Me.ダブルクリック, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.クリック, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.右クリック, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ダブルクリック, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents クリック As System.Windows.Forms.PictureBox
    Friend WithEvents Labelクリック As System.Windows.Forms.Label
    Friend WithEvents 右クリック As System.Windows.Forms.PictureBox
    Friend WithEvents Label右クリック As System.Windows.Forms.Label
    Friend WithEvents ダブルクリック As System.Windows.Forms.PictureBox
    Friend WithEvents Labelダブルクリック As System.Windows.Forms.Label

End Class
End Namespace
