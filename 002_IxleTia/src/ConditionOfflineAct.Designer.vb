<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConditionOfflineAct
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
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.OK = New System.Windows.Forms.Button()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.txt発行数 = New System.Windows.Forms.TextBox()
		Me.cmb製品 = New System.Windows.Forms.ComboBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Panel1.SuspendLayout
		Me.SuspendLayout
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.Label2)
		Me.Panel1.Controls.Add(Me.OK)
		Me.Panel1.Controls.Add(Me.Label1)
		Me.Panel1.Controls.Add(Me.txt発行数)
		Me.Panel1.Controls.Add(Me.cmb製品)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel1.Location = New System.Drawing.Point(0, 0)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(402, 98)
		Me.Panel1.TabIndex = 0
		'
		'OK
		'
		Me.OK.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.OK.Location = New System.Drawing.Point(12, 63)
		Me.OK.Name = "OK"
		Me.OK.Size = New System.Drawing.Size(75, 23)
		Me.OK.TabIndex = 5
		Me.OK.Text = "OK"
		Me.OK.UseVisualStyleBackColor = true
		'
		'Label1
		'
		Me.Label1.AutoSize = true
		Me.Label1.Location = New System.Drawing.Point(12, 41)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(47, 12)
		Me.Label1.TabIndex = 4
		Me.Label1.Text = "発行数："
		'
		'txt発行数
		'
		Me.txt発行数.Location = New System.Drawing.Point(64, 38)
		Me.txt発行数.Name = "txt発行数"
		Me.txt発行数.Size = New System.Drawing.Size(100, 19)
		Me.txt発行数.TabIndex = 3
		'
		'cmb製品
		'
		Me.cmb製品.FormattingEnabled = true
		Me.cmb製品.Location = New System.Drawing.Point(64, 12)
		Me.cmb製品.Name = "cmb製品"
		Me.cmb製品.Size = New System.Drawing.Size(324, 20)
		Me.cmb製品.TabIndex = 1
		'
		'Label2
		'
		Me.Label2.AutoSize = true
		Me.Label2.Location = New System.Drawing.Point(12, 15)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(35, 12)
		Me.Label2.TabIndex = 6
		Me.Label2.Text = "製品："
		'
		'ConditionOfflineAct
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 12!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(402, 98)
		Me.Controls.Add(Me.Panel1)
		Me.Name = "ConditionOfflineAct"
		Me.Text = "ConditionOfflineAct"
		Me.Panel1.ResumeLayout(false)
		Me.Panel1.PerformLayout
		Me.ResumeLayout(false)

End Sub
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents cmb製品 As System.Windows.Forms.ComboBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents txt発行数 As System.Windows.Forms.TextBox
	Friend WithEvents OK As System.Windows.Forms.Button
	Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
