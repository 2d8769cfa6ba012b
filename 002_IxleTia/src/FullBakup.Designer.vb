<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FullBakup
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
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ck終了 = New System.Windows.Forms.CheckBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lvフォルダ = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvファイル = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnすべて解除d = New System.Windows.Forms.Button()
        Me.btnすべて選択d = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnすべて解除f = New System.Windows.Forms.Button()
        Me.btnすべて選択f = New System.Windows.Forms.Button()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(93, 25)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(12, 25)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ck終了
        '
        Me.ck終了.AutoSize = True
        Me.ck終了.Location = New System.Drawing.Point(12, 2)
        Me.ck終了.Name = "ck終了"
        Me.ck終了.Size = New System.Drawing.Size(213, 16)
        Me.ck終了.TabIndex = 12
        Me.ck終了.Text = "バックアップが終了したらシャットダウンする"
        Me.ck終了.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnCancel)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnOK)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ck終了)
        Me.SplitContainer1.Size = New System.Drawing.Size(361, 460)
        Me.SplitContainer1.SplitterDistance = 398
        Me.SplitContainer1.TabIndex = 14
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(361, 398)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lvフォルダ)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(353, 372)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "フォルダ"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lvファイル)
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(353, 372)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "ファイル"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lvフォルダ
        '
        Me.lvフォルダ.CheckBoxes = True
        Me.lvフォルダ.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvフォルダ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvフォルダ.FullRowSelect = True
        Me.lvフォルダ.GridLines = True
        Me.lvフォルダ.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvフォルダ.HideSelection = False
        Me.lvフォルダ.Location = New System.Drawing.Point(3, 3)
        Me.lvフォルダ.Name = "lvフォルダ"
        Me.lvフォルダ.Size = New System.Drawing.Size(347, 334)
        Me.lvフォルダ.TabIndex = 9
        Me.lvフォルダ.UseCompatibleStateImageBehavior = False
        Me.lvフォルダ.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "アイテム"
        Me.ColumnHeader1.Width = 300
        '
        'lvファイル
        '
        Me.lvファイル.CheckBoxes = True
        Me.lvファイル.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.lvファイル.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvファイル.FullRowSelect = True
        Me.lvファイル.GridLines = True
        Me.lvファイル.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvファイル.HideSelection = False
        Me.lvファイル.Location = New System.Drawing.Point(3, 3)
        Me.lvファイル.Name = "lvファイル"
        Me.lvファイル.Size = New System.Drawing.Size(347, 334)
        Me.lvファイル.TabIndex = 10
        Me.lvファイル.UseCompatibleStateImageBehavior = False
        Me.lvファイル.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "アイテム"
        Me.ColumnHeader2.Width = 300
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnすべて解除d)
        Me.Panel1.Controls.Add(Me.btnすべて選択d)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(3, 337)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(347, 32)
        Me.Panel1.TabIndex = 10
        '
        'btnすべて解除d
        '
        Me.btnすべて解除d.Location = New System.Drawing.Point(267, 3)
        Me.btnすべて解除d.Name = "btnすべて解除d"
        Me.btnすべて解除d.Size = New System.Drawing.Size(75, 23)
        Me.btnすべて解除d.TabIndex = 16
        Me.btnすべて解除d.Text = "すべて解除"
        Me.btnすべて解除d.UseVisualStyleBackColor = True
        '
        'btnすべて選択d
        '
        Me.btnすべて選択d.Location = New System.Drawing.Point(186, 3)
        Me.btnすべて選択d.Name = "btnすべて選択d"
        Me.btnすべて選択d.Size = New System.Drawing.Size(75, 23)
        Me.btnすべて選択d.TabIndex = 15
        Me.btnすべて選択d.Text = "すべて選択"
        Me.btnすべて選択d.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnすべて解除f)
        Me.Panel2.Controls.Add(Me.btnすべて選択f)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(3, 337)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(347, 32)
        Me.Panel2.TabIndex = 11
        '
        'btnすべて解除f
        '
        Me.btnすべて解除f.Location = New System.Drawing.Point(267, 3)
        Me.btnすべて解除f.Name = "btnすべて解除f"
        Me.btnすべて解除f.Size = New System.Drawing.Size(75, 23)
        Me.btnすべて解除f.TabIndex = 16
        Me.btnすべて解除f.Text = "すべて解除"
        Me.btnすべて解除f.UseVisualStyleBackColor = True
        '
        'btnすべて選択f
        '
        Me.btnすべて選択f.Location = New System.Drawing.Point(186, 3)
        Me.btnすべて選択f.Name = "btnすべて選択f"
        Me.btnすべて選択f.Size = New System.Drawing.Size(75, 23)
        Me.btnすべて選択f.TabIndex = 15
        Me.btnすべて選択f.Text = "すべて選択"
        Me.btnすべて選択f.UseVisualStyleBackColor = True
        '
        'FullBakup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(361, 460)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "FullBakup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "フルバックアップ"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents ck終了 As System.Windows.Forms.CheckBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lvフォルダ As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvファイル As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnすべて解除d As System.Windows.Forms.Button
    Friend WithEvents btnすべて選択d As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnすべて解除f As System.Windows.Forms.Button
    Friend WithEvents btnすべて選択f As System.Windows.Forms.Button
End Class
