<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 設問設定Builder
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl設問ID = New System.Windows.Forms.Label()
        Me.txtArgmentsSetup = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl問題ID = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btn設問設定登録 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl設問設定ID = New System.Windows.Forms.Label()
        Me.閉じる = New System.Windows.Forms.Button()
        Me.cmbOffice設定 = New System.Windows.Forms.ComboBox()
        Me.txtArgmentsRemove = New System.Windows.Forms.TextBox()
        Me.txtArgmentsSetupRemove = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblArgmentsPatternSetup = New System.Windows.Forms.Label()
        Me.lblArgmentsPatternRemove = New System.Windows.Forms.Label()
        Me.lblArgmentsPatternSetupRemove = New System.Windows.Forms.Label()
        Me.lbl備考 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "設問ID"
        '
        'lbl設問ID
        '
        Me.lbl設問ID.AutoSize = True
        Me.lbl設問ID.Location = New System.Drawing.Point(98, 33)
        Me.lbl設問ID.Name = "lbl設問ID"
        Me.lbl設問ID.Size = New System.Drawing.Size(52, 12)
        Me.lbl設問ID.TabIndex = 3
        Me.lbl設問ID.Text = "lbl設問ID"
        '
        'txtArgmentsSetup
        '
        Me.txtArgmentsSetup.Location = New System.Drawing.Point(100, 117)
        Me.txtArgmentsSetup.Name = "txtArgmentsSetup"
        Me.txtArgmentsSetup.Size = New System.Drawing.Size(455, 19)
        Me.txtArgmentsSetup.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 12)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Office設定"
        '
        'lbl問題ID
        '
        Me.lbl問題ID.AutoSize = True
        Me.lbl問題ID.Location = New System.Drawing.Point(98, 9)
        Me.lbl問題ID.Name = "lbl問題ID"
        Me.lbl問題ID.Size = New System.Drawing.Size(52, 12)
        Me.lbl問題ID.TabIndex = 13
        Me.lbl問題ID.Text = "lbl問題ID"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 12)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "問題ID"
        '
        'btn設問設定登録
        '
        Me.btn設問設定登録.Location = New System.Drawing.Point(100, 262)
        Me.btn設問設定登録.Name = "btn設問設定登録"
        Me.btn設問設定登録.Size = New System.Drawing.Size(93, 23)
        Me.btn設問設定登録.TabIndex = 5
        Me.btn設問設定登録.Text = "設問設定登録"
        Me.btn設問設定登録.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 12)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "設問設定ID"
        '
        'lbl設問設定ID
        '
        Me.lbl設問設定ID.AutoSize = True
        Me.lbl設問設定ID.Location = New System.Drawing.Point(98, 54)
        Me.lbl設問設定ID.Name = "lbl設問設定ID"
        Me.lbl設問設定ID.Size = New System.Drawing.Size(76, 12)
        Me.lbl設問設定ID.TabIndex = 36
        Me.lbl設問設定ID.Text = "lbl設問設定ID"
        '
        '閉じる
        '
        Me.閉じる.Location = New System.Drawing.Point(100, 303)
        Me.閉じる.Name = "閉じる"
        Me.閉じる.Size = New System.Drawing.Size(92, 23)
        Me.閉じる.TabIndex = 6
        Me.閉じる.Text = "閉じる"
        Me.閉じる.UseVisualStyleBackColor = True
        '
        'cmbOffice設定
        '
        Me.cmbOffice設定.FormattingEnabled = True
        Me.cmbOffice設定.Location = New System.Drawing.Point(100, 72)
        Me.cmbOffice設定.Name = "cmbOffice設定"
        Me.cmbOffice設定.Size = New System.Drawing.Size(455, 20)
        Me.cmbOffice設定.TabIndex = 1
        '
        'txtArgmentsRemove
        '
        Me.txtArgmentsRemove.Location = New System.Drawing.Point(100, 165)
        Me.txtArgmentsRemove.Name = "txtArgmentsRemove"
        Me.txtArgmentsRemove.Size = New System.Drawing.Size(455, 19)
        Me.txtArgmentsRemove.TabIndex = 3
        '
        'txtArgmentsSetupRemove
        '
        Me.txtArgmentsSetupRemove.Location = New System.Drawing.Point(100, 215)
        Me.txtArgmentsSetupRemove.Name = "txtArgmentsSetupRemove"
        Me.txtArgmentsSetupRemove.Size = New System.Drawing.Size(455, 19)
        Me.txtArgmentsSetupRemove.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 12)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Setup"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 12)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Remove"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 218)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 12)
        Me.Label6.TabIndex = 44
        Me.Label6.Text = "SetupRemove"
        '
        'lblArgmentsPatternSetup
        '
        Me.lblArgmentsPatternSetup.AutoSize = True
        Me.lblArgmentsPatternSetup.Location = New System.Drawing.Point(98, 139)
        Me.lblArgmentsPatternSetup.Name = "lblArgmentsPatternSetup"
        Me.lblArgmentsPatternSetup.Size = New System.Drawing.Size(132, 12)
        Me.lblArgmentsPatternSetup.TabIndex = 45
        Me.lblArgmentsPatternSetup.Text = "lblArgmentsPatternSetup"
        '
        'lblArgmentsPatternRemove
        '
        Me.lblArgmentsPatternRemove.AutoSize = True
        Me.lblArgmentsPatternRemove.Location = New System.Drawing.Point(98, 187)
        Me.lblArgmentsPatternRemove.Name = "lblArgmentsPatternRemove"
        Me.lblArgmentsPatternRemove.Size = New System.Drawing.Size(144, 12)
        Me.lblArgmentsPatternRemove.TabIndex = 46
        Me.lblArgmentsPatternRemove.Text = "lblArgmentsPatternRemove"
        '
        'lblArgmentsPatternSetupRemove
        '
        Me.lblArgmentsPatternSetupRemove.AutoSize = True
        Me.lblArgmentsPatternSetupRemove.Location = New System.Drawing.Point(98, 237)
        Me.lblArgmentsPatternSetupRemove.Name = "lblArgmentsPatternSetupRemove"
        Me.lblArgmentsPatternSetupRemove.Size = New System.Drawing.Size(173, 12)
        Me.lblArgmentsPatternSetupRemove.TabIndex = 47
        Me.lblArgmentsPatternSetupRemove.Text = "lblArgmentsPatternSetupRemove"
        '
        'lbl備考
        '
        Me.lbl備考.AutoSize = True
        Me.lbl備考.Location = New System.Drawing.Point(98, 95)
        Me.lbl備考.Name = "lbl備考"
        Me.lbl備考.Size = New System.Drawing.Size(41, 12)
        Me.lbl備考.TabIndex = 55
        Me.lbl備考.Text = "lbl備考"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "備考"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(98, 288)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(305, 12)
        Me.Label9.TabIndex = 56
        Me.Label9.Text = "※引数に"",""（カンマ）を指定したい場合は、カンマ（全角カタカナ）"
        '
        '設問設定Builder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(567, 671)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lbl備考)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblArgmentsPatternSetupRemove)
        Me.Controls.Add(Me.lblArgmentsPatternRemove)
        Me.Controls.Add(Me.lblArgmentsPatternSetup)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtArgmentsSetupRemove)
        Me.Controls.Add(Me.txtArgmentsRemove)
        Me.Controls.Add(Me.cmbOffice設定)
        Me.Controls.Add(Me.閉じる)
        Me.Controls.Add(Me.lbl設問設定ID)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btn設問設定登録)
        Me.Controls.Add(Me.lbl問題ID)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtArgmentsSetup)
        Me.Controls.Add(Me.lbl設問ID)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "設問設定Builder"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.[Show]
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設問設定Builder"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl設問ID As System.Windows.Forms.Label
    Friend WithEvents txtArgmentsSetup As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl問題ID As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btn設問設定登録 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl設問設定ID As System.Windows.Forms.Label
    Friend WithEvents 閉じる As System.Windows.Forms.Button
    Friend WithEvents cmbOffice設定 As System.Windows.Forms.ComboBox
    Friend WithEvents txtArgmentsRemove As System.Windows.Forms.TextBox
    Friend WithEvents txtArgmentsSetupRemove As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblArgmentsPatternSetup As System.Windows.Forms.Label
    Friend WithEvents lblArgmentsPatternRemove As System.Windows.Forms.Label
    Friend WithEvents lblArgmentsPatternSetupRemove As System.Windows.Forms.Label
    Friend WithEvents lbl備考 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
