<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class psご利用申し込み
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(psご利用申し込み))
        Me.タイトル = New System.Windows.Forms.Label()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtメールアドレス確認用 = New System.Windows.Forms.TextBox()
        Me.txtメールアドレス = New System.Windows.Forms.TextBox()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtクーポンID = New System.Windows.Forms.TextBox()
        Me.txtスクール名 = New System.Windows.Forms.TextBox()
        Me.txt担当者名 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel21.SuspendLayout()
        Me.SuspendLayout()
        '
        'タイトル
        '
        Me.タイトル.Dock = System.Windows.Forms.DockStyle.Top
        Me.タイトル.Font = New System.Drawing.Font("MS UI Gothic", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.タイトル.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.タイトル.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.タイトル.Location = New System.Drawing.Point(0, 0)
        Me.タイトル.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.タイトル.Name = "タイトル"
        Me.タイトル.Size = New System.Drawing.Size(446, 63)
        Me.タイトル.TabIndex = 83
        Me.タイトル.Text = "　プレミアムシステムご利用申込み"
        Me.タイトル.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel21
        '
        Me.Panel21.Controls.Add(Me.Label1)
        Me.Panel21.Controls.Add(Me.txtメールアドレス確認用)
        Me.Panel21.Controls.Add(Me.txtメールアドレス)
        Me.Panel21.Controls.Add(Me.btnキャンセル)
        Me.Panel21.Controls.Add(Me.btnOK)
        Me.Panel21.Controls.Add(Me.Label2)
        Me.Panel21.Controls.Add(Me.txtクーポンID)
        Me.Panel21.Controls.Add(Me.txtスクール名)
        Me.Panel21.Controls.Add(Me.txt担当者名)
        Me.Panel21.Controls.Add(Me.Label15)
        Me.Panel21.Controls.Add(Me.Label17)
        Me.Panel21.Controls.Add(Me.Label18)
        Me.Panel21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel21.Location = New System.Drawing.Point(0, 63)
        Me.Panel21.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(446, 156)
        Me.Panel21.TabIndex = 152
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 97)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 12)
        Me.Label1.TabIndex = 156
        Me.Label1.Text = "メールアドレス（確認用）"
        '
        'txtメールアドレス確認用
        '
        Me.txtメールアドレス確認用.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtメールアドレス確認用.Location = New System.Drawing.Point(182, 94)
        Me.txtメールアドレス確認用.Margin = New System.Windows.Forms.Padding(2)
        Me.txtメールアドレス確認用.Name = "txtメールアドレス確認用"
        Me.txtメールアドレス確認用.Size = New System.Drawing.Size(200, 19)
        Me.txtメールアドレス確認用.TabIndex = 4
        '
        'txtメールアドレス
        '
        Me.txtメールアドレス.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtメールアドレス.Location = New System.Drawing.Point(182, 71)
        Me.txtメールアドレス.Margin = New System.Windows.Forms.Padding(2)
        Me.txtメールアドレス.Name = "txtメールアドレス"
        Me.txtメールアドレス.Size = New System.Drawing.Size(200, 19)
        Me.txtメールアドレス.TabIndex = 3
        '
        'btnキャンセル
        '
        Me.btnキャンセル.BackColor = System.Drawing.Color.White
        Me.btnキャンセル.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btnキャンセル.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnキャンセル.Location = New System.Drawing.Point(73, 120)
        Me.btnキャンセル.Margin = New System.Windows.Forms.Padding(2)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(60, 24)
        Me.btnキャンセル.TabIndex = 11
        Me.btnキャンセル.Text = "キャンセル"
        Me.btnキャンセル.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.White
        Me.btnOK.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Location = New System.Drawing.Point(9, 120)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(2)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(60, 24)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 74)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 12)
        Me.Label2.TabIndex = 153
        Me.Label2.Text = "メールアドレス"
        '
        'txtクーポンID
        '
        Me.txtクーポンID.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtクーポンID.Location = New System.Drawing.Point(182, 2)
        Me.txtクーポンID.Margin = New System.Windows.Forms.Padding(2)
        Me.txtクーポンID.Name = "txtクーポンID"
        Me.txtクーポンID.Size = New System.Drawing.Size(200, 19)
        Me.txtクーポンID.TabIndex = 0
        '
        'txtスクール名
        '
        Me.txtスクール名.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtスクール名.Location = New System.Drawing.Point(182, 25)
        Me.txtスクール名.Margin = New System.Windows.Forms.Padding(2)
        Me.txtスクール名.Name = "txtスクール名"
        Me.txtスクール名.Size = New System.Drawing.Size(200, 19)
        Me.txtスクール名.TabIndex = 1
        '
        'txt担当者名
        '
        Me.txt担当者名.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt担当者名.Location = New System.Drawing.Point(182, 48)
        Me.txt担当者名.Margin = New System.Windows.Forms.Padding(2)
        Me.txt担当者名.Name = "txt担当者名"
        Me.txt担当者名.Size = New System.Drawing.Size(200, 19)
        Me.txt担当者名.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(7, 5)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 12)
        Me.Label15.TabIndex = 128
        Me.Label15.Text = "クーポンNO"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(7, 28)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(54, 12)
        Me.Label17.TabIndex = 130
        Me.Label17.Text = "スクール名"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(7, 51)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(62, 12)
        Me.Label18.TabIndex = 133
        Me.Label18.Text = "ご担当者名"
        '
        'psご利用申し込み
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(446, 219)
        Me.Controls.Add(Me.Panel21)
        Me.Controls.Add(Me.タイトル)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "psご利用申し込み"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "プレミアムシステムご利用申込み"
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents タイトル As System.Windows.Forms.Label
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtクーポンID As System.Windows.Forms.TextBox
    Friend WithEvents txtスクール名 As System.Windows.Forms.TextBox
    Friend WithEvents txt担当者名 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtメールアドレス確認用 As System.Windows.Forms.TextBox
    Friend WithEvents txtメールアドレス As System.Windows.Forms.TextBox

End Class
