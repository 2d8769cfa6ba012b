<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MSIBuilder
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
        Me.txtMSI = New System.Windows.Forms.TextBox()
        Me.btnMSI = New System.Windows.Forms.Button()
        Me.txtUpdate = New System.Windows.Forms.TextBox()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.txtDelete = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtGet = New System.Windows.Forms.TextBox()
        Me.btnGet = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btn開く = New System.Windows.Forms.Button()
        Me.lvMSIBuilder = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn実行 = New System.Windows.Forms.Button()
        Me.btnUpdate追加 = New System.Windows.Forms.Button()
        Me.btnDlete追加 = New System.Windows.Forms.Button()
        Me.btn編集 = New System.Windows.Forms.Button()
        Me.btnすべて実行 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtMSI
        '
        Me.txtMSI.Location = New System.Drawing.Point(12, 6)
        Me.txtMSI.Name = "txtMSI"
        Me.txtMSI.Size = New System.Drawing.Size(611, 19)
        Me.txtMSI.TabIndex = 0
        '
        'btnMSI
        '
        Me.btnMSI.Location = New System.Drawing.Point(632, 4)
        Me.btnMSI.Name = "btnMSI"
        Me.btnMSI.Size = New System.Drawing.Size(75, 23)
        Me.btnMSI.TabIndex = 3
        Me.btnMSI.TabStop = False
        Me.btnMSI.Text = "MSI"
        Me.btnMSI.UseVisualStyleBackColor = True
        '
        'txtUpdate
        '
        Me.txtUpdate.Location = New System.Drawing.Point(12, 84)
        Me.txtUpdate.Name = "txtUpdate"
        Me.txtUpdate.Size = New System.Drawing.Size(611, 19)
        Me.txtUpdate.TabIndex = 3
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(632, 82)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(75, 23)
        Me.btnUpdate.TabIndex = 6
        Me.btnUpdate.TabStop = False
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(632, 130)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 7
        Me.btnDelete.TabStop = False
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'txtDelete
        '
        Me.txtDelete.Location = New System.Drawing.Point(12, 132)
        Me.txtDelete.Name = "txtDelete"
        Me.txtDelete.Size = New System.Drawing.Size(609, 19)
        Me.txtDelete.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 106)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(447, 12)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "TableName As String [?] WhereString As String [?] ParamArray FieldValue As Strin" &
    "g()"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 154)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(248, 12)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "TableName As String [?] WhereString As String"
        '
        'txtGet
        '
        Me.txtGet.Location = New System.Drawing.Point(12, 35)
        Me.txtGet.Name = "txtGet"
        Me.txtGet.Size = New System.Drawing.Size(611, 19)
        Me.txtGet.TabIndex = 1
        '
        'btnGet
        '
        Me.btnGet.Location = New System.Drawing.Point(632, 33)
        Me.btnGet.Name = "btnGet"
        Me.btnGet.Size = New System.Drawing.Size(75, 23)
        Me.btnGet.TabIndex = 13
        Me.btnGet.TabStop = False
        Me.btnGet.Text = "Get"
        Me.btnGet.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(248, 12)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "TableName As String [?] WhereString As String"
        '
        'btn開く
        '
        Me.btn開く.Location = New System.Drawing.Point(713, 4)
        Me.btn開く.Name = "btn開く"
        Me.btn開く.Size = New System.Drawing.Size(75, 23)
        Me.btn開く.TabIndex = 15
        Me.btn開く.TabStop = False
        Me.btn開く.Text = "開く"
        Me.btn開く.UseVisualStyleBackColor = True
        '
        'lvMSIBuilder
        '
        Me.lvMSIBuilder.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvMSIBuilder.FullRowSelect = True
        Me.lvMSIBuilder.GridLines = True
        Me.lvMSIBuilder.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvMSIBuilder.HideSelection = False
        Me.lvMSIBuilder.Location = New System.Drawing.Point(14, 188)
        Me.lvMSIBuilder.Name = "lvMSIBuilder"
        Me.lvMSIBuilder.Size = New System.Drawing.Size(1081, 271)
        Me.lvMSIBuilder.TabIndex = 88
        Me.lvMSIBuilder.UseCompatibleStateImageBehavior = False
        Me.lvMSIBuilder.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Key"
        Me.ColumnHeader1.Width = 157
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Value"
        Me.ColumnHeader2.Width = 800
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(257, 465)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(75, 23)
        Me.btn削除.TabIndex = 89
        Me.btn削除.TabStop = False
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'btn実行
        '
        Me.btn実行.Location = New System.Drawing.Point(14, 465)
        Me.btn実行.Name = "btn実行"
        Me.btn実行.Size = New System.Drawing.Size(75, 23)
        Me.btn実行.TabIndex = 90
        Me.btn実行.TabStop = False
        Me.btn実行.Text = "実行"
        Me.btn実行.UseVisualStyleBackColor = True
        '
        'btnUpdate追加
        '
        Me.btnUpdate追加.Location = New System.Drawing.Point(713, 82)
        Me.btnUpdate追加.Name = "btnUpdate追加"
        Me.btnUpdate追加.Size = New System.Drawing.Size(75, 23)
        Me.btnUpdate追加.TabIndex = 92
        Me.btnUpdate追加.TabStop = False
        Me.btnUpdate追加.Text = "追加"
        Me.btnUpdate追加.UseVisualStyleBackColor = True
        '
        'btnDlete追加
        '
        Me.btnDlete追加.Location = New System.Drawing.Point(713, 130)
        Me.btnDlete追加.Name = "btnDlete追加"
        Me.btnDlete追加.Size = New System.Drawing.Size(75, 23)
        Me.btnDlete追加.TabIndex = 93
        Me.btnDlete追加.TabStop = False
        Me.btnDlete追加.Text = "追加"
        Me.btnDlete追加.UseVisualStyleBackColor = True
        '
        'btn編集
        '
        Me.btn編集.Location = New System.Drawing.Point(176, 465)
        Me.btn編集.Name = "btn編集"
        Me.btn編集.Size = New System.Drawing.Size(75, 23)
        Me.btn編集.TabIndex = 94
        Me.btn編集.TabStop = False
        Me.btn編集.Text = "編集"
        Me.btn編集.UseVisualStyleBackColor = True
        '
        'btnすべて実行
        '
        Me.btnすべて実行.Location = New System.Drawing.Point(95, 465)
        Me.btnすべて実行.Name = "btnすべて実行"
        Me.btnすべて実行.Size = New System.Drawing.Size(75, 23)
        Me.btnすべて実行.TabIndex = 95
        Me.btnすべて実行.TabStop = False
        Me.btnすべて実行.Text = "すべて実行"
        Me.btnすべて実行.UseVisualStyleBackColor = True
        '
        'MSIBuilder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1103, 495)
        Me.Controls.Add(Me.btnすべて実行)
        Me.Controls.Add(Me.btn編集)
        Me.Controls.Add(Me.btnDlete追加)
        Me.Controls.Add(Me.btnUpdate追加)
        Me.Controls.Add(Me.btn実行)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.lvMSIBuilder)
        Me.Controls.Add(Me.btn開く)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnGet)
        Me.Controls.Add(Me.txtGet)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDelete)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.txtUpdate)
        Me.Controls.Add(Me.btnMSI)
        Me.Controls.Add(Me.txtMSI)
        Me.Name = "MSIBuilder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MSIBuilder"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtMSI As System.Windows.Forms.TextBox
    Friend WithEvents btnMSI As System.Windows.Forms.Button
    Friend WithEvents txtUpdate As System.Windows.Forms.TextBox
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents txtDelete As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtGet As System.Windows.Forms.TextBox
    Friend WithEvents btnGet As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btn開く As System.Windows.Forms.Button
    Friend WithEvents lvMSIBuilder As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn実行 As System.Windows.Forms.Button
    Friend WithEvents btnUpdate追加 As System.Windows.Forms.Button
    Friend WithEvents btnDlete追加 As System.Windows.Forms.Button
    Friend WithEvents btn編集 As System.Windows.Forms.Button
    Friend WithEvents btnすべて実行 As System.Windows.Forms.Button
End Class
