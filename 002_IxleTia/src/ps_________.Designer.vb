<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ps常に正解にする問題を追加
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lv科目 = New System.Windows.Forms.ListView()
        Me.lv問題 = New System.Windows.Forms.ListView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnキャンセル)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 517)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(723, 32)
        Me.Panel1.TabIndex = 0
        '
        'btnキャンセル
        '
        Me.btnキャンセル.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnキャンセル.Location = New System.Drawing.Point(93, 4)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(75, 23)
        Me.btnキャンセル.TabIndex = 1
        Me.btnキャンセル.Text = "キャンセル"
        Me.btnキャンセル.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(12, 4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 32)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lv科目)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lv問題)
        Me.SplitContainer1.Size = New System.Drawing.Size(723, 485)
        Me.SplitContainer1.SplitterDistance = 288
        Me.SplitContainer1.TabIndex = 1
        '
        'lv科目
        '
        Me.lv科目.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lv科目.FullRowSelect = True
        Me.lv科目.GridLines = True
        Me.lv科目.HideSelection = False
        Me.lv科目.Location = New System.Drawing.Point(0, 0)
        Me.lv科目.MultiSelect = False
        Me.lv科目.Name = "lv科目"
        Me.lv科目.Size = New System.Drawing.Size(288, 485)
        Me.lv科目.TabIndex = 90
        Me.lv科目.UseCompatibleStateImageBehavior = False
        Me.lv科目.View = System.Windows.Forms.View.Details
        '
        'lv問題
        '
        Me.lv問題.CheckBoxes = True
        Me.lv問題.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lv問題.FullRowSelect = True
        Me.lv問題.GridLines = True
        Me.lv問題.HideSelection = False
        Me.lv問題.Location = New System.Drawing.Point(0, 0)
        Me.lv問題.Name = "lv問題"
        Me.lv問題.Size = New System.Drawing.Size(431, 485)
        Me.lv問題.TabIndex = 90
        Me.lv問題.UseCompatibleStateImageBehavior = False
        Me.lv問題.View = System.Windows.Forms.View.Details
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(723, 32)
        Me.Panel2.TabIndex = 2
        '
        'ps常に正解にする問題を追加
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(723, 549)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "ps常に正解にする問題を追加"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "常に正解にする問題を追加"
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents lv科目 As System.Windows.Forms.ListView
    Friend WithEvents lv問題 As System.Windows.Forms.ListView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel

End Class
