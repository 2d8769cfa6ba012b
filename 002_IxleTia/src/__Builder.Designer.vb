<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 試験Builder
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
        Me.Contextツール = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuテンプレートから追加 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuテンプレートとして保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.llbl試験データをCSV出力 = New System.Windows.Forms.LinkLabel()
        Me.llblインポート用データの作成 = New System.Windows.Forms.LinkLabel()
        Me.llblインポート用データから試験を作成 = New System.Windows.Forms.LinkLabel()
        Me.llblインポート用データのチェック = New System.Windows.Forms.LinkLabel()
        Me.Contextツール.SuspendLayout()
        Me.SuspendLayout()
        '
        'Contextツール
        '
        Me.Contextツール.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuテンプレートから追加, Me.menuテンプレートとして保存})
        Me.Contextツール.Name = "Contextツール"
        Me.Contextツール.Size = New System.Drawing.Size(176, 48)
        '
        'menuテンプレートから追加
        '
        Me.menuテンプレートから追加.Name = "menuテンプレートから追加"
        Me.menuテンプレートから追加.Size = New System.Drawing.Size(175, 22)
        Me.menuテンプレートから追加.Text = "テンプレートから追加"
        '
        'menuテンプレートとして保存
        '
        Me.menuテンプレートとして保存.Name = "menuテンプレートとして保存"
        Me.menuテンプレートとして保存.Size = New System.Drawing.Size(175, 22)
        Me.menuテンプレートとして保存.Text = "テンプレートとして保存"
        '
        'llbl試験データをCSV出力
        '
        Me.llbl試験データをCSV出力.AutoSize = True
        Me.llbl試験データをCSV出力.Location = New System.Drawing.Point(23, 22)
        Me.llbl試験データをCSV出力.Name = "llbl試験データをCSV出力"
        Me.llbl試験データをCSV出力.Size = New System.Drawing.Size(147, 12)
        Me.llbl試験データをCSV出力.TabIndex = 1
        Me.llbl試験データをCSV出力.TabStop = True
        Me.llbl試験データをCSV出力.Text = "既存の試験データをCSV出力"
        '
        'llblインポート用データの作成
        '
        Me.llblインポート用データの作成.AutoSize = True
        Me.llblインポート用データの作成.Location = New System.Drawing.Point(23, 54)
        Me.llblインポート用データの作成.Name = "llblインポート用データの作成"
        Me.llblインポート用データの作成.Size = New System.Drawing.Size(125, 12)
        Me.llblインポート用データの作成.TabIndex = 2
        Me.llblインポート用データの作成.TabStop = True
        Me.llblインポート用データの作成.Text = "インポート用データの作成"
        '
        'llblインポート用データから試験を作成
        '
        Me.llblインポート用データから試験を作成.AutoSize = True
        Me.llblインポート用データから試験を作成.Location = New System.Drawing.Point(23, 109)
        Me.llblインポート用データから試験を作成.Name = "llblインポート用データから試験を作成"
        Me.llblインポート用データから試験を作成.Size = New System.Drawing.Size(166, 12)
        Me.llblインポート用データから試験を作成.TabIndex = 3
        Me.llblインポート用データから試験を作成.TabStop = True
        Me.llblインポート用データから試験を作成.Text = "インポート用データから試験を作成"
        '
        'llblインポート用データのチェック
        '
        Me.llblインポート用データのチェック.AutoSize = True
        Me.llblインポート用データのチェック.Location = New System.Drawing.Point(23, 83)
        Me.llblインポート用データのチェック.Name = "llblインポート用データのチェック"
        Me.llblインポート用データのチェック.Size = New System.Drawing.Size(132, 12)
        Me.llblインポート用データのチェック.TabIndex = 4
        Me.llblインポート用データのチェック.TabStop = True
        Me.llblインポート用データのチェック.Text = "インポート用データのチェック"
        '
        '試験Builder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(557, 520)
        Me.Controls.Add(Me.llblインポート用データのチェック)
        Me.Controls.Add(Me.llblインポート用データから試験を作成)
        Me.Controls.Add(Me.llblインポート用データの作成)
        Me.Controls.Add(Me.llbl試験データをCSV出力)
        Me.Name = "試験Builder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "試験Builder"
        Me.Contextツール.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Contextツール As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuテンプレートから追加 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuテンプレートとして保存 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents llbl試験データをCSV出力 As System.Windows.Forms.LinkLabel
    Friend WithEvents llblインポート用データの作成 As System.Windows.Forms.LinkLabel
    Friend WithEvents llblインポート用データから試験を作成 As System.Windows.Forms.LinkLabel
    Friend WithEvents llblインポート用データのチェック As System.Windows.Forms.LinkLabel
End Class
