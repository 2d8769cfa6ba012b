<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class スライドBuilder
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
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl問題ID = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.閉じる = New System.Windows.Forms.Button()
        Me.listスライド = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblSimulation基準ID = New System.Windows.Forms.Label()
        Me.btnスライド表示 = New System.Windows.Forms.Button()
        Me.btnエリア表示 = New System.Windows.Forms.Button()
        Me.btnエリア設定 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.listエリア = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 12)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Simulation基準"
        '
        'lbl問題ID
        '
        Me.lbl問題ID.AutoSize = True
        Me.lbl問題ID.Location = New System.Drawing.Point(100, 9)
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
        '閉じる
        '
        Me.閉じる.Location = New System.Drawing.Point(463, 499)
        Me.閉じる.Name = "閉じる"
        Me.閉じる.Size = New System.Drawing.Size(92, 23)
        Me.閉じる.TabIndex = 38
        Me.閉じる.Text = "閉じる"
        Me.閉じる.UseVisualStyleBackColor = True
        '
        'listスライド
        '
        Me.listスライド.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader5})
        Me.listスライド.FullRowSelect = True
        Me.listスライド.GridLines = True
        Me.listスライド.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listスライド.HideSelection = False
        Me.listスライド.Location = New System.Drawing.Point(102, 48)
        Me.listスライド.Name = "listスライド"
        Me.listスライド.Size = New System.Drawing.Size(455, 178)
        Me.listスライド.TabIndex = 39
        Me.listスライド.UseCompatibleStateImageBehavior = False
        Me.listスライド.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "スライドID"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "-"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader5.Width = 20
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 12)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "スライド"
        '
        'lblSimulation基準ID
        '
        Me.lblSimulation基準ID.AutoSize = True
        Me.lblSimulation基準ID.Location = New System.Drawing.Point(100, 31)
        Me.lblSimulation基準ID.Name = "lblSimulation基準ID"
        Me.lblSimulation基準ID.Size = New System.Drawing.Size(105, 12)
        Me.lblSimulation基準ID.TabIndex = 46
        Me.lblSimulation基準ID.Text = "lblSimulation基準ID"
        '
        'btnスライド表示
        '
        Me.btnスライド表示.Location = New System.Drawing.Point(102, 232)
        Me.btnスライド表示.Name = "btnスライド表示"
        Me.btnスライド表示.Size = New System.Drawing.Size(74, 23)
        Me.btnスライド表示.TabIndex = 47
        Me.btnスライド表示.Text = "スライド表示"
        Me.btnスライド表示.UseVisualStyleBackColor = True
        '
        'btnエリア表示
        '
        Me.btnエリア表示.Location = New System.Drawing.Point(183, 445)
        Me.btnエリア表示.Name = "btnエリア表示"
        Me.btnエリア表示.Size = New System.Drawing.Size(74, 23)
        Me.btnエリア表示.TabIndex = 54
        Me.btnエリア表示.Text = "エリア表示"
        Me.btnエリア表示.UseVisualStyleBackColor = True
        '
        'btnエリア設定
        '
        Me.btnエリア設定.Location = New System.Drawing.Point(102, 445)
        Me.btnエリア設定.Name = "btnエリア設定"
        Me.btnエリア設定.Size = New System.Drawing.Size(75, 23)
        Me.btnエリア設定.TabIndex = 53
        Me.btnエリア設定.Text = "エリア設定"
        Me.btnエリア設定.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 261)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 12)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "エリア"
        '
        'listエリア
        '
        Me.listエリア.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4})
        Me.listエリア.FullRowSelect = True
        Me.listエリア.GridLines = True
        Me.listエリア.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listエリア.HideSelection = False
        Me.listエリア.Location = New System.Drawing.Point(100, 261)
        Me.listエリア.Name = "listエリア"
        Me.listエリア.Size = New System.Drawing.Size(455, 178)
        Me.listエリア.TabIndex = 50
        Me.listエリア.UseCompatibleStateImageBehavior = False
        Me.listエリア.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "エリアID"
        Me.ColumnHeader3.Width = 205
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "エリア(X,Y,W,H)"
        Me.ColumnHeader4.Width = 203
        '
        'スライドBuilder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(567, 525)
        Me.Controls.Add(Me.btnエリア表示)
        Me.Controls.Add(Me.btnエリア設定)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.listエリア)
        Me.Controls.Add(Me.btnスライド表示)
        Me.Controls.Add(Me.lblSimulation基準ID)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.listスライド)
        Me.Controls.Add(Me.閉じる)
        Me.Controls.Add(Me.lbl問題ID)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "スライドBuilder"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "スライドBuilder"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl問題ID As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents 閉じる As System.Windows.Forms.Button
    Friend WithEvents listスライド As System.Windows.Forms.ListView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblSimulation基準ID As System.Windows.Forms.Label
    Friend WithEvents btnスライド表示 As System.Windows.Forms.Button
    Friend WithEvents btnエリア表示 As System.Windows.Forms.Button
    Friend WithEvents btnエリア設定 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents listエリア As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
End Class
