<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ps科目テンプレート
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ps科目テンプレート))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn閉じる = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.タイトル = New System.Windows.Forms.Label()
        Me.Contextツール = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lv科目テンプレート = New System.Windows.Forms.ListView()
        Me.lv科目右 = New System.Windows.Forms.ListView()
        Me.lv科目左 = New System.Windows.Forms.ListView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btn更新 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt科目テンプレート名 = New System.Windows.Forms.TextBox()
        Me.txt科目テンプレートID = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.Contextツール.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btn閉じる)
        Me.Panel1.Controls.Add(Me.btn削除)
        Me.Panel1.Controls.Add(Me.btn新規)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 545)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(865, 32)
        Me.Panel1.TabIndex = 75
        '
        'btn閉じる
        '
        Me.btn閉じる.BackColor = System.Drawing.Color.White
        Me.btn閉じる.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btn閉じる.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn閉じる.Location = New System.Drawing.Point(138, 6)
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
        Me.btn削除.Location = New System.Drawing.Point(74, 5)
        Me.btn削除.Margin = New System.Windows.Forms.Padding(2)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(60, 24)
        Me.btn削除.TabIndex = 119
        Me.btn削除.TabStop = False
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'btn新規
        '
        Me.btn新規.BackColor = System.Drawing.Color.White
        Me.btn新規.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btn新規.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn新規.Location = New System.Drawing.Point(9, 5)
        Me.btn新規.Margin = New System.Windows.Forms.Padding(2)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Size = New System.Drawing.Size(60, 24)
        Me.btn新規.TabIndex = 118
        Me.btn新規.TabStop = False
        Me.btn新規.Text = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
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
        Me.タイトル.Size = New System.Drawing.Size(865, 63)
        Me.タイトル.TabIndex = 83
        Me.タイトル.Text = "　科目テンプレート"
        Me.タイトル.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Contextツール
        '
        Me.Contextツール.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu削除})
        Me.Contextツール.Name = "Contextツール"
        Me.Contextツール.Size = New System.Drawing.Size(99, 26)
        '
        'menu削除
        '
        Me.menu削除.Name = "menu削除"
        Me.menu削除.Size = New System.Drawing.Size(98, 22)
        Me.menu削除.Text = "削除"
        '
        'lv科目テンプレート
        '
        Me.lv科目テンプレート.ContextMenuStrip = Me.Contextツール
        Me.lv科目テンプレート.Dock = System.Windows.Forms.DockStyle.Left
        Me.lv科目テンプレート.FullRowSelect = True
        Me.lv科目テンプレート.GridLines = True
        Me.lv科目テンプレート.HideSelection = False
        Me.lv科目テンプレート.Location = New System.Drawing.Point(0, 0)
        Me.lv科目テンプレート.Margin = New System.Windows.Forms.Padding(2)
        Me.lv科目テンプレート.Name = "lv科目テンプレート"
        Me.lv科目テンプレート.Size = New System.Drawing.Size(253, 482)
        Me.lv科目テンプレート.TabIndex = 88
        Me.ToolTip1.SetToolTip(Me.lv科目テンプレート, "見出しをクリックすると並べ替え")
        Me.lv科目テンプレート.UseCompatibleStateImageBehavior = False
        Me.lv科目テンプレート.View = System.Windows.Forms.View.Details
        '
        'lv科目右
        '
        Me.lv科目右.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lv科目右.FullRowSelect = True
        Me.lv科目右.GridLines = True
        Me.lv科目右.HideSelection = False
        Me.lv科目右.Location = New System.Drawing.Point(317, 0)
        Me.lv科目右.Margin = New System.Windows.Forms.Padding(2)
        Me.lv科目右.Name = "lv科目右"
        Me.lv科目右.Size = New System.Drawing.Size(295, 406)
        Me.lv科目右.TabIndex = 89
        Me.ToolTip1.SetToolTip(Me.lv科目右, "見出しをクリックすると並べ替え")
        Me.lv科目右.UseCompatibleStateImageBehavior = False
        Me.lv科目右.View = System.Windows.Forms.View.Details
        '
        'lv科目左
        '
        Me.lv科目左.Dock = System.Windows.Forms.DockStyle.Left
        Me.lv科目左.FullRowSelect = True
        Me.lv科目左.GridLines = True
        Me.lv科目左.HideSelection = False
        Me.lv科目左.Location = New System.Drawing.Point(0, 0)
        Me.lv科目左.Margin = New System.Windows.Forms.Padding(2)
        Me.lv科目左.Name = "lv科目左"
        Me.lv科目左.Size = New System.Drawing.Size(287, 406)
        Me.lv科目左.TabIndex = 88
        Me.ToolTip1.SetToolTip(Me.lv科目左, "見出しをクリックすると並べ替え")
        Me.lv科目左.UseCompatibleStateImageBehavior = False
        Me.lv科目左.View = System.Windows.Forms.View.Details
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Panel3)
        Me.Panel5.Controls.Add(Me.Panel2)
        Me.Panel5.Controls.Add(Me.lv科目テンプレート)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 63)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(865, 482)
        Me.Panel5.TabIndex = 85
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lv科目右)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.lv科目左)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(253, 76)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(612, 406)
        Me.Panel3.TabIndex = 90
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.btnRemove)
        Me.Panel4.Controls.Add(Me.btnAdd)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(287, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(30, 406)
        Me.Panel4.TabIndex = 90
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(2, 188)
        Me.btnRemove.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(26, 18)
        Me.btnRemove.TabIndex = 1
        Me.btnRemove.Text = "<"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(2, 165)
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(26, 18)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = ">"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.btn更新)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.txt科目テンプレート名)
        Me.Panel2.Controls.Add(Me.txt科目テンプレートID)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(253, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(612, 76)
        Me.Panel2.TabIndex = 89
        '
        'btn更新
        '
        Me.btn更新.BackColor = System.Drawing.Color.White
        Me.btn更新.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btn更新.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn更新.Location = New System.Drawing.Point(4, 49)
        Me.btn更新.Margin = New System.Windows.Forms.Padding(2)
        Me.btn更新.Name = "btn更新"
        Me.btn更新.Size = New System.Drawing.Size(60, 24)
        Me.btn更新.TabIndex = 118
        Me.btn更新.TabStop = False
        Me.btn更新.Text = "更新"
        Me.btn更新.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(2, 28)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 12)
        Me.Label2.TabIndex = 129
        Me.Label2.Text = "科目テンプレート名"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 8)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 12)
        Me.Label1.TabIndex = 128
        Me.Label1.Text = "科目テンプレートID"
        '
        'txt科目テンプレート名
        '
        Me.txt科目テンプレート名.Location = New System.Drawing.Point(127, 28)
        Me.txt科目テンプレート名.Margin = New System.Windows.Forms.Padding(2)
        Me.txt科目テンプレート名.Name = "txt科目テンプレート名"
        Me.txt科目テンプレート名.Size = New System.Drawing.Size(200, 19)
        Me.txt科目テンプレート名.TabIndex = 121
        '
        'txt科目テンプレートID
        '
        Me.txt科目テンプレートID.Location = New System.Drawing.Point(127, 6)
        Me.txt科目テンプレートID.Margin = New System.Windows.Forms.Padding(2)
        Me.txt科目テンプレートID.Name = "txt科目テンプレートID"
        Me.txt科目テンプレートID.ReadOnly = True
        Me.txt科目テンプレートID.Size = New System.Drawing.Size(200, 19)
        Me.txt科目テンプレートID.TabIndex = 120
        Me.txt科目テンプレートID.TabStop = False
        '
        'ps科目テンプレート
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(865, 577)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.タイトル)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "ps科目テンプレート"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "スタッフツール"
        Me.Panel1.ResumeLayout(False)
        Me.Contextツール.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents タイトル As System.Windows.Forms.Label
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn閉じる As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Contextツール As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menu削除 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lv科目右 As System.Windows.Forms.ListView
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lv科目左 As System.Windows.Forms.ListView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btn更新 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt科目テンプレート名 As System.Windows.Forms.TextBox
    Friend WithEvents txt科目テンプレートID As System.Windows.Forms.TextBox
    Friend WithEvents lv科目テンプレート As System.Windows.Forms.ListView
End Class
