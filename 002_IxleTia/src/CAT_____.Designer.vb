<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CATグラフ設定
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
        Me.btn既定値 = New System.Windows.Forms.Button()
        Me.btn適用 = New System.Windows.Forms.Button()
        Me.btn閉じる = New System.Windows.Forms.Button()
        Me.lbl区間幅 = New System.Windows.Forms.Label()
        Me.lbl最大値 = New System.Windows.Forms.Label()
        Me.txt最大値 = New System.Windows.Forms.TextBox()
        Me.txt最小値 = New System.Windows.Forms.TextBox()
        Me.lbl最小値 = New System.Windows.Forms.Label()
        Me.txt階級幅 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'btn既定値
        '
        Me.btn既定値.Location = New System.Drawing.Point(92, 88)
        Me.btn既定値.Name = "btn既定値"
        Me.btn既定値.Size = New System.Drawing.Size(75, 23)
        Me.btn既定値.TabIndex = 4
        Me.btn既定値.Text = "既定値"
        Me.btn既定値.UseVisualStyleBackColor = True
        '
        'btn適用
        '
        Me.btn適用.Location = New System.Drawing.Point(11, 88)
        Me.btn適用.Name = "btn適用"
        Me.btn適用.Size = New System.Drawing.Size(75, 23)
        Me.btn適用.TabIndex = 3
        Me.btn適用.Text = "適用"
        Me.btn適用.UseVisualStyleBackColor = True
        '
        'btn閉じる
        '
        Me.btn閉じる.Location = New System.Drawing.Point(173, 88)
        Me.btn閉じる.Name = "btn閉じる"
        Me.btn閉じる.Size = New System.Drawing.Size(75, 23)
        Me.btn閉じる.TabIndex = 5
        Me.btn閉じる.Text = "閉じる"
        Me.btn閉じる.UseVisualStyleBackColor = True
        '
        'lbl区間幅
        '
        Me.lbl区間幅.AutoSize = True
        Me.lbl区間幅.Location = New System.Drawing.Point(9, 15)
        Me.lbl区間幅.Name = "lbl区間幅"
        Me.lbl区間幅.Size = New System.Drawing.Size(47, 12)
        Me.lbl区間幅.TabIndex = 19
        Me.lbl区間幅.Text = "階級幅："
        '
        'lbl最大値
        '
        Me.lbl最大値.AutoSize = True
        Me.lbl最大値.Location = New System.Drawing.Point(9, 66)
        Me.lbl最大値.Name = "lbl最大値"
        Me.lbl最大値.Size = New System.Drawing.Size(47, 12)
        Me.lbl最大値.TabIndex = 21
        Me.lbl最大値.Text = "最大値："
        '
        'txt最大値
        '
        Me.txt最大値.Location = New System.Drawing.Point(76, 63)
        Me.txt最大値.Name = "txt最大値"
        Me.txt最大値.Size = New System.Drawing.Size(57, 19)
        Me.txt最大値.TabIndex = 2
        Me.txt最大値.Text = "100"
        Me.txt最大値.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt最小値
        '
        Me.txt最小値.Location = New System.Drawing.Point(76, 38)
        Me.txt最小値.Name = "txt最小値"
        Me.txt最小値.Size = New System.Drawing.Size(57, 19)
        Me.txt最小値.TabIndex = 1
        Me.txt最小値.Text = "0"
        Me.txt最小値.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl最小値
        '
        Me.lbl最小値.AutoSize = True
        Me.lbl最小値.Location = New System.Drawing.Point(9, 41)
        Me.lbl最小値.Name = "lbl最小値"
        Me.lbl最小値.Size = New System.Drawing.Size(47, 12)
        Me.lbl最小値.TabIndex = 24
        Me.lbl最小値.Text = "最小値："
        '
        'txt階級幅
        '
        Me.txt階級幅.Location = New System.Drawing.Point(76, 12)
        Me.txt階級幅.Name = "txt階級幅"
        Me.txt階級幅.Size = New System.Drawing.Size(57, 19)
        Me.txt階級幅.TabIndex = 0
        Me.txt階級幅.Text = "0"
        Me.txt階級幅.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CATグラフ設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(263, 120)
        Me.Controls.Add(Me.txt階級幅)
        Me.Controls.Add(Me.lbl最小値)
        Me.Controls.Add(Me.txt最大値)
        Me.Controls.Add(Me.txt最小値)
        Me.Controls.Add(Me.lbl最大値)
        Me.Controls.Add(Me.lbl区間幅)
        Me.Controls.Add(Me.btn閉じる)
        Me.Controls.Add(Me.btn既定値)
        Me.Controls.Add(Me.btn適用)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CATグラフ設定"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CATグラフ設定"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn既定値 As System.Windows.Forms.Button
    Friend WithEvents btn適用 As System.Windows.Forms.Button
    Friend WithEvents btn閉じる As System.Windows.Forms.Button
    Friend WithEvents lbl区間幅 As System.Windows.Forms.Label
    Friend WithEvents lbl最大値 As System.Windows.Forms.Label
    Friend WithEvents txt最大値 As System.Windows.Forms.TextBox
    Friend WithEvents txt最小値 As System.Windows.Forms.TextBox
    Friend WithEvents lbl最小値 As System.Windows.Forms.Label
    Friend WithEvents txt階級幅 As System.Windows.Forms.TextBox
End Class
