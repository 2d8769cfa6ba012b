<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class psカスタム科目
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
        Me.btnカスタム科目_OK = New System.Windows.Forms.Button()
        Me.lblカスタム科目_科目名 = New System.Windows.Forms.Label()
        Me.ck試験 = New System.Windows.Forms.CheckBox()
        Me.txtカスタム科目_科目名 = New System.Windows.Forms.TextBox()
        Me.btnカスタム科目_キャンセル = New System.Windows.Forms.Button()
        Me.txt試験時間_分 = New System.Windows.Forms.TextBox()
        Me.lbl試験時間_分 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnカスタム科目_OK
        '
        Me.btnカスタム科目_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnカスタム科目_OK.Location = New System.Drawing.Point(113, 86)
        Me.btnカスタム科目_OK.Name = "btnカスタム科目_OK"
        Me.btnカスタム科目_OK.Size = New System.Drawing.Size(75, 24)
        Me.btnカスタム科目_OK.TabIndex = 30
        Me.btnカスタム科目_OK.Text = "OK"
        Me.btnカスタム科目_OK.UseVisualStyleBackColor = True
        '
        'lblカスタム科目_科目名
        '
        Me.lblカスタム科目_科目名.AutoSize = True
        Me.lblカスタム科目_科目名.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblカスタム科目_科目名.Location = New System.Drawing.Point(12, 15)
        Me.lblカスタム科目_科目名.Name = "lblカスタム科目_科目名"
        Me.lblカスタム科目_科目名.Size = New System.Drawing.Size(47, 12)
        Me.lblカスタム科目_科目名.TabIndex = 23
        Me.lblカスタム科目_科目名.Text = "科目名："
        '
        'ck試験
        '
        Me.ck試験.AutoSize = True
        Me.ck試験.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ck試験.Location = New System.Drawing.Point(113, 39)
        Me.ck試験.Name = "ck試験"
        Me.ck試験.Size = New System.Drawing.Size(48, 16)
        Me.ck試験.TabIndex = 2
        Me.ck試験.Text = "試験"
        Me.ck試験.UseVisualStyleBackColor = True
        '
        'txtカスタム科目_科目名
        '
        Me.txtカスタム科目_科目名.Location = New System.Drawing.Point(113, 14)
        Me.txtカスタム科目_科目名.Name = "txtカスタム科目_科目名"
        Me.txtカスタム科目_科目名.Size = New System.Drawing.Size(298, 19)
        Me.txtカスタム科目_科目名.TabIndex = 1
        '
        'btnカスタム科目_キャンセル
        '
        Me.btnカスタム科目_キャンセル.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnカスタム科目_キャンセル.Location = New System.Drawing.Point(194, 86)
        Me.btnカスタム科目_キャンセル.Name = "btnカスタム科目_キャンセル"
        Me.btnカスタム科目_キャンセル.Size = New System.Drawing.Size(75, 24)
        Me.btnカスタム科目_キャンセル.TabIndex = 31
        Me.btnカスタム科目_キャンセル.Text = "キャンセル"
        Me.btnカスタム科目_キャンセル.UseVisualStyleBackColor = True
        '
        'txt試験時間_分
        '
        Me.txt試験時間_分.Location = New System.Drawing.Point(113, 61)
        Me.txt試験時間_分.Name = "txt試験時間_分"
        Me.txt試験時間_分.Size = New System.Drawing.Size(63, 19)
        Me.txt試験時間_分.TabIndex = 32
        Me.txt試験時間_分.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl試験時間_分
        '
        Me.lbl試験時間_分.AutoSize = True
        Me.lbl試験時間_分.Location = New System.Drawing.Point(12, 64)
        Me.lbl試験時間_分.Name = "lbl試験時間_分"
        Me.lbl試験時間_分.Size = New System.Drawing.Size(77, 12)
        Me.lbl試験時間_分.TabIndex = 33
        Me.lbl試験時間_分.Text = "試験時間（分）"
        '
        'psカスタム科目
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(426, 118)
        Me.Controls.Add(Me.lbl試験時間_分)
        Me.Controls.Add(Me.txt試験時間_分)
        Me.Controls.Add(Me.btnカスタム科目_キャンセル)
        Me.Controls.Add(Me.btnカスタム科目_OK)
        Me.Controls.Add(Me.lblカスタム科目_科目名)
        Me.Controls.Add(Me.ck試験)
        Me.Controls.Add(Me.txtカスタム科目_科目名)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "psカスタム科目"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "カスタム科目"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnカスタム科目_OK As System.Windows.Forms.Button
    Friend WithEvents lblカスタム科目_科目名 As System.Windows.Forms.Label
    Friend WithEvents ck試験 As System.Windows.Forms.CheckBox
    Friend WithEvents txtカスタム科目_科目名 As System.Windows.Forms.TextBox
    Friend WithEvents btnカスタム科目_キャンセル As System.Windows.Forms.Button
    Friend WithEvents txt試験時間_分 As System.Windows.Forms.TextBox
    Friend WithEvents lbl試験時間_分 As System.Windows.Forms.Label
End Class
