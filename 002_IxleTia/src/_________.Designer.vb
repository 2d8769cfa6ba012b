<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class パッケージ一括処理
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
        Me.btnツール = New System.Windows.Forms.Button()
        Me.選択解除 = New System.Windows.Forms.Button()
        Me.キャンセル = New System.Windows.Forms.Button()
        Me.OK = New System.Windows.Forms.Button()
        Me.lvパッケージ一括処理 = New System.Windows.Forms.ListView()
        Me.contextツール = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu開く = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu名前を付けて保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1.SuspendLayout()
        Me.contextツール.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnツール)
        Me.Panel1.Controls.Add(Me.選択解除)
        Me.Panel1.Controls.Add(Me.キャンセル)
        Me.Panel1.Controls.Add(Me.OK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 551)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(484, 32)
        Me.Panel1.TabIndex = 0
        '
        'btnツール
        '
        Me.btnツール.Location = New System.Drawing.Point(255, 3)
        Me.btnツール.Name = "btnツール"
        Me.btnツール.Size = New System.Drawing.Size(75, 23)
        Me.btnツール.TabIndex = 3
        Me.btnツール.Text = "ツール"
        Me.btnツール.UseVisualStyleBackColor = True
        '
        '選択解除
        '
        Me.選択解除.Location = New System.Drawing.Point(93, 3)
        Me.選択解除.Name = "選択解除"
        Me.選択解除.Size = New System.Drawing.Size(75, 23)
        Me.選択解除.TabIndex = 2
        Me.選択解除.Text = "選択解除"
        Me.選択解除.UseVisualStyleBackColor = True
        '
        'キャンセル
        '
        Me.キャンセル.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.キャンセル.Location = New System.Drawing.Point(174, 3)
        Me.キャンセル.Name = "キャンセル"
        Me.キャンセル.Size = New System.Drawing.Size(75, 23)
        Me.キャンセル.TabIndex = 1
        Me.キャンセル.Text = "キャンセル"
        Me.キャンセル.UseVisualStyleBackColor = True
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(12, 3)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 23)
        Me.OK.TabIndex = 0
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'lvパッケージ一括処理
        '
        Me.lvパッケージ一括処理.CheckBoxes = True
        Me.lvパッケージ一括処理.ContextMenuStrip = Me.contextツール
        Me.lvパッケージ一括処理.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvパッケージ一括処理.GridLines = True
        Me.lvパッケージ一括処理.HideSelection = False
        Me.lvパッケージ一括処理.Location = New System.Drawing.Point(0, 0)
        Me.lvパッケージ一括処理.MultiSelect = False
        Me.lvパッケージ一括処理.Name = "lvパッケージ一括処理"
        Me.lvパッケージ一括処理.Size = New System.Drawing.Size(484, 551)
        Me.lvパッケージ一括処理.TabIndex = 1
        Me.lvパッケージ一括処理.UseCompatibleStateImageBehavior = False
        Me.lvパッケージ一括処理.View = System.Windows.Forms.View.Details
        '
        'contextツール
        '
        Me.contextツール.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu開く, Me.menu名前を付けて保存, Me.menu削除})
        Me.contextツール.Name = "contextツール"
        Me.contextツール.Size = New System.Drawing.Size(162, 70)
        '
        'menu開く
        '
        Me.menu開く.Name = "menu開く"
        Me.menu開く.Size = New System.Drawing.Size(161, 22)
        Me.menu開く.Text = "開く"
        '
        'menu名前を付けて保存
        '
        Me.menu名前を付けて保存.Name = "menu名前を付けて保存"
        Me.menu名前を付けて保存.Size = New System.Drawing.Size(161, 22)
        Me.menu名前を付けて保存.Text = "名前を付けて保存"
        '
        'menu削除
        '
        Me.menu削除.Name = "menu削除"
        Me.menu削除.Size = New System.Drawing.Size(161, 22)
        Me.menu削除.Text = "削除"
        '
        'パッケージ一括処理
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 583)
        Me.Controls.Add(Me.lvパッケージ一括処理)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "パッケージ一括処理"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "パッケージ一括処理"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.contextツール.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents キャンセル As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents lvパッケージ一括処理 As System.Windows.Forms.ListView
    Friend WithEvents 選択解除 As System.Windows.Forms.Button
    Friend WithEvents btnツール As System.Windows.Forms.Button
    Friend WithEvents contextツール As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menu開く As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu名前を付けて保存 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu削除 As System.Windows.Forms.ToolStripMenuItem
End Class
