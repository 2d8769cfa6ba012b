<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class psスクール科目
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(psスクール科目))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn閉じる = New System.Windows.Forms.Button()
        Me.タイトル = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btn科目テンプレート追加 = New System.Windows.Forms.Button()
        Me.cmb科目テンプレート = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtスクール名 = New System.Windows.Forms.TextBox()
        Me.txtスクールID = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lv科目右 = New System.Windows.Forms.ListView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.lv科目左 = New System.Windows.Forms.ListView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btn閉じる)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 545)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(754, 32)
        Me.Panel1.TabIndex = 75
        '
        'btn閉じる
        '
        Me.btn閉じる.BackColor = System.Drawing.Color.White
        Me.btn閉じる.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btn閉じる.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn閉じる.Location = New System.Drawing.Point(9, 5)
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
        Me.タイトル.Size = New System.Drawing.Size(754, 63)
        Me.タイトル.TabIndex = 83
        Me.タイトル.Text = "　スクール科目"
        Me.タイトル.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 63)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(754, 482)
        Me.TableLayoutPanel1.TabIndex = 84
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btn科目テンプレート追加)
        Me.Panel2.Controls.Add(Me.cmb科目テンプレート)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.txtスクール名)
        Me.Panel2.Controls.Add(Me.txtスクールID)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(2, 2)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(750, 76)
        Me.Panel2.TabIndex = 0
        '
        'btn科目テンプレート追加
        '
        Me.btn科目テンプレート追加.Location = New System.Drawing.Point(468, 47)
        Me.btn科目テンプレート追加.Margin = New System.Windows.Forms.Padding(2)
        Me.btn科目テンプレート追加.Name = "btn科目テンプレート追加"
        Me.btn科目テンプレート追加.Size = New System.Drawing.Size(45, 24)
        Me.btn科目テンプレート追加.TabIndex = 132
        Me.btn科目テンプレート追加.Text = "追加"
        Me.btn科目テンプレート追加.UseVisualStyleBackColor = True
        '
        'cmb科目テンプレート
        '
        Me.cmb科目テンプレート.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb科目テンプレート.FormattingEnabled = True
        Me.cmb科目テンプレート.Location = New System.Drawing.Point(127, 50)
        Me.cmb科目テンプレート.Margin = New System.Windows.Forms.Padding(2)
        Me.cmb科目テンプレート.Name = "cmb科目テンプレート"
        Me.cmb科目テンプレート.Size = New System.Drawing.Size(337, 20)
        Me.cmb科目テンプレート.TabIndex = 131
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 53)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 12)
        Me.Label3.TabIndex = 130
        Me.Label3.Text = "科目テンプレート"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(2, 28)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 12)
        Me.Label2.TabIndex = 129
        Me.Label2.Text = "スクール名"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 8)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 128
        Me.Label1.Text = "スクールID"
        '
        'txtスクール名
        '
        Me.txtスクール名.Location = New System.Drawing.Point(127, 28)
        Me.txtスクール名.Margin = New System.Windows.Forms.Padding(2)
        Me.txtスクール名.Name = "txtスクール名"
        Me.txtスクール名.ReadOnly = True
        Me.txtスクール名.Size = New System.Drawing.Size(200, 19)
        Me.txtスクール名.TabIndex = 121
        Me.txtスクール名.TabStop = False
        '
        'txtスクールID
        '
        Me.txtスクールID.Location = New System.Drawing.Point(127, 6)
        Me.txtスクールID.Margin = New System.Windows.Forms.Padding(2)
        Me.txtスクールID.Name = "txtスクールID"
        Me.txtスクールID.ReadOnly = True
        Me.txtスクールID.Size = New System.Drawing.Size(200, 19)
        Me.txtスクールID.TabIndex = 120
        Me.txtスクールID.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lv科目右)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.lv科目左)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(2, 82)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(750, 398)
        Me.Panel3.TabIndex = 88
        '
        'lv科目右
        '
        Me.lv科目右.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lv科目右.FullRowSelect = True
        Me.lv科目右.GridLines = True
        Me.lv科目右.HideSelection = False
        Me.lv科目右.Location = New System.Drawing.Point(406, 0)
        Me.lv科目右.Margin = New System.Windows.Forms.Padding(2)
        Me.lv科目右.Name = "lv科目右"
        Me.lv科目右.Size = New System.Drawing.Size(344, 398)
        Me.lv科目右.TabIndex = 89
        Me.ToolTip1.SetToolTip(Me.lv科目右, "見出しをクリックすると並べ替え")
        Me.lv科目右.UseCompatibleStateImageBehavior = False
        Me.lv科目右.View = System.Windows.Forms.View.Details
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.btnRemove)
        Me.Panel4.Controls.Add(Me.btnAdd)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(376, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(30, 398)
        Me.Panel4.TabIndex = 90
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(2, 178)
        Me.btnRemove.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(26, 18)
        Me.btnRemove.TabIndex = 1
        Me.btnRemove.Text = "<"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(2, 155)
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(26, 18)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = ">"
        Me.btnAdd.UseVisualStyleBackColor = True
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
        Me.lv科目左.Size = New System.Drawing.Size(376, 398)
        Me.lv科目左.TabIndex = 88
        Me.ToolTip1.SetToolTip(Me.lv科目左, "見出しをクリックすると並べ替え")
        Me.lv科目左.UseCompatibleStateImageBehavior = False
        Me.lv科目左.View = System.Windows.Forms.View.Details
        '
        'psスクール科目
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(754, 577)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.タイトル)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "psスクール科目"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "スタッフツール"
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents タイトル As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtスクール名 As System.Windows.Forms.TextBox
    Friend WithEvents txtスクールID As System.Windows.Forms.TextBox
    Friend WithEvents btn閉じる As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lv科目右 As System.Windows.Forms.ListView
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lv科目左 As System.Windows.Forms.ListView
    Friend WithEvents btn科目テンプレート追加 As System.Windows.Forms.Button
    Friend WithEvents cmb科目テンプレート As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
