<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class データ表示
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.contextツール = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuコピー = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnツール = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contextツール.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.ContextMenuStrip = Me.contextツール
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.Size = New System.Drawing.Size(584, 429)
        Me.DataGridView1.TabIndex = 0
        '
        'contextツール
        '
        Me.contextツール.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuコピー})
        Me.contextツール.Name = "ContextMenuStrip1"
        Me.contextツール.Size = New System.Drawing.Size(100, 26)
        '
        'menuコピー
        '
        Me.menuコピー.Name = "menuコピー"
        Me.menuコピー.Size = New System.Drawing.Size(99, 22)
        Me.menuコピー.Text = "コピー"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnツール)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 429)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(584, 32)
        Me.Panel1.TabIndex = 1
        '
        'btnツール
        '
        Me.btnツール.Location = New System.Drawing.Point(12, 3)
        Me.btnツール.Name = "btnツール"
        Me.btnツール.Size = New System.Drawing.Size(61, 23)
        Me.btnツール.TabIndex = 0
        Me.btnツール.Text = "ツール"
        Me.btnツール.UseVisualStyleBackColor = True
        '
        'データ表示
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 461)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "データ表示"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "データ表示"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contextツール.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnツール As System.Windows.Forms.Button
    Friend WithEvents contextツール As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuコピー As System.Windows.Forms.ToolStripMenuItem
End Class
