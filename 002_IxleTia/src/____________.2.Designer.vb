<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class セットアップテンプレート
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lvテンプレート = New System.Windows.Forms.ListView()
        Me.btnCSV出力 = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(965, 34)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnCSV出力)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 595)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(965, 34)
        Me.Panel2.TabIndex = 1
        '
        'lvテンプレート
        '
        Me.lvテンプレート.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvテンプレート.FullRowSelect = True
        Me.lvテンプレート.GridLines = True
        Me.lvテンプレート.Location = New System.Drawing.Point(0, 34)
        Me.lvテンプレート.Name = "lvテンプレート"
        Me.lvテンプレート.Size = New System.Drawing.Size(965, 561)
        Me.lvテンプレート.TabIndex = 2
        Me.lvテンプレート.UseCompatibleStateImageBehavior = False
        Me.lvテンプレート.View = System.Windows.Forms.View.Details
        '
        'btnCSV出力
        '
        Me.btnCSV出力.Location = New System.Drawing.Point(12, 6)
        Me.btnCSV出力.Name = "btnCSV出力"
        Me.btnCSV出力.Size = New System.Drawing.Size(75, 23)
        Me.btnCSV出力.TabIndex = 0
        Me.btnCSV出力.Text = "CSV出力"
        Me.btnCSV出力.UseVisualStyleBackColor = True
        '
        'セットアップテンプレート
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(965, 629)
        Me.Controls.Add(Me.lvテンプレート)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "セットアップテンプレート"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "セットアップテンプレート"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lvテンプレート As System.Windows.Forms.ListView
    Friend WithEvents btnCSV出力 As System.Windows.Forms.Button
End Class
