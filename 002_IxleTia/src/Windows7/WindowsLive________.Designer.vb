Namespace Windows7
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WindowsLiveメールの初期設定
    Inherits IxleTia.Simulation基準

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents 表示名 As System.Windows.Forms.TextBox
    Friend WithEvents メールアドレス As System.Windows.Forms.TextBox
    Friend WithEvents 受信メール As System.Windows.Forms.TextBox
    Friend WithEvents 送信メール As System.Windows.Forms.TextBox
    Friend WithEvents ユーザー名 As System.Windows.Forms.TextBox
    Friend WithEvents パスワード As System.Windows.Forms.TextBox
    Friend WithEvents ck認証が必要 As System.Windows.Forms.CheckBox
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WindowsLiveメールの初期設定))
        Me.表示名 = New System.Windows.Forms.TextBox()
        Me.メールアドレス = New System.Windows.Forms.TextBox()
        Me.受信メール = New System.Windows.Forms.TextBox()
        Me.送信メール = New System.Windows.Forms.TextBox()
        Me.ユーザー名 = New System.Windows.Forms.TextBox()
        Me.パスワード = New System.Windows.Forms.TextBox()
        Me.ck認証が必要 = New System.Windows.Forms.CheckBox()
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPictureBox
        '
        Me.MainPictureBox.Image = CType(resources.GetObject("MainPictureBox.Image"), System.Drawing.Image)
        '
        '表示名
        '
        Me.表示名.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.表示名.Location = New System.Drawing.Point(413, 314)
        Me.表示名.Name = "表示名"
        Me.表示名.Size = New System.Drawing.Size(292, 12)
        Me.表示名.TabIndex = 2
        Me.表示名.Visible = False
        '
        'メールアドレス
        '
        Me.メールアドレス.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.メールアドレス.Location = New System.Drawing.Point(413, 179)
        Me.メールアドレス.Name = "メールアドレス"
        Me.メールアドレス.Size = New System.Drawing.Size(292, 12)
        Me.メールアドレス.TabIndex = 3
        Me.メールアドレス.Visible = False
        '
        '受信メール
        '
        Me.受信メール.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.受信メール.Location = New System.Drawing.Point(595, 260)
        Me.受信メール.Name = "受信メール"
        Me.受信メール.Size = New System.Drawing.Size(258, 12)
        Me.受信メール.TabIndex = 4
        Me.受信メール.Visible = False
        '
        '送信メール
        '
        Me.送信メール.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.送信メール.Location = New System.Drawing.Point(403, 355)
        Me.送信メール.Name = "送信メール"
        Me.送信メール.Size = New System.Drawing.Size(258, 12)
        Me.送信メール.TabIndex = 5
        Me.送信メール.Visible = False
        '
        'ユーザー名
        '
        Me.ユーザー名.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ユーザー名.Location = New System.Drawing.Point(302, 310)
        Me.ユーザー名.Name = "ユーザー名"
        Me.ユーザー名.Size = New System.Drawing.Size(309, 12)
        Me.ユーザー名.TabIndex = 6
        Me.ユーザー名.Visible = False
        '
        'パスワード
        '
        Me.パスワード.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.パスワード.Location = New System.Drawing.Point(413, 226)
        Me.パスワード.Name = "パスワード"
        Me.パスワード.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.パスワード.Size = New System.Drawing.Size(292, 12)
        Me.パスワード.TabIndex = 7
        Me.パスワード.Visible = False
        '
        'ck認証が必要
        '
        Me.ck認証が必要.AutoSize = True
        Me.ck認証が必要.Location = New System.Drawing.Point(299, 396)
        Me.ck認証が必要.Name = "ck認証が必要"
        Me.ck認証が必要.Size = New System.Drawing.Size(15, 14)
        Me.ck認証が必要.TabIndex = 8
        Me.ck認証が必要.UseVisualStyleBackColor = True
        Me.ck認証が必要.Visible = False
        '
        'WindowsLiveメールの初期設定
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Controls.Add(Me.ck認証が必要)
        Me.Controls.Add(Me.パスワード)
        Me.Controls.Add(Me.ユーザー名)
        Me.Controls.Add(Me.送信メール)
        Me.Controls.Add(Me.受信メール)
        Me.Controls.Add(Me.メールアドレス)
        Me.Controls.Add(Me.表示名)
        Me.Name = "WindowsLiveメールの初期設定"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.表示名, 0)
        Me.Controls.SetChildIndex(Me.メールアドレス, 0)
        Me.Controls.SetChildIndex(Me.受信メール, 0)
        Me.Controls.SetChildIndex(Me.送信メール, 0)
        Me.Controls.SetChildIndex(Me.ユーザー名, 0)
        Me.Controls.SetChildIndex(Me.パスワード, 0)
        Me.Controls.SetChildIndex(Me.ck認証が必要, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
