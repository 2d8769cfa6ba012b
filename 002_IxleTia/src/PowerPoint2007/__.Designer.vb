Namespace PowerPoint2007
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 印刷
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

    Friend WithEvents ctrl部数 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ctrl印刷対象 As System.Windows.Forms.ComboBox
    Friend WithEvents ctrlカラー As System.Windows.Forms.ComboBox
    Friend WithEvents ctrlページスライド数 As System.Windows.Forms.ComboBox

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(印刷))
        Me.ctrl部数 = New System.Windows.Forms.NumericUpDown()
        Me.ctrl印刷対象 = New System.Windows.Forms.ComboBox()
        Me.ctrlカラー = New System.Windows.Forms.ComboBox()
        Me.ctrlページスライド数 = New System.Windows.Forms.ComboBox()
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
        Me.ctrl部数.Location = New System.Drawing.Point(742, 274)
        Me.ctrl部数.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ctrl部数.Name = "ctrl部数"
        Me.ctrl部数.Size = New System.Drawing.Size(66, 19)
        Me.ctrl部数.TabIndex = 2
        Me.ctrl部数.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ctrl部数.Visible = False
        '
        'ctrl印刷対象
        '
        Me.ctrl印刷対象.FormattingEnabled = True
        Me.ctrl印刷対象.Items.AddRange(New Object() {"スライド", "配布資料", "ノート", "アウトライン表示"})
        Me.ctrl印刷対象.Location = New System.Drawing.Point(213, 385)
        Me.ctrl印刷対象.Name = "ctrl印刷対象"
        Me.ctrl印刷対象.Size = New System.Drawing.Size(131, 20)
        Me.ctrl印刷対象.TabIndex = 3
        Me.ctrl印刷対象.Text = "スライド"
        Me.ctrl印刷対象.Visible = False
        '
        'ctrlカラー
        '
        Me.ctrlカラー.FormattingEnabled = True
        Me.ctrlカラー.Items.AddRange(New Object() {"カラー", "グレースケール", "単純白黒"})
        Me.ctrlカラー.Location = New System.Drawing.Point(213, 423)
        Me.ctrlカラー.Name = "ctrlカラー"
        Me.ctrlカラー.Size = New System.Drawing.Size(131, 20)
        Me.ctrlカラー.TabIndex = 4
        Me.ctrlカラー.Text = "グレースケール"
        Me.ctrlカラー.Visible = False
        '
        'ctrlページスライド数
        '
        Me.ctrlページスライド数.FormattingEnabled = True
        Me.ctrlページスライド数.Items.AddRange(New Object() {"1", "2", "3", "4", "6", "9"})
        Me.ctrlページスライド数.Location = New System.Drawing.Point(507, 387)
        Me.ctrlページスライド数.Name = "ctrlページスライド数"
        Me.ctrlページスライド数.Size = New System.Drawing.Size(43, 20)
        Me.ctrlページスライド数.TabIndex = 5
        Me.ctrlページスライド数.Text = "6"
        Me.ctrlページスライド数.Visible = False
        '
        '印刷
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Controls.Add(Me.ctrlページスライド数)
        Me.Controls.Add(Me.ctrlカラー)
        Me.Controls.Add(Me.ctrl部数)
        Me.Controls.Add(Me.ctrl印刷対象)
        Me.Name = "印刷"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.ctrl印刷対象, 0)
        Me.Controls.SetChildIndex(Me.ctrl部数, 0)
        Me.Controls.SetChildIndex(Me.ctrlカラー, 0)
        Me.Controls.SetChildIndex(Me.ctrlページスライド数, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctrl部数, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
