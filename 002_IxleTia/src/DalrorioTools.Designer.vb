<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 同期時刻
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
        Me.btnCSV出力 = New System.Windows.Forms.Button()
        Me.btn変更 = New System.Windows.Forms.Button()
        Me.lv同期時刻 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnCSV出力)
        Me.Panel1.Controls.Add(Me.btn変更)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 455)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(413, 40)
        Me.Panel1.TabIndex = 0
        '
        'btnCSV出力
        '
        Me.btnCSV出力.Location = New System.Drawing.Point(93, 5)
        Me.btnCSV出力.Name = "btnCSV出力"
        Me.btnCSV出力.Size = New System.Drawing.Size(75, 23)
        Me.btnCSV出力.TabIndex = 1
        Me.btnCSV出力.Text = "CSV出力"
        Me.btnCSV出力.UseVisualStyleBackColor = True
        '
        'btn変更
        '
        Me.btn変更.Location = New System.Drawing.Point(12, 5)
        Me.btn変更.Name = "btn変更"
        Me.btn変更.Size = New System.Drawing.Size(75, 23)
        Me.btn変更.TabIndex = 0
        Me.btn変更.Text = "変更"
        Me.btn変更.UseVisualStyleBackColor = True
        '
        'lv同期時刻
        '
        Me.lv同期時刻.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lv同期時刻.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lv同期時刻.FullRowSelect = True
        Me.lv同期時刻.GridLines = True
        Me.lv同期時刻.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv同期時刻.Location = New System.Drawing.Point(0, 0)
        Me.lv同期時刻.Name = "lv同期時刻"
        Me.lv同期時刻.Size = New System.Drawing.Size(413, 455)
        Me.lv同期時刻.TabIndex = 1
        Me.lv同期時刻.UseCompatibleStateImageBehavior = False
        Me.lv同期時刻.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "科目ID"
        Me.ColumnHeader1.Width = 50
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "科目名"
        Me.ColumnHeader2.Width = 150
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "同期時刻"
        Me.ColumnHeader3.Width = 120
        '
        '同期時刻
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(413, 495)
        Me.Controls.Add(Me.lv同期時刻)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "同期時刻"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "同期時刻"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnCSV出力 As System.Windows.Forms.Button
    Friend WithEvents btn変更 As System.Windows.Forms.Button
    Friend WithEvents lv同期時刻 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
End Class
