Namespace Word2013
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class オンライン画像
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(オンライン画像))
        Me.キーワード = New System.Windows.Forms.TextBox()
        Me.画像コメント = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.カーソル = New System.Windows.Forms.TextBox()
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainPictureBox
        '
        Me.MainPictureBox.Image = CType(resources.GetObject("MainPictureBox.Image"), System.Drawing.Image)
        '
        'キーワード
        '
        Me.キーワード.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.キーワード.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.キーワード.ForeColor = System.Drawing.Color.Gray
        Me.キーワード.Location = New System.Drawing.Point(576, 197)
        Me.キーワード.Name = "キーワード"
        Me.キーワード.Size = New System.Drawing.Size(185, 14)
        Me.キーワード.TabIndex = 3
        Me.キーワード.Text = "Office.com 内を検索"
        Me.キーワード.Visible = False
        '
        '画像コメント
        '
        Me.画像コメント.AutoSize = True
        Me.画像コメント.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.画像コメント.ForeColor = System.Drawing.Color.Gray
        Me.画像コメント.Location = New System.Drawing.Point(196, 453)
        Me.画像コメント.Name = "画像コメント"
        Me.画像コメント.Size = New System.Drawing.Size(75, 14)
        Me.画像コメント.TabIndex = 4
        Me.画像コメント.Text = "画像コメント"
        Me.画像コメント.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(160, 17)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(687, 971)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Panel1.Controls.Add(Me.カーソル)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(0, 148)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1024, 448)
        Me.Panel1.TabIndex = 5
        '
        'カーソル
        '
        Me.カーソル.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.カーソル.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.カーソル.Location = New System.Drawing.Point(69, 437)
        Me.カーソル.MaxLength = 0
        Me.カーソル.Name = "カーソル"
        Me.カーソル.Size = New System.Drawing.Size(100, 16)
        Me.カーソル.TabIndex = 0
        Me.カーソル.Visible = False
        '
        'オンライン画像
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Controls.Add(Me.画像コメント)
        Me.Controls.Add(Me.キーワード)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "オンライン画像"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.キーワード, 0)
        Me.Controls.SetChildIndex(Me.画像コメント, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents キーワード As System.Windows.Forms.TextBox
    Friend WithEvents 画像コメント As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents カーソル As System.Windows.Forms.TextBox
End Class
End Namespace
