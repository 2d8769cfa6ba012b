Namespace WindowsVista
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 新しい連絡先の登録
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

    Friend WithEvents 性 As System.Windows.Forms.TextBox
    Friend WithEvents 名 As System.Windows.Forms.TextBox
    Friend WithEvents メールアドレス As System.Windows.Forms.TextBox

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(新しい連絡先の登録))
        Me.性 = New System.Windows.Forms.TextBox
        Me.名 = New System.Windows.Forms.TextBox
        Me.メールアドレス = New System.Windows.Forms.TextBox
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPictureBox
        '
        Me.MainPictureBox.Image = CType(resources.GetObject("MainPictureBox.Image"), System.Drawing.Image)
        '
        '性
        '
        Me.性.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.性.Location = New System.Drawing.Point(358, 162)
        Me.性.Name = "性"
        Me.性.Size = New System.Drawing.Size(208, 12)
        Me.性.TabIndex = 2
        Me.性.Visible = False
        '
        '名
        '
        Me.名.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.名.Location = New System.Drawing.Point(358, 234)
        Me.名.Name = "名"
        Me.名.Size = New System.Drawing.Size(208, 12)
        Me.名.TabIndex = 3
        Me.名.Visible = False
        '
        'メールアドレス
        '
        Me.メールアドレス.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.メールアドレス.Location = New System.Drawing.Point(358, 396)
        Me.メールアドレス.Name = "メールアドレス"
        Me.メールアドレス.Size = New System.Drawing.Size(297, 12)
        Me.メールアドレス.TabIndex = 4
        Me.メールアドレス.Visible = False
        '
        'AutoScaleBaseSize
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Controls.Add(Me.メールアドレス)
        Me.Controls.Add(Me.名)
        Me.Controls.Add(Me.性)
        Me.Name = "新しい連絡先の登録"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.性, 0)
        Me.Controls.SetChildIndex(Me.名, 0)
        Me.Controls.SetChildIndex(Me.メールアドレス, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
