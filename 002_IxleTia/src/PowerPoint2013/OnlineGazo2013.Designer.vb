Namespace PowerPoint2013
Partial Class オンライン画像

    Inherits IxleTia.Simulation基準

    Friend WithEvents キーワード As System.Windows.Forms.TextBox
    Friend WithEvents 画像コメント As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' 使用されているリソースをすべてクリーンアップします。
    ''' </summary>
    ''' <param name="disposing"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' デザイナでサポートプログラムに必要です。
    ''' </summary>
    ''' <remarks></remarks>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(オンライン画像))
        Me.キーワード = New System.Windows.Forms.TextBox()
        Me.画像コメント = New System.Windows.Forms.Label()
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'オンライン画像
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Controls.Add(Me.画像コメント)
        Me.Controls.Add(Me.キーワード)
        Me.Name = "オンライン画像"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.キーワード, 0)
        Me.Controls.SetChildIndex(Me.画像コメント, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
