<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ps新規登録管理者
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ps新規登録管理者))
        Me.タイトル = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.cmb管理者区分 = New System.Windows.Forms.ComboBox()
        Me.txt管理者ID = New System.Windows.Forms.TextBox()
        Me.txt管理者ログインID = New System.Windows.Forms.TextBox()
        Me.txt管理者名 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel14.SuspendLayout()
        Me.SuspendLayout()
        '
        'タイトル
        '
        resources.ApplyResources(Me.タイトル, "タイトル")
        Me.タイトル.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.タイトル.Name = "タイトル"
        '
        'Panel14
        '
        resources.ApplyResources(Me.Panel14, "Panel14")
        Me.Panel14.Controls.Add(Me.btnキャンセル)
        Me.Panel14.Controls.Add(Me.btnOK)
        Me.Panel14.Controls.Add(Me.cmb管理者区分)
        Me.Panel14.Controls.Add(Me.txt管理者ID)
        Me.Panel14.Controls.Add(Me.txt管理者ログインID)
        Me.Panel14.Controls.Add(Me.txt管理者名)
        Me.Panel14.Controls.Add(Me.Label9)
        Me.Panel14.Controls.Add(Me.Label5)
        Me.Panel14.Controls.Add(Me.Label8)
        Me.Panel14.Controls.Add(Me.Label10)
        Me.Panel14.Name = "Panel14"
        '
        'btnキャンセル
        '
        resources.ApplyResources(Me.btnキャンセル, "btnキャンセル")
        Me.btnキャンセル.BackColor = System.Drawing.Color.White
        Me.btnキャンセル.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.BackColor = System.Drawing.Color.White
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'cmb管理者区分
        '
        resources.ApplyResources(Me.cmb管理者区分, "cmb管理者区分")
        Me.cmb管理者区分.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb管理者区分.FormattingEnabled = True
        Me.cmb管理者区分.Items.AddRange(New Object() {resources.GetString("cmb管理者区分.Items"), resources.GetString("cmb管理者区分.Items1"), resources.GetString("cmb管理者区分.Items2")})
        Me.cmb管理者区分.Name = "cmb管理者区分"
        '
        'txt管理者ID
        '
        resources.ApplyResources(Me.txt管理者ID, "txt管理者ID")
        Me.txt管理者ID.Name = "txt管理者ID"
        Me.txt管理者ID.ReadOnly = True
        Me.txt管理者ID.TabStop = False
        '
        'txt管理者ログインID
        '
        resources.ApplyResources(Me.txt管理者ログインID, "txt管理者ログインID")
        Me.txt管理者ログインID.Name = "txt管理者ログインID"
        '
        'txt管理者名
        '
        resources.ApplyResources(Me.txt管理者名, "txt管理者名")
        Me.txt管理者名.Name = "txt管理者名"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'ps新規登録管理者
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.タイトル)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ps新規登録管理者"
        Me.ShowInTaskbar = False
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents タイトル As Label
    Friend WithEvents Panel14 As Panel
    Friend WithEvents cmb管理者区分 As ComboBox
    Friend WithEvents txt管理者ID As TextBox
    Friend WithEvents txt管理者ログインID As TextBox
    Friend WithEvents txt管理者名 As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
