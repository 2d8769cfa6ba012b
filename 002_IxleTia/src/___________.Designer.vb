<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 動画ファイルサイズ分析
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lv科目 = New System.Windows.Forms.ListView
        Me.btnCSV出力 = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnCSV出力)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 412)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(412, 30)
        Me.Panel1.TabIndex = 0
        '
        'lv科目
        '
        Me.lv科目.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lv科目.FullRowSelect = True
        Me.lv科目.GridLines = True
        Me.lv科目.HideSelection = False
        Me.lv科目.Location = New System.Drawing.Point(0, 0)
        Me.lv科目.Name = "lv科目"
        Me.lv科目.Size = New System.Drawing.Size(412, 412)
        Me.lv科目.TabIndex = 2
        Me.lv科目.UseCompatibleStateImageBehavior = False
        Me.lv科目.View = System.Windows.Forms.View.Details
        '
        'btnCSV出力
        '
        Me.btnCSV出力.Location = New System.Drawing.Point(12, 3)
        Me.btnCSV出力.Name = "btnCSV出力"
        Me.btnCSV出力.Size = New System.Drawing.Size(75, 23)
        Me.btnCSV出力.TabIndex = 0
        Me.btnCSV出力.Text = "CSV出力"
        Me.btnCSV出力.UseVisualStyleBackColor = True
        '
        '動画ファイルサイズ分析
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 442)
        Me.Controls.Add(Me.lv科目)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "動画ファイルサイズ分析"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "動画ファイルサイズ分析"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lv科目 As System.Windows.Forms.ListView
    Friend WithEvents btnCSV出力 As System.Windows.Forms.Button
End Class
