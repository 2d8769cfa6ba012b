<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ナレロー色設定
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
        Me.背景色リスト = New System.Windows.Forms.ListView()
        Me.色リスト = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.背景色作成 = New System.Windows.Forms.Button()
        Me.背景色削除 = New System.Windows.Forms.Button()
        Me.背景色設定 = New System.Windows.Forms.Button()
        Me.背景色エクスポート = New System.Windows.Forms.Button()
        Me.背景色インポート = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        '背景色リスト
        '
        Me.背景色リスト.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.色リスト})
        Me.背景色リスト.FullRowSelect = True
        Me.背景色リスト.GridLines = True
        Me.背景色リスト.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.背景色リスト.Location = New System.Drawing.Point(12, 33)
        Me.背景色リスト.MultiSelect = False
        Me.背景色リスト.Name = "背景色リスト"
        Me.背景色リスト.Size = New System.Drawing.Size(259, 200)
        Me.背景色リスト.TabIndex = 0
        Me.背景色リスト.UseCompatibleStateImageBehavior = False
        Me.背景色リスト.View = System.Windows.Forms.View.Details
        '
        '色リスト
        '
        Me.色リスト.Width = 225
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "背景色"
        '
        '背景色作成
        '
        Me.背景色作成.Location = New System.Drawing.Point(277, 62)
        Me.背景色作成.Name = "背景色作成"
        Me.背景色作成.Size = New System.Drawing.Size(75, 23)
        Me.背景色作成.TabIndex = 2
        Me.背景色作成.Text = "作成"
        Me.背景色作成.UseVisualStyleBackColor = True
        '
        '背景色削除
        '
        Me.背景色削除.Location = New System.Drawing.Point(277, 91)
        Me.背景色削除.Name = "背景色削除"
        Me.背景色削除.Size = New System.Drawing.Size(75, 23)
        Me.背景色削除.TabIndex = 3
        Me.背景色削除.Text = "削除"
        Me.背景色削除.UseVisualStyleBackColor = True
        '
        '背景色設定
        '
        Me.背景色設定.Location = New System.Drawing.Point(277, 33)
        Me.背景色設定.Name = "背景色設定"
        Me.背景色設定.Size = New System.Drawing.Size(75, 23)
        Me.背景色設定.TabIndex = 4
        Me.背景色設定.Text = "設定"
        Me.背景色設定.UseVisualStyleBackColor = True
        '
        '背景色エクスポート
        '
        Me.背景色エクスポート.Location = New System.Drawing.Point(278, 121)
        Me.背景色エクスポート.Name = "背景色エクスポート"
        Me.背景色エクスポート.Size = New System.Drawing.Size(75, 23)
        Me.背景色エクスポート.TabIndex = 5
        Me.背景色エクスポート.Text = "エクスポート"
        Me.背景色エクスポート.UseVisualStyleBackColor = True
        '
        '背景色インポート
        '
        Me.背景色インポート.Location = New System.Drawing.Point(277, 151)
        Me.背景色インポート.Name = "背景色インポート"
        Me.背景色インポート.Size = New System.Drawing.Size(75, 23)
        Me.背景色インポート.TabIndex = 6
        Me.背景色インポート.Text = "インポート"
        Me.背景色インポート.UseVisualStyleBackColor = True
        '
        'ナレロー色設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(358, 249)
        Me.Controls.Add(Me.背景色インポート)
        Me.Controls.Add(Me.背景色エクスポート)
        Me.Controls.Add(Me.背景色設定)
        Me.Controls.Add(Me.背景色削除)
        Me.Controls.Add(Me.背景色作成)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.背景色リスト)
        Me.Name = "ナレロー色設定"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ナレロー色設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents 背景色リスト As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents 背景色作成 As System.Windows.Forms.Button
    Friend WithEvents 背景色削除 As System.Windows.Forms.Button
    Friend WithEvents 色リスト As System.Windows.Forms.ColumnHeader
    Friend WithEvents 背景色設定 As System.Windows.Forms.Button
    Friend WithEvents 背景色エクスポート As System.Windows.Forms.Button
    Friend WithEvents 背景色インポート As System.Windows.Forms.Button
End Class
