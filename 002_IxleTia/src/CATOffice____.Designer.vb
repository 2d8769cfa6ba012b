<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class CATOffice区分選択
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
        Me.gpOffice区分 = New System.Windows.Forms.GroupBox()
        Me.PowerPoint = New System.Windows.Forms.RadioButton()
        Me.Excel = New System.Windows.Forms.RadioButton()
        Me.Word = New System.Windows.Forms.RadioButton()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.gpOffice区分.SuspendLayout()
        Me.SuspendLayout()
        '
        'gpOffice区分
        '
        Me.gpOffice区分.Controls.Add(Me.PowerPoint)
        Me.gpOffice区分.Controls.Add(Me.Excel)
        Me.gpOffice区分.Controls.Add(Me.Word)
        Me.gpOffice区分.Location = New System.Drawing.Point(12, 12)
        Me.gpOffice区分.Name = "gpOffice区分"
        Me.gpOffice区分.Size = New System.Drawing.Size(204, 50)
        Me.gpOffice区分.TabIndex = 1
        Me.gpOffice区分.TabStop = False
        Me.gpOffice区分.Text = "Office"
        '
        'PowerPoint
        '
        Me.PowerPoint.AutoSize = True
        Me.PowerPoint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PowerPoint.Location = New System.Drawing.Point(117, 18)
        Me.PowerPoint.Name = "PowerPoint"
        Me.PowerPoint.Size = New System.Drawing.Size(80, 16)
        Me.PowerPoint.TabIndex = 2
        Me.PowerPoint.Text = "PowerPoint"
        Me.PowerPoint.UseVisualStyleBackColor = True
        '
        'Excel
        '
        Me.Excel.AutoSize = True
        Me.Excel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Excel.Location = New System.Drawing.Point(60, 18)
        Me.Excel.Name = "Excel"
        Me.Excel.Size = New System.Drawing.Size(51, 16)
        Me.Excel.TabIndex = 1
        Me.Excel.Text = "Excel"
        Me.Excel.UseVisualStyleBackColor = True
        '
        'Word
        '
        Me.Word.AutoSize = True
        Me.Word.Checked = True
        Me.Word.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Word.Location = New System.Drawing.Point(6, 18)
        Me.Word.Name = "Word"
        Me.Word.Size = New System.Drawing.Size(48, 16)
        Me.Word.TabIndex = 0
        Me.Word.TabStop = True
        Me.Word.Text = "Word"
        Me.Word.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOK.Location = New System.Drawing.Point(12, 68)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 32)
        Me.btnOK.TabIndex = 113
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.White
        Me.btnCancel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(90, 68)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 32)
        Me.btnCancel.TabIndex = 114
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'CATOffice区分選択
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(233, 111)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.gpOffice区分)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CATOffice区分選択"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Office区分選択"
        Me.gpOffice区分.ResumeLayout(False)
        Me.gpOffice区分.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gpOffice区分 As System.Windows.Forms.GroupBox
    Friend WithEvents PowerPoint As System.Windows.Forms.RadioButton
    Friend WithEvents Excel As System.Windows.Forms.RadioButton
    Friend WithEvents Word As System.Windows.Forms.RadioButton
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
