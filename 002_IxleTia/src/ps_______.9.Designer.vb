<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ps新規登録利用者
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ps新規登録利用者))
        Me.タイトル = New System.Windows.Forms.Label()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmb利用者コース = New System.Windows.Forms.ComboBox()
        Me.btn学部登録 = New System.Windows.Forms.Button()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.cmb学部 = New System.Windows.Forms.ComboBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt利用者ID = New System.Windows.Forms.TextBox()
        Me.txt利用者ログインID = New System.Windows.Forms.TextBox()
        Me.txt利用者名 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel21.SuspendLayout()
        Me.SuspendLayout()
        '
        'タイトル
        '
        resources.ApplyResources(Me.タイトル, "タイトル")
        Me.タイトル.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.タイトル.Name = "タイトル"
        '
        'Panel21
        '
        Me.Panel21.Controls.Add(Me.Label1)
        Me.Panel21.Controls.Add(Me.cmb利用者コース)
        Me.Panel21.Controls.Add(Me.btn学部登録)
        Me.Panel21.Controls.Add(Me.btnキャンセル)
        Me.Panel21.Controls.Add(Me.cmb学部)
        Me.Panel21.Controls.Add(Me.btnOK)
        Me.Panel21.Controls.Add(Me.Label2)
        Me.Panel21.Controls.Add(Me.txt利用者ID)
        Me.Panel21.Controls.Add(Me.txt利用者ログインID)
        Me.Panel21.Controls.Add(Me.txt利用者名)
        Me.Panel21.Controls.Add(Me.Label15)
        Me.Panel21.Controls.Add(Me.Label17)
        Me.Panel21.Controls.Add(Me.Label18)
        resources.ApplyResources(Me.Panel21, "Panel21")
        Me.Panel21.Name = "Panel21"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'cmb利用者コース
        '
        Me.cmb利用者コース.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb利用者コース.FormattingEnabled = True
        resources.ApplyResources(Me.cmb利用者コース, "cmb利用者コース")
        Me.cmb利用者コース.Name = "cmb利用者コース"
        '
        'btn学部登録
        '
        resources.ApplyResources(Me.btn学部登録, "btn学部登録")
        Me.btn学部登録.Name = "btn学部登録"
        Me.btn学部登録.TabStop = False
        Me.btn学部登録.UseVisualStyleBackColor = True
        '
        'btnキャンセル
        '
        Me.btnキャンセル.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnキャンセル, "btnキャンセル")
        Me.btnキャンセル.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.UseVisualStyleBackColor = True
        '
        'cmb学部
        '
        Me.cmb学部.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb学部.FormattingEnabled = True
        resources.ApplyResources(Me.cmb学部, "cmb学部")
        Me.cmb学部.Name = "cmb学部"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txt利用者ID
        '
        resources.ApplyResources(Me.txt利用者ID, "txt利用者ID")
        Me.txt利用者ID.Name = "txt利用者ID"
        Me.txt利用者ID.ReadOnly = True
        Me.txt利用者ID.TabStop = False
        '
        'txt利用者ログインID
        '
        resources.ApplyResources(Me.txt利用者ログインID, "txt利用者ログインID")
        Me.txt利用者ログインID.Name = "txt利用者ログインID"
        '
        'txt利用者名
        '
        resources.ApplyResources(Me.txt利用者名, "txt利用者名")
        Me.txt利用者名.Name = "txt利用者名"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'ps新規登録利用者
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel21)
        Me.Controls.Add(Me.タイトル)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ps新規登録利用者"
        Me.ShowInTaskbar = False
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents タイトル As System.Windows.Forms.Label
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents cmb学部 As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt利用者ID As System.Windows.Forms.TextBox
    Friend WithEvents txt利用者ログインID As System.Windows.Forms.TextBox
    Friend WithEvents txt利用者名 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
    Friend WithEvents btn学部登録 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb利用者コース As System.Windows.Forms.ComboBox
End Class
