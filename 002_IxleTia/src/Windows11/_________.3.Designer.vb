Namespace Windows11
Partial Class コレクションの開始
    Inherits Simulation基準

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtコレクション名 As System.Windows.Forms.TextBox
    Friend WithEvents MainPanel As System.Windows.Forms.Panel

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(コレクションの開始))
        Me.txtコレクション名 = New System.Windows.Forms.TextBox()
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPictureBox
        '
        Me.MainPictureBox.BackgroundImage = CType(resources.GetObject("MainPictureBox.BackgroundImage"), System.Drawing.Image)
        Me.MainPictureBox.Size = New System.Drawing.Size(1280, 768)
        Me.MainPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        '
        'txtコレクション名
        '
        Me.txtコレクション名.Location = New System.Drawing.Point(858, 76)
        Me.txtコレクション名.Name = "txtコレクション名"
        Me.txtコレクション名.Size = New System.Drawing.Size(235, 19)
        Me.txtコレクション名.TabIndex = 2
        Me.txtコレクション名.Text = "新しいコレクション"
        Me.txtコレクション名.Visible = False
        '
        'コレクションの開始
        '
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1280, 768)
        Me.Controls.Add(Me.txtコレクション名)
        Me.Name = "コレクションの開始"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.txtコレクション名, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
