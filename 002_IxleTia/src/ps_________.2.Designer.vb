<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ps試験のロックと解除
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmb自動ロック時間 = New System.Windows.Forms.ComboBox()
        Me.ck自動ロック = New System.Windows.Forms.CheckBox()
        Me.btn試験のロックと解除 = New System.Windows.Forms.Button()
        Me.lv試験 = New System.Windows.Forms.ListView()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.ckPowerPointロック解除 = New System.Windows.Forms.CheckBox()
        Me.ckExcelロック解除 = New System.Windows.Forms.CheckBox()
        Me.ckWordロック解除 = New System.Windows.Forms.CheckBox()
        Me.ckOfficeごとにロックを解除する = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 393)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(509, 57)
        Me.Panel1.TabIndex = 154
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(423, 12)
        Me.Label1.TabIndex = 145
        Me.Label1.Text = "※カスタム科目の試験のロックと解除は一括設定できません。各コースで設定してください。"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(93, 5)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(12, 5)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Panel19
        '
        Me.Panel19.Controls.Add(Me.Label18)
        Me.Panel19.Controls.Add(Me.cmb自動ロック時間)
        Me.Panel19.Controls.Add(Me.ck自動ロック)
        Me.Panel19.Controls.Add(Me.btn試験のロックと解除)
        Me.Panel19.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel19.Location = New System.Drawing.Point(0, 0)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(509, 34)
        Me.Panel19.TabIndex = 157
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(293, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 12)
        Me.Label18.TabIndex = 143
        Me.Label18.Text = "分後"
        '
        'cmb自動ロック時間
        '
        Me.cmb自動ロック時間.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb自動ロック時間.FormattingEnabled = True
        Me.cmb自動ロック時間.Items.AddRange(New Object() {"1", "10", "30", "60", "90", "120", "180"})
        Me.cmb自動ロック時間.Location = New System.Drawing.Point(215, 6)
        Me.cmb自動ロック時間.Name = "cmb自動ロック時間"
        Me.cmb自動ロック時間.Size = New System.Drawing.Size(72, 20)
        Me.cmb自動ロック時間.TabIndex = 144
        '
        'ck自動ロック
        '
        Me.ck自動ロック.AutoSize = True
        Me.ck自動ロック.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ck自動ロック.Location = New System.Drawing.Point(135, 8)
        Me.ck自動ロック.Name = "ck自動ロック"
        Me.ck自動ロック.Size = New System.Drawing.Size(72, 16)
        Me.ck自動ロック.TabIndex = 142
        Me.ck自動ロック.Text = "自動ロック"
        Me.ck自動ロック.UseVisualStyleBackColor = True
        '
        'btn試験のロックと解除
        '
        Me.btn試験のロックと解除.BackColor = System.Drawing.Color.White
        Me.btn試験のロックと解除.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btn試験のロックと解除.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn試験のロックと解除.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn試験のロックと解除.Location = New System.Drawing.Point(17, 3)
        Me.btn試験のロックと解除.Name = "btn試験のロックと解除"
        Me.btn試験のロックと解除.Size = New System.Drawing.Size(112, 24)
        Me.btn試験のロックと解除.TabIndex = 141
        Me.btn試験のロックと解除.TabStop = False
        Me.btn試験のロックと解除.Text = "試験のロックと解除"
        Me.btn試験のロックと解除.UseVisualStyleBackColor = True
        '
        'lv試験
        '
        Me.lv試験.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lv試験.FullRowSelect = True
        Me.lv試験.GridLines = True
        Me.lv試験.HideSelection = False
        Me.lv試験.Location = New System.Drawing.Point(0, 34)
        Me.lv試験.Margin = New System.Windows.Forms.Padding(4)
        Me.lv試験.Name = "lv試験"
        Me.lv試験.Size = New System.Drawing.Size(509, 295)
        Me.lv試験.TabIndex = 158
        Me.lv試験.UseCompatibleStateImageBehavior = False
        Me.lv試験.View = System.Windows.Forms.View.Details
        '
        'Panel27
        '
        Me.Panel27.Controls.Add(Me.ckPowerPointロック解除)
        Me.Panel27.Controls.Add(Me.ckExcelロック解除)
        Me.Panel27.Controls.Add(Me.ckWordロック解除)
        Me.Panel27.Controls.Add(Me.ckOfficeごとにロックを解除する)
        Me.Panel27.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel27.Location = New System.Drawing.Point(0, 329)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(509, 64)
        Me.Panel27.TabIndex = 159
        '
        'ckPowerPointロック解除
        '
        Me.ckPowerPointロック解除.AutoSize = True
        Me.ckPowerPointロック解除.Enabled = False
        Me.ckPowerPointロック解除.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckPowerPointロック解除.Location = New System.Drawing.Point(227, 35)
        Me.ckPowerPointロック解除.Name = "ckPowerPointロック解除"
        Me.ckPowerPointロック解除.Size = New System.Drawing.Size(129, 16)
        Me.ckPowerPointロック解除.TabIndex = 3
        Me.ckPowerPointロック解除.Text = "PowerPointロック解除"
        Me.ckPowerPointロック解除.UseVisualStyleBackColor = True
        '
        'ckExcelロック解除
        '
        Me.ckExcelロック解除.AutoSize = True
        Me.ckExcelロック解除.Enabled = False
        Me.ckExcelロック解除.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckExcelロック解除.Location = New System.Drawing.Point(121, 35)
        Me.ckExcelロック解除.Name = "ckExcelロック解除"
        Me.ckExcelロック解除.Size = New System.Drawing.Size(100, 16)
        Me.ckExcelロック解除.TabIndex = 2
        Me.ckExcelロック解除.Text = "Excelロック解除"
        Me.ckExcelロック解除.UseVisualStyleBackColor = True
        '
        'ckWordロック解除
        '
        Me.ckWordロック解除.AutoSize = True
        Me.ckWordロック解除.Enabled = False
        Me.ckWordロック解除.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckWordロック解除.Location = New System.Drawing.Point(18, 35)
        Me.ckWordロック解除.Name = "ckWordロック解除"
        Me.ckWordロック解除.Size = New System.Drawing.Size(97, 16)
        Me.ckWordロック解除.TabIndex = 1
        Me.ckWordロック解除.Text = "Wordロック解除"
        Me.ckWordロック解除.UseVisualStyleBackColor = True
        '
        'ckOfficeごとにロックを解除する
        '
        Me.ckOfficeごとにロックを解除する.AutoSize = True
        Me.ckOfficeごとにロックを解除する.Enabled = False
        Me.ckOfficeごとにロックを解除する.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckOfficeごとにロックを解除する.Location = New System.Drawing.Point(5, 13)
        Me.ckOfficeごとにロックを解除する.Name = "ckOfficeごとにロックを解除する"
        Me.ckOfficeごとにロックを解除する.Size = New System.Drawing.Size(192, 16)
        Me.ckOfficeごとにロックを解除する.TabIndex = 0
        Me.ckOfficeごとにロックを解除する.Text = "Officeごとにロックを解除する（CAT）"
        Me.ckOfficeごとにロックを解除する.UseVisualStyleBackColor = True
        '
        'ps試験のロックと解除
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(509, 450)
        Me.Controls.Add(Me.lv試験)
        Me.Controls.Add(Me.Panel27)
        Me.Controls.Add(Me.Panel19)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ps試験のロックと解除"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "試験のロックと解除"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmb自動ロック時間 As System.Windows.Forms.ComboBox
    Friend WithEvents ck自動ロック As System.Windows.Forms.CheckBox
    Friend WithEvents btn試験のロックと解除 As System.Windows.Forms.Button
    Friend WithEvents lv試験 As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents ckPowerPointロック解除 As System.Windows.Forms.CheckBox
    Friend WithEvents ckExcelロック解除 As System.Windows.Forms.CheckBox
    Friend WithEvents ckWordロック解除 As System.Windows.Forms.CheckBox
    Friend WithEvents ckOfficeごとにロックを解除する As System.Windows.Forms.CheckBox
End Class
