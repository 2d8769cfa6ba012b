<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class psログインログ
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(psログインログ))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn閉じる = New System.Windows.Forms.Button()
        Me.タイトル = New System.Windows.Forms.Label()
        Me.Contextツール = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuすべて削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lvログインログ = New System.Windows.Forms.ListView()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblダウンロード件数 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Contextツール.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btn閉じる)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 545)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1045, 32)
        Me.Panel1.TabIndex = 75
        '
        'btn閉じる
        '
        Me.btn閉じる.BackColor = System.Drawing.Color.White
        Me.btn閉じる.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btn閉じる.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn閉じる.Location = New System.Drawing.Point(5, 4)
        Me.btn閉じる.Margin = New System.Windows.Forms.Padding(2)
        Me.btn閉じる.Name = "btn閉じる"
        Me.btn閉じる.Size = New System.Drawing.Size(60, 24)
        Me.btn閉じる.TabIndex = 121
        Me.btn閉じる.TabStop = False
        Me.btn閉じる.Text = "閉じる"
        Me.btn閉じる.UseVisualStyleBackColor = True
        '
        'タイトル
        '
        Me.タイトル.Dock = System.Windows.Forms.DockStyle.Top
        Me.タイトル.Font = New System.Drawing.Font("MS UI Gothic", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.タイトル.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.タイトル.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.タイトル.Location = New System.Drawing.Point(0, 0)
        Me.タイトル.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.タイトル.Name = "タイトル"
        Me.タイトル.Size = New System.Drawing.Size(1045, 63)
        Me.タイトル.TabIndex = 83
        Me.タイトル.Text = "　ログインログ"
        Me.タイトル.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Contextツール
        '
        Me.Contextツール.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu削除, Me.menuすべて削除})
        Me.Contextツール.Name = "Contextツール"
        Me.Contextツール.Size = New System.Drawing.Size(127, 48)
        '
        'menu削除
        '
        Me.menu削除.Name = "menu削除"
        Me.menu削除.Size = New System.Drawing.Size(126, 22)
        Me.menu削除.Text = "削除"
        '
        'menuすべて削除
        '
        Me.menuすべて削除.Name = "menuすべて削除"
        Me.menuすべて削除.Size = New System.Drawing.Size(126, 22)
        Me.menuすべて削除.Text = "すべて削除"
        '
        'lvログインログ
        '
        Me.lvログインログ.ContextMenuStrip = Me.Contextツール
        Me.lvログインログ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvログインログ.FullRowSelect = True
        Me.lvログインログ.GridLines = True
        Me.lvログインログ.HideSelection = False
        Me.lvログインログ.Location = New System.Drawing.Point(2, 52)
        Me.lvログインログ.Margin = New System.Windows.Forms.Padding(2)
        Me.lvログインログ.Name = "lvログインログ"
        Me.lvログインログ.Size = New System.Drawing.Size(1041, 458)
        Me.lvログインログ.TabIndex = 91
        Me.ToolTip1.SetToolTip(Me.lvログインログ, "見出しをクリックすると並べ替え")
        Me.lvログインログ.UseCompatibleStateImageBehavior = False
        Me.lvログインログ.View = System.Windows.Forms.View.Details
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lvログインログ, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 63)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1045, 482)
        Me.TableLayoutPanel1.TabIndex = 84
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblダウンロード件数)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1039, 44)
        Me.Panel2.TabIndex = 92
        '
        'lblダウンロード件数
        '
        Me.lblダウンロード件数.AutoSize = True
        Me.lblダウンロード件数.Location = New System.Drawing.Point(9, 13)
        Me.lblダウンロード件数.Name = "lblダウンロード件数"
        Me.lblダウンロード件数.Size = New System.Drawing.Size(90, 12)
        Me.lblダウンロード件数.TabIndex = 88
        Me.lblダウンロード件数.Text = "ダウンロード件数："
        '
        'psログインログ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1045, 577)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.タイトル)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "psログインログ"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ログインログ"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Contextツール.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents タイトル As System.Windows.Forms.Label
    Friend WithEvents btn閉じる As System.Windows.Forms.Button
    Friend WithEvents Contextツール As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menu削除 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuすべて削除 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lvログインログ As System.Windows.Forms.ListView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblダウンロード件数 As System.Windows.Forms.Label
End Class
