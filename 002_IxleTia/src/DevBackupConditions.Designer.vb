<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DevBackupConditions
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmb回数 = New System.Windows.Forms.ComboBox()
        Me.ck終了 = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lv保存アイテム = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.gpバックアップ先 = New System.Windows.Forms.GroupBox()
        Me.rbOneDrive = New System.Windows.Forms.RadioButton()
        Me.rbローカルOneDrive = New System.Windows.Forms.RadioButton()
        Me.rbローカル = New System.Windows.Forms.RadioButton()
        Me.gpバックアップアイテム = New System.Windows.Forms.GroupBox()
        Me.rb長期保存アイテム = New System.Windows.Forms.RadioButton()
        Me.rb短期保存アイテム = New System.Windows.Forms.RadioButton()
        Me.CkOneDriveにバックアップ = New System.Windows.Forms.CheckBox()
        Me.gpバックアップ先.SuspendLayout()
        Me.gpバックアップアイテム.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 316)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "バックアップを残す回数"
        '
        'cmb回数
        '
        Me.cmb回数.FormattingEnabled = True
        Me.cmb回数.Items.AddRange(New Object() {"1", "2", "3", "5", "10", "15", "20", "25", "30"})
        Me.cmb回数.Location = New System.Drawing.Point(127, 313)
        Me.cmb回数.Name = "cmb回数"
        Me.cmb回数.Size = New System.Drawing.Size(74, 20)
        Me.cmb回数.TabIndex = 1
        Me.cmb回数.TabStop = False
        '
        'ck終了
        '
        Me.ck終了.AutoSize = True
        Me.ck終了.Location = New System.Drawing.Point(12, 407)
        Me.ck終了.Name = "ck終了"
        Me.ck終了.Size = New System.Drawing.Size(213, 16)
        Me.ck終了.TabIndex = 2
        Me.ck終了.Text = "バックアップが終了したらシャットダウンする"
        Me.ck終了.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(12, 429)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(93, 429)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lv保存アイテム
        '
        Me.lv保存アイテム.CheckBoxes = True
        Me.lv保存アイテム.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lv保存アイテム.FullRowSelect = True
        Me.lv保存アイテム.GridLines = True
        Me.lv保存アイテム.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lv保存アイテム.HideSelection = False
        Me.lv保存アイテム.Location = New System.Drawing.Point(12, 24)
        Me.lv保存アイテム.Name = "lv保存アイテム"
        Me.lv保存アイテム.Size = New System.Drawing.Size(337, 283)
        Me.lv保存アイテム.TabIndex = 8
        Me.lv保存アイテム.UseCompatibleStateImageBehavior = False
        Me.lv保存アイテム.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "アイテム"
        Me.ColumnHeader1.Width = 300
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(12, 6)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(24, 12)
        Me.lblInfo.TabIndex = 10
        Me.lblInfo.Text = "Info"
        '
        'gpバックアップ先
        '
        Me.gpバックアップ先.Controls.Add(Me.rbOneDrive)
        Me.gpバックアップ先.Controls.Add(Me.rbローカルOneDrive)
        Me.gpバックアップ先.Controls.Add(Me.rbローカル)
        Me.gpバックアップ先.Location = New System.Drawing.Point(277, 385)
        Me.gpバックアップ先.Name = "gpバックアップ先"
        Me.gpバックアップ先.Size = New System.Drawing.Size(72, 40)
        Me.gpバックアップ先.TabIndex = 11
        Me.gpバックアップ先.TabStop = False
        Me.gpバックアップ先.Text = "バックアップ先"
        Me.gpバックアップ先.Visible = False
        '
        'rbOneDrive
        '
        Me.rbOneDrive.AutoSize = True
        Me.rbOneDrive.Location = New System.Drawing.Point(195, 18)
        Me.rbOneDrive.Name = "rbOneDrive"
        Me.rbOneDrive.Size = New System.Drawing.Size(70, 16)
        Me.rbOneDrive.TabIndex = 2
        Me.rbOneDrive.Text = "OneDrive"
        Me.rbOneDrive.UseVisualStyleBackColor = True
        '
        'rbローカルOneDrive
        '
        Me.rbローカルOneDrive.AutoSize = True
        Me.rbローカルOneDrive.Location = New System.Drawing.Point(73, 18)
        Me.rbローカルOneDrive.Name = "rbローカルOneDrive"
        Me.rbローカルOneDrive.Size = New System.Drawing.Size(116, 16)
        Me.rbローカルOneDrive.TabIndex = 1
        Me.rbローカルOneDrive.Text = "ローカルとOneDrive"
        Me.rbローカルOneDrive.UseVisualStyleBackColor = True
        '
        'rbローカル
        '
        Me.rbローカル.AutoSize = True
        Me.rbローカル.Checked = True
        Me.rbローカル.Location = New System.Drawing.Point(6, 18)
        Me.rbローカル.Name = "rbローカル"
        Me.rbローカル.Size = New System.Drawing.Size(61, 16)
        Me.rbローカル.TabIndex = 0
        Me.rbローカル.TabStop = True
        Me.rbローカル.Text = "ローカル"
        Me.rbローカル.UseVisualStyleBackColor = True
        '
        'gpバックアップアイテム
        '
        Me.gpバックアップアイテム.Controls.Add(Me.rb長期保存アイテム)
        Me.gpバックアップアイテム.Controls.Add(Me.rb短期保存アイテム)
        Me.gpバックアップアイテム.Location = New System.Drawing.Point(12, 339)
        Me.gpバックアップアイテム.Name = "gpバックアップアイテム"
        Me.gpバックアップアイテム.Size = New System.Drawing.Size(274, 40)
        Me.gpバックアップアイテム.TabIndex = 12
        Me.gpバックアップアイテム.TabStop = False
        Me.gpバックアップアイテム.Text = "バックアップアイテム"
        '
        'rb長期保存アイテム
        '
        Me.rb長期保存アイテム.AutoSize = True
        Me.rb長期保存アイテム.Location = New System.Drawing.Point(120, 18)
        Me.rb長期保存アイテム.Name = "rb長期保存アイテム"
        Me.rb長期保存アイテム.Size = New System.Drawing.Size(108, 16)
        Me.rb長期保存アイテム.TabIndex = 1
        Me.rb長期保存アイテム.Text = "長期保存アイテム"
        Me.rb長期保存アイテム.UseVisualStyleBackColor = True
        '
        'rb短期保存アイテム
        '
        Me.rb短期保存アイテム.AutoSize = True
        Me.rb短期保存アイテム.Checked = True
        Me.rb短期保存アイテム.Location = New System.Drawing.Point(6, 18)
        Me.rb短期保存アイテム.Name = "rb短期保存アイテム"
        Me.rb短期保存アイテム.Size = New System.Drawing.Size(108, 16)
        Me.rb短期保存アイテム.TabIndex = 0
        Me.rb短期保存アイテム.TabStop = True
        Me.rb短期保存アイテム.Text = "短期保存アイテム"
        Me.rb短期保存アイテム.UseVisualStyleBackColor = True
        '
        'CkOneDriveにバックアップ
        '
        Me.CkOneDriveにバックアップ.AutoSize = True
        Me.CkOneDriveにバックアップ.Location = New System.Drawing.Point(12, 385)
        Me.CkOneDriveにバックアップ.Name = "CkOneDriveにバックアップ"
        Me.CkOneDriveにバックアップ.Size = New System.Drawing.Size(130, 16)
        Me.CkOneDriveにバックアップ.TabIndex = 13
        Me.CkOneDriveにバックアップ.Text = "OneDriveにバックアップ"
        Me.CkOneDriveにバックアップ.UseVisualStyleBackColor = True
        '
        'DevBackupConditions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(361, 460)
        Me.Controls.Add(Me.CkOneDriveにバックアップ)
        Me.Controls.Add(Me.gpバックアップアイテム)
        Me.Controls.Add(Me.gpバックアップ先)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lv保存アイテム)
        Me.Controls.Add(Me.cmb回数)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.ck終了)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DevBackupConditions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "開発環境バックアップ"
        Me.gpバックアップ先.ResumeLayout(False)
        Me.gpバックアップ先.PerformLayout()
        Me.gpバックアップアイテム.ResumeLayout(False)
        Me.gpバックアップアイテム.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb回数 As System.Windows.Forms.ComboBox
    Friend WithEvents ck終了 As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lv保存アイテム As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents gpバックアップ先 As System.Windows.Forms.GroupBox
    Friend WithEvents rbOneDrive As System.Windows.Forms.RadioButton
    Friend WithEvents rbローカルOneDrive As System.Windows.Forms.RadioButton
    Friend WithEvents rbローカル As System.Windows.Forms.RadioButton
    Friend WithEvents gpバックアップアイテム As System.Windows.Forms.GroupBox
    Friend WithEvents rb長期保存アイテム As System.Windows.Forms.RadioButton
    Friend WithEvents rb短期保存アイテム As System.Windows.Forms.RadioButton
    Friend WithEvents CkOneDriveにバックアップ As System.Windows.Forms.CheckBox
End Class
