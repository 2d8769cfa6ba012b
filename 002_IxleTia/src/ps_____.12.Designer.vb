<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class psエラーログ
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(psエラーログ))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnツール = New System.Windows.Forms.Button()
        Me.btn閉じる = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.タイトル = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lvエラーログ = New System.Windows.Forms.ListView()
        Me.Contextツール = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuテストデータ追加 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuすべて削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTargetSite = New System.Windows.Forms.TextBox()
        Me.txtStackTrace = New System.Windows.Forms.TextBox()
        Me.txtSource = New System.Windows.Forms.TextBox()
        Me.txtInnerException = New System.Windows.Forms.TextBox()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtErrorTime = New System.Windows.Forms.TextBox()
        Me.txtPartitionKey = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtRowKey = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl件数 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Contextツール.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnツール)
        Me.Panel1.Controls.Add(Me.btn閉じる)
        Me.Panel1.Controls.Add(Me.btn削除)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 545)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(754, 32)
        Me.Panel1.TabIndex = 75
        '
        'btnツール
        '
        Me.btnツール.BackColor = System.Drawing.Color.White
        Me.btnツール.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btnツール.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnツール.Location = New System.Drawing.Point(69, 5)
        Me.btnツール.Margin = New System.Windows.Forms.Padding(2)
        Me.btnツール.Name = "btnツール"
        Me.btnツール.Size = New System.Drawing.Size(60, 24)
        Me.btnツール.TabIndex = 122
        Me.btnツール.TabStop = False
        Me.btnツール.Text = "ツール"
        Me.btnツール.UseVisualStyleBackColor = True
        '
        'btn閉じる
        '
        Me.btn閉じる.BackColor = System.Drawing.Color.White
        Me.btn閉じる.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btn閉じる.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn閉じる.Location = New System.Drawing.Point(134, 5)
        Me.btn閉じる.Margin = New System.Windows.Forms.Padding(2)
        Me.btn閉じる.Name = "btn閉じる"
        Me.btn閉じる.Size = New System.Drawing.Size(60, 24)
        Me.btn閉じる.TabIndex = 121
        Me.btn閉じる.TabStop = False
        Me.btn閉じる.Text = "閉じる"
        Me.btn閉じる.UseVisualStyleBackColor = True
        '
        'btn削除
        '
        Me.btn削除.BackColor = System.Drawing.Color.White
        Me.btn削除.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btn削除.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn削除.Location = New System.Drawing.Point(4, 5)
        Me.btn削除.Margin = New System.Windows.Forms.Padding(2)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(60, 24)
        Me.btn削除.TabIndex = 119
        Me.btn削除.TabStop = False
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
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
        Me.タイトル.Size = New System.Drawing.Size(754, 63)
        Me.タイトル.TabIndex = 83
        Me.タイトル.Text = "　エラーログ"
        Me.タイトル.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.40954!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 51.59046!))
        Me.TableLayoutPanel1.Controls.Add(Me.lvエラーログ, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 63)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(754, 482)
        Me.TableLayoutPanel1.TabIndex = 84
        '
        'lvエラーログ
        '
        Me.lvエラーログ.ContextMenuStrip = Me.Contextツール
        Me.lvエラーログ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvエラーログ.FullRowSelect = True
        Me.lvエラーログ.GridLines = True
        Me.lvエラーログ.HideSelection = False
        Me.lvエラーログ.Location = New System.Drawing.Point(2, 2)
        Me.lvエラーログ.Margin = New System.Windows.Forms.Padding(2)
        Me.lvエラーログ.Name = "lvエラーログ"
        Me.lvエラーログ.Size = New System.Drawing.Size(361, 478)
        Me.lvエラーログ.TabIndex = 87
        Me.ToolTip1.SetToolTip(Me.lvエラーログ, "見出しをクリックすると並べ替え")
        Me.lvエラーログ.UseCompatibleStateImageBehavior = False
        Me.lvエラーログ.View = System.Windows.Forms.View.Details
        '
        'Contextツール
        '
        Me.Contextツール.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuテストデータ追加, Me.menu削除, Me.menuすべて削除})
        Me.Contextツール.Name = "Contextツール"
        Me.Contextツール.Size = New System.Drawing.Size(151, 70)
        '
        'menuテストデータ追加
        '
        Me.menuテストデータ追加.Name = "menuテストデータ追加"
        Me.menuテストデータ追加.Size = New System.Drawing.Size(150, 22)
        Me.menuテストデータ追加.Text = "テストデータ追加"
        '
        'menu削除
        '
        Me.menu削除.Name = "menu削除"
        Me.menu削除.Size = New System.Drawing.Size(150, 22)
        Me.menu削除.Text = "削除"
        '
        'menuすべて削除
        '
        Me.menuすべて削除.Name = "menuすべて削除"
        Me.menuすべて削除.Size = New System.Drawing.Size(150, 22)
        Me.menuすべて削除.Text = "すべて削除"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.txtTargetSite)
        Me.Panel2.Controls.Add(Me.txtStackTrace)
        Me.Panel2.Controls.Add(Me.txtSource)
        Me.Panel2.Controls.Add(Me.txtInnerException)
        Me.Panel2.Controls.Add(Me.txtMessage)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txtErrorTime)
        Me.Panel2.Controls.Add(Me.txtPartitionKey)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.txtRowKey)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(367, 2)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(385, 478)
        Me.Panel2.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 459)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 12)
        Me.Label14.TabIndex = 154
        Me.Label14.Text = "TargetSite"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(2, 231)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(63, 12)
        Me.Label13.TabIndex = 153
        Me.Label13.Text = "StackTrace"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(4, 437)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 12)
        Me.Label12.TabIndex = 152
        Me.Label12.Text = "Source"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(4, 164)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 12)
        Me.Label11.TabIndex = 151
        Me.Label11.Text = "InnerException"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(2, 72)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 12)
        Me.Label10.TabIndex = 150
        Me.Label10.Text = "Message"
        '
        'txtTargetSite
        '
        Me.txtTargetSite.Location = New System.Drawing.Point(125, 457)
        Me.txtTargetSite.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTargetSite.Name = "txtTargetSite"
        Me.txtTargetSite.ReadOnly = True
        Me.txtTargetSite.Size = New System.Drawing.Size(254, 19)
        Me.txtTargetSite.TabIndex = 149
        Me.txtTargetSite.TabStop = False
        '
        'txtStackTrace
        '
        Me.txtStackTrace.Location = New System.Drawing.Point(125, 229)
        Me.txtStackTrace.Margin = New System.Windows.Forms.Padding(2)
        Me.txtStackTrace.Multiline = True
        Me.txtStackTrace.Name = "txtStackTrace"
        Me.txtStackTrace.ReadOnly = True
        Me.txtStackTrace.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtStackTrace.Size = New System.Drawing.Size(254, 202)
        Me.txtStackTrace.TabIndex = 148
        Me.txtStackTrace.TabStop = False
        '
        'txtSource
        '
        Me.txtSource.Location = New System.Drawing.Point(125, 434)
        Me.txtSource.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSource.Name = "txtSource"
        Me.txtSource.ReadOnly = True
        Me.txtSource.Size = New System.Drawing.Size(254, 19)
        Me.txtSource.TabIndex = 147
        Me.txtSource.TabStop = False
        '
        'txtInnerException
        '
        Me.txtInnerException.Location = New System.Drawing.Point(125, 162)
        Me.txtInnerException.Margin = New System.Windows.Forms.Padding(2)
        Me.txtInnerException.Multiline = True
        Me.txtInnerException.Name = "txtInnerException"
        Me.txtInnerException.ReadOnly = True
        Me.txtInnerException.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtInnerException.Size = New System.Drawing.Size(254, 63)
        Me.txtInnerException.TabIndex = 146
        Me.txtInnerException.TabStop = False
        '
        'txtMessage
        '
        Me.txtMessage.Location = New System.Drawing.Point(125, 70)
        Me.txtMessage.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ReadOnly = True
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtMessage.Size = New System.Drawing.Size(254, 88)
        Me.txtMessage.TabIndex = 145
        Me.txtMessage.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(2, 50)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 12)
        Me.Label3.TabIndex = 138
        Me.Label3.Text = "ErrorTime"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(2, 27)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 12)
        Me.Label2.TabIndex = 137
        Me.Label2.Text = "PartitionKey"
        '
        'txtErrorTime
        '
        Me.txtErrorTime.Location = New System.Drawing.Point(125, 47)
        Me.txtErrorTime.Margin = New System.Windows.Forms.Padding(2)
        Me.txtErrorTime.Name = "txtErrorTime"
        Me.txtErrorTime.ReadOnly = True
        Me.txtErrorTime.Size = New System.Drawing.Size(254, 19)
        Me.txtErrorTime.TabIndex = 130
        Me.txtErrorTime.TabStop = False
        '
        'txtPartitionKey
        '
        Me.txtPartitionKey.Location = New System.Drawing.Point(125, 25)
        Me.txtPartitionKey.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPartitionKey.Name = "txtPartitionKey"
        Me.txtPartitionKey.ReadOnly = True
        Me.txtPartitionKey.Size = New System.Drawing.Size(254, 19)
        Me.txtPartitionKey.TabIndex = 129
        Me.txtPartitionKey.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(2, 5)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 12)
        Me.Label1.TabIndex = 128
        Me.Label1.Text = "RowKey"
        '
        'txtRowKey
        '
        Me.txtRowKey.Location = New System.Drawing.Point(125, 2)
        Me.txtRowKey.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRowKey.Name = "txtRowKey"
        Me.txtRowKey.ReadOnly = True
        Me.txtRowKey.Size = New System.Drawing.Size(254, 19)
        Me.txtRowKey.TabIndex = 120
        Me.txtRowKey.TabStop = False
        '
        'lbl件数
        '
        Me.lbl件数.AutoSize = True
        Me.lbl件数.Location = New System.Drawing.Point(12, 46)
        Me.lbl件数.Name = "lbl件数"
        Me.lbl件数.Size = New System.Drawing.Size(59, 12)
        Me.lbl件数.TabIndex = 85
        Me.lbl件数.Text = "件数：10件"
        '
        'psエラーログ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(754, 577)
        Me.Controls.Add(Me.lbl件数)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.タイトル)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "psエラーログ"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "エラーログ"
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Contextツール.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents タイトル As System.Windows.Forms.Label
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lvエラーログ As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtRowKey As System.Windows.Forms.TextBox
    Friend WithEvents btn閉じる As System.Windows.Forms.Button
    Friend WithEvents txtErrorTime As System.Windows.Forms.TextBox
    Friend WithEvents txtPartitionKey As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTargetSite As System.Windows.Forms.TextBox
    Friend WithEvents txtStackTrace As System.Windows.Forms.TextBox
    Friend WithEvents txtSource As System.Windows.Forms.TextBox
    Friend WithEvents txtInnerException As System.Windows.Forms.TextBox
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents btnツール As System.Windows.Forms.Button
    Friend WithEvents Contextツール As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuテストデータ追加 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu削除 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuすべて削除 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lbl件数 As Label
End Class
