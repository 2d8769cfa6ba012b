<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Xml判定検査Builder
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
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.lvXmlFiles = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Contextツールlv = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu再読込 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuBeforeFileとして保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMiddleFileとして保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAfterFileとして保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuWinMergeで比較 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuWinMergeで比較_3Files = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnツールlv = New System.Windows.Forms.Button()
        Me.btnXmlFiles_開く = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btn更新 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblXmlFile = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtXPath = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnツール = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.lvXml判定検査 = New System.Windows.Forms.ListView()
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Contextツール = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu新規 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuコピー = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.Contextツールlv.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Contextツール.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lvXmlFiles)
        Me.Panel1.Controls.Add(Me.Splitter1)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(250, 696)
        Me.Panel1.TabIndex = 0
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter1.Location = New System.Drawing.Point(247, 35)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 626)
        Me.Splitter1.TabIndex = 4
        Me.Splitter1.TabStop = False
        '
        'lvXmlFiles
        '
        Me.lvXmlFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvXmlFiles.ContextMenuStrip = Me.Contextツールlv
        Me.lvXmlFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvXmlFiles.FullRowSelect = True
        Me.lvXmlFiles.GridLines = True
        Me.lvXmlFiles.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvXmlFiles.HideSelection = False
        Me.lvXmlFiles.Location = New System.Drawing.Point(0, 35)
        Me.lvXmlFiles.MultiSelect = False
        Me.lvXmlFiles.Name = "lvXmlFiles"
        Me.lvXmlFiles.Size = New System.Drawing.Size(247, 626)
        Me.lvXmlFiles.TabIndex = 3
        Me.lvXmlFiles.UseCompatibleStateImageBehavior = False
        Me.lvXmlFiles.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "XmlFilePath"
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "XmlFile"
        Me.ColumnHeader2.Width = 200
        '
        'Contextツールlv
        '
        Me.Contextツールlv.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu再読込, Me.menuBeforeFileとして保存, Me.menuMiddleFileとして保存, Me.menuAfterFileとして保存, Me.menuWinMergeで比較, Me.menuWinMergeで比較_3Files})
        Me.Contextツールlv.Name = "Contextツールlv"
        Me.Contextツールlv.Size = New System.Drawing.Size(217, 136)
        '
        'menu再読込
        '
        Me.menu再読込.Name = "menu再読込"
        Me.menu再読込.Size = New System.Drawing.Size(216, 22)
        Me.menu再読込.Text = "再読込"
        '
        'menuBeforeFileとして保存
        '
        Me.menuBeforeFileとして保存.Name = "menuBeforeFileとして保存"
        Me.menuBeforeFileとして保存.Size = New System.Drawing.Size(216, 22)
        Me.menuBeforeFileとして保存.Text = "BeforeFileとして保存"
        '
        'menuMiddleFileとして保存
        '
        Me.menuMiddleFileとして保存.Name = "menuMiddleFileとして保存"
        Me.menuMiddleFileとして保存.Size = New System.Drawing.Size(216, 22)
        Me.menuMiddleFileとして保存.Text = "MiddleFileとして保存"
        '
        'menuAfterFileとして保存
        '
        Me.menuAfterFileとして保存.Name = "menuAfterFileとして保存"
        Me.menuAfterFileとして保存.Size = New System.Drawing.Size(216, 22)
        Me.menuAfterFileとして保存.Text = "AfterFileとして保存"
        '
        'menuWinMergeで比較
        '
        Me.menuWinMergeで比較.Name = "menuWinMergeで比較"
        Me.menuWinMergeで比較.Size = New System.Drawing.Size(216, 22)
        Me.menuWinMergeで比較.Text = "WinMergeで比較"
        '
        'menuWinMergeで比較_3Files
        '
        Me.menuWinMergeで比較_3Files.Name = "menuWinMergeで比較_3Files"
        Me.menuWinMergeで比較_3Files.Size = New System.Drawing.Size(216, 22)
        Me.menuWinMergeで比較_3Files.Text = "WinMergeで比較（3Files）"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.btnツールlv)
        Me.Panel4.Controls.Add(Me.btnXmlFiles_開く)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 661)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(250, 35)
        Me.Panel4.TabIndex = 2
        '
        'btnツールlv
        '
        Me.btnツールlv.Location = New System.Drawing.Point(93, 6)
        Me.btnツールlv.Name = "btnツールlv"
        Me.btnツールlv.Size = New System.Drawing.Size(75, 23)
        Me.btnツールlv.TabIndex = 1
        Me.btnツールlv.Text = "ツール"
        Me.btnツールlv.UseVisualStyleBackColor = True
        '
        'btnXmlFiles_開く
        '
        Me.btnXmlFiles_開く.Location = New System.Drawing.Point(12, 6)
        Me.btnXmlFiles_開く.Name = "btnXmlFiles_開く"
        Me.btnXmlFiles_開く.Size = New System.Drawing.Size(75, 23)
        Me.btnXmlFiles_開く.TabIndex = 0
        Me.btnXmlFiles_開く.Text = "開く"
        Me.btnXmlFiles_開く.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(250, 35)
        Me.Panel3.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "XmlFilesリスト"
        '
        'btn新規
        '
        Me.btn新規.Location = New System.Drawing.Point(6, 6)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Size = New System.Drawing.Size(75, 23)
        Me.btn新規.TabIndex = 0
        Me.btn新規.Text = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btn更新)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.lblXmlFile)
        Me.Panel2.Controls.Add(Me.lblID)
        Me.Panel2.Controls.Add(Me.txtValue)
        Me.Panel2.Controls.Add(Me.txtName)
        Me.Panel2.Controls.Add(Me.txtXPath)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 365)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(427, 296)
        Me.Panel2.TabIndex = 0
        '
        'btn更新
        '
        Me.btn更新.Location = New System.Drawing.Point(59, 267)
        Me.btn更新.Name = "btn更新"
        Me.btn更新.Size = New System.Drawing.Size(75, 23)
        Me.btn更新.TabIndex = 3
        Me.btn更新.Text = "更新"
        Me.btn更新.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 12)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "XmlFile"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 12)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "ID"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 210)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 12)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Value"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 188)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 12)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "XPath"
        '
        'lblXmlFile
        '
        Me.lblXmlFile.AutoSize = True
        Me.lblXmlFile.Location = New System.Drawing.Point(57, 37)
        Me.lblXmlFile.Name = "lblXmlFile"
        Me.lblXmlFile.Size = New System.Drawing.Size(43, 12)
        Me.lblXmlFile.TabIndex = 14
        Me.lblXmlFile.Text = "XmlFile"
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(57, 14)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(16, 12)
        Me.lblID.TabIndex = 13
        Me.lblID.Text = "ID"
        '
        'txtValue
        '
        Me.txtValue.Location = New System.Drawing.Point(59, 210)
        Me.txtValue.Multiline = True
        Me.txtValue.Name = "txtValue"
        Me.txtValue.ReadOnly = True
        Me.txtValue.Size = New System.Drawing.Size(352, 51)
        Me.txtValue.TabIndex = 7
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(59, 185)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(352, 19)
        Me.txtName.TabIndex = 6
        '
        'txtXPath
        '
        Me.txtXPath.Location = New System.Drawing.Point(59, 62)
        Me.txtXPath.Multiline = True
        Me.txtXPath.Name = "txtXPath"
        Me.txtXPath.Size = New System.Drawing.Size(352, 117)
        Me.txtXPath.TabIndex = 5
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.btnツール)
        Me.Panel5.Controls.Add(Me.btn新規)
        Me.Panel5.Controls.Add(Me.btn削除)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 330)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(427, 35)
        Me.Panel5.TabIndex = 1
        '
        'btnツール
        '
        Me.btnツール.Location = New System.Drawing.Point(168, 6)
        Me.btnツール.Name = "btnツール"
        Me.btnツール.Size = New System.Drawing.Size(75, 23)
        Me.btnツール.TabIndex = 2
        Me.btnツール.Text = "ツール"
        Me.btnツール.UseVisualStyleBackColor = True
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(87, 6)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(75, 23)
        Me.btn削除.TabIndex = 1
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'lvXml判定検査
        '
        Me.lvXml判定検査.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.lvXml判定検査.ContextMenuStrip = Me.Contextツール
        Me.lvXml判定検査.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvXml判定検査.FullRowSelect = True
        Me.lvXml判定検査.GridLines = True
        Me.lvXml判定検査.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvXml判定検査.HideSelection = False
        Me.lvXml判定検査.Location = New System.Drawing.Point(0, 35)
        Me.lvXml判定検査.Name = "lvXml判定検査"
        Me.lvXml判定検査.Size = New System.Drawing.Size(427, 295)
        Me.lvXml判定検査.TabIndex = 2
        Me.lvXml判定検査.UseCompatibleStateImageBehavior = False
        Me.lvXml判定検査.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.DisplayIndex = 6
        Me.ColumnHeader9.Text = "ID"
        Me.ColumnHeader9.Width = 0
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.DisplayIndex = 0
        Me.ColumnHeader3.Text = "XmlFilePath"
        Me.ColumnHeader3.Width = 0
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.DisplayIndex = 1
        Me.ColumnHeader4.Text = "XmlFile"
        Me.ColumnHeader4.Width = 200
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.DisplayIndex = 2
        Me.ColumnHeader5.Text = "XPath"
        Me.ColumnHeader5.Width = 50
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.DisplayIndex = 3
        Me.ColumnHeader6.Text = "Name"
        Me.ColumnHeader6.Width = 50
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.DisplayIndex = 4
        Me.ColumnHeader7.Text = "Value"
        Me.ColumnHeader7.Width = 50
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.DisplayIndex = 5
        Me.ColumnHeader8.Text = "件数"
        Me.ColumnHeader8.Width = 40
        '
        'Contextツール
        '
        Me.Contextツール.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu新規, Me.menu削除, Me.menuコピー})
        Me.Contextツール.Name = "Contextツール"
        Me.Contextツール.Size = New System.Drawing.Size(100, 70)
        '
        'menu新規
        '
        Me.menu新規.Name = "menu新規"
        Me.menu新規.Size = New System.Drawing.Size(99, 22)
        Me.menu新規.Text = "新規"
        '
        'menu削除
        '
        Me.menu削除.Name = "menu削除"
        Me.menu削除.Size = New System.Drawing.Size(99, 22)
        Me.menu削除.Text = "削除"
        '
        'menuコピー
        '
        Me.menuコピー.Name = "menuコピー"
        Me.menuコピー.Size = New System.Drawing.Size(99, 22)
        Me.menuコピー.Text = "コピー"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label7)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(427, 35)
        Me.Panel6.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 12)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Xml判定検査リスト"
        '
        'Panel7
        '
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(0, 661)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(427, 35)
        Me.Panel7.TabIndex = 4
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.lvXml判定検査)
        Me.Panel8.Controls.Add(Me.Panel5)
        Me.Panel8.Controls.Add(Me.Panel2)
        Me.Panel8.Controls.Add(Me.Panel6)
        Me.Panel8.Controls.Add(Me.Panel7)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(250, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(427, 696)
        Me.Panel8.TabIndex = 5
        '
        'Xml判定検査Builder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(677, 696)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Xml判定検査Builder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Xml判定検査"
        Me.Panel1.ResumeLayout(False)
        Me.Contextツールlv.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Contextツール.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvXmlFiles As System.Windows.Forms.ListView
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnXmlFiles_開く As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtXPath As System.Windows.Forms.TextBox
    Friend WithEvents btn更新 As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnツール As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents lvXml判定検査 As System.Windows.Forms.ListView
    Friend WithEvents Contextツール As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblXmlFile As System.Windows.Forms.Label
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents btnツールlv As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents menu新規 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu削除 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuコピー As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Contextツールlv As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menu再読込 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuBeforeFileとして保存 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMiddleFileとして保存 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuAfterFileとして保存 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuWinMergeで比較 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuWinMergeで比較_3Files As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
End Class
