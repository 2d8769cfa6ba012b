Namespace Windows8
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 新しい連絡先の登録
    Inherits Simulation基準

    'フォームが Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(新しい連絡先の登録))
        Me.姓 = New System.Windows.Forms.TextBox()
        Me.名 = New System.Windows.Forms.TextBox()
        Me.メールアドレス = New System.Windows.Forms.TextBox()
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPictureBox
        '
        Me.MainPictureBox.Image = CType(resources.GetObject("MainPictureBox.Image"), System.Drawing.Image)
        '
        '姓
        '
        Me.姓.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.姓.Location = New System.Drawing.Point(393, 148)
        Me.姓.Name = "姓"
        Me.姓.Size = New System.Drawing.Size(182, 12)
        Me.姓.TabIndex = 0
        Me.姓.Visible = False
        '
        '名
        '
        Me.名.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.名.Location = New System.Drawing.Point(599, 148)
        Me.名.Name = "名"
        Me.名.Size = New System.Drawing.Size(186, 12)
        Me.名.TabIndex = 1
        Me.名.Visible = False
        '
        'メールアドレス
        '
        Me.メールアドレス.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.メールアドレス.Location = New System.Drawing.Point(392, 209)
        Me.メールアドレス.Name = "メールアドレス"
        Me.メールアドレス.Size = New System.Drawing.Size(186, 12)
        Me.メールアドレス.TabIndex = 2
        Me.メールアドレス.Visible = False
        '
        '新しい連絡先の登録
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Controls.Add(Me.メールアドレス)
        Me.Controls.Add(Me.名)
        Me.Controls.Add(Me.姓)
        Me.Name = "新しい連絡先の登録"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.姓, 0)
        Me.Controls.SetChildIndex(Me.名, 0)
        Me.Controls.SetChildIndex(Me.メールアドレス, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents 姓 As System.Windows.Forms.TextBox
    Friend WithEvents 名 As System.Windows.Forms.TextBox
    Friend WithEvents メールアドレス As System.Windows.Forms.TextBox
End Class
End Namespace
