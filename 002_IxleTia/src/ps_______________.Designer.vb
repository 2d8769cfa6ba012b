<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ps複数コースダウンロードアイテム追加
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ck問題ログ = New System.Windows.Forms.CheckBox()
        Me.ck試験ログ = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.ck学習ログ = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ダウンロードするアイテム"
        '
        'ck問題ログ
        '
        Me.ck問題ログ.AutoSize = True
        Me.ck問題ログ.Location = New System.Drawing.Point(12, 58)
        Me.ck問題ログ.Name = "ck問題ログ"
        Me.ck問題ログ.Size = New System.Drawing.Size(66, 16)
        Me.ck問題ログ.TabIndex = 1
        Me.ck問題ログ.Text = "問題ログ"
        Me.ck問題ログ.UseVisualStyleBackColor = True
        '
        'ck試験ログ
        '
        Me.ck試験ログ.AutoSize = True
        Me.ck試験ログ.Location = New System.Drawing.Point(12, 80)
        Me.ck試験ログ.Name = "ck試験ログ"
        Me.ck試験ログ.Size = New System.Drawing.Size(285, 16)
        Me.ck試験ログ.TabIndex = 2
        Me.ck試験ログ.Text = "試験ログ（CATログはCATツールを使った方が便利です）"
        Me.ck試験ログ.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(12, 113)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnキャンセル
        '
        Me.btnキャンセル.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnキャンセル.Location = New System.Drawing.Point(93, 113)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(75, 23)
        Me.btnキャンセル.TabIndex = 6
        Me.btnキャンセル.Text = "キャンセル"
        Me.btnキャンセル.UseVisualStyleBackColor = True
        '
        'ck学習ログ
        '
        Me.ck学習ログ.AutoSize = True
        Me.ck学習ログ.Checked = True
        Me.ck学習ログ.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck学習ログ.Location = New System.Drawing.Point(12, 36)
        Me.ck学習ログ.Name = "ck学習ログ"
        Me.ck学習ログ.Size = New System.Drawing.Size(102, 16)
        Me.ck学習ログ.TabIndex = 7
        Me.ck学習ログ.Text = "学習ログ（必須）"
        Me.ck学習ログ.UseVisualStyleBackColor = True
        '
        'ps複数コースダウンロードアイテム追加
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(365, 149)
        Me.Controls.Add(Me.ck学習ログ)
        Me.Controls.Add(Me.btnキャンセル)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.ck試験ログ)
        Me.Controls.Add(Me.ck問題ログ)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ps複数コースダウンロードアイテム追加"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ダウンロードアイテム"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ck問題ログ As System.Windows.Forms.CheckBox
    Friend WithEvents ck試験ログ As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
    Friend WithEvents ck学習ログ As System.Windows.Forms.CheckBox
End Class
