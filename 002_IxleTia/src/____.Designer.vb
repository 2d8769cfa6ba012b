<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 随時処理
    Inherits Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbサイズ = New System.Windows.Forms.ComboBox()
        Me.X = New System.Windows.Forms.TextBox()
        Me.Y = New System.Windows.Forms.TextBox()
        Me.W = New System.Windows.Forms.TextBox()
        Me.H = New System.Windows.Forms.TextBox()
        Me.btnウィンドウ適用 = New System.Windows.Forms.Button()
        Me.btn起動 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbアプリケーション = New System.Windows.Forms.ComboBox()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btnリセット = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "サイズ(X,Y,W,H)："
        '
        'cmbサイズ
        '
        Me.cmbサイズ.FormattingEnabled = True
        Me.cmbサイズ.Location = New System.Drawing.Point(98, 32)
        Me.cmbサイズ.Name = "cmbサイズ"
        Me.cmbサイズ.Size = New System.Drawing.Size(198, 20)
        Me.cmbサイズ.TabIndex = 2
        Me.cmbサイズ.TabStop = False
        '
        'X
        '
        Me.X.Location = New System.Drawing.Point(302, 32)
        Me.X.Name = "X"
        Me.X.Size = New System.Drawing.Size(41, 19)
        Me.X.TabIndex = 4
        Me.X.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Y
        '
        Me.Y.Location = New System.Drawing.Point(349, 32)
        Me.Y.Name = "Y"
        Me.Y.Size = New System.Drawing.Size(41, 19)
        Me.Y.TabIndex = 5
        Me.Y.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'W
        '
        Me.W.Location = New System.Drawing.Point(396, 32)
        Me.W.Name = "W"
        Me.W.Size = New System.Drawing.Size(41, 19)
        Me.W.TabIndex = 6
        Me.W.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'H
        '
        Me.H.Location = New System.Drawing.Point(443, 32)
        Me.H.Name = "H"
        Me.H.Size = New System.Drawing.Size(41, 19)
        Me.H.TabIndex = 7
        Me.H.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnウィンドウ適用
        '
        Me.btnウィンドウ適用.Location = New System.Drawing.Point(14, 58)
        Me.btnウィンドウ適用.Name = "btnウィンドウ適用"
        Me.btnウィンドウ適用.Size = New System.Drawing.Size(97, 23)
        Me.btnウィンドウ適用.TabIndex = 1
        Me.btnウィンドウ適用.Text = "ウィンドウ適用"
        Me.btnウィンドウ適用.UseVisualStyleBackColor = True
        '
        'btn起動
        '
        Me.btn起動.Location = New System.Drawing.Point(117, 58)
        Me.btn起動.Name = "btn起動"
        Me.btn起動.Size = New System.Drawing.Size(97, 23)
        Me.btn起動.TabIndex = 10
        Me.btn起動.Text = "起動"
        Me.btn起動.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "アプリケーション："
        '
        'cmbアプリケーション
        '
        Me.cmbアプリケーション.FormattingEnabled = True
        Me.cmbアプリケーション.Items.AddRange(New Object() {"Word", "Excel", "PowerPoint", "Access", "InternetExplorer", "WindowsLiveメール", "Microsoft Edge"})
        Me.cmbアプリケーション.Location = New System.Drawing.Point(98, 6)
        Me.cmbアプリケーション.Name = "cmbアプリケーション"
        Me.cmbアプリケーション.Size = New System.Drawing.Size(198, 20)
        Me.cmbアプリケーション.TabIndex = 1
        Me.cmbアプリケーション.TabStop = False
        Me.cmbアプリケーション.Text = "Word"
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(221, 58)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(75, 23)
        Me.btn保存.TabIndex = 11
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        '
        'btn新規
        '
        Me.btn新規.Location = New System.Drawing.Point(302, 58)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Size = New System.Drawing.Size(75, 23)
        Me.btn新規.TabIndex = 12
        Me.btn新規.Text = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
        '
        'btnリセット
        '
        Me.btnリセット.Location = New System.Drawing.Point(383, 58)
        Me.btnリセット.Name = "btnリセット"
        Me.btnリセット.Size = New System.Drawing.Size(75, 23)
        Me.btnリセット.TabIndex = 13
        Me.btnリセット.Text = "リセット"
        Me.btnリセット.UseVisualStyleBackColor = True
        '
        '随時処理
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(667, 93)
        Me.Controls.Add(Me.btnリセット)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn起動)
        Me.Controls.Add(Me.btnウィンドウ適用)
        Me.Controls.Add(Me.H)
        Me.Controls.Add(Me.W)
        Me.Controls.Add(Me.Y)
        Me.Controls.Add(Me.X)
        Me.Controls.Add(Me.cmbサイズ)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbアプリケーション)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "随時処理"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "随時処理"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbサイズ As System.Windows.Forms.ComboBox
    Friend WithEvents X As System.Windows.Forms.TextBox
    Friend WithEvents Y As System.Windows.Forms.TextBox
    Friend WithEvents W As System.Windows.Forms.TextBox
    Friend WithEvents H As System.Windows.Forms.TextBox
    Friend WithEvents btnウィンドウ適用 As System.Windows.Forms.Button
    Friend WithEvents btn起動 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbアプリケーション As System.Windows.Forms.ComboBox
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btnリセット As System.Windows.Forms.Button
End Class
