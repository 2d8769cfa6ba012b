<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ps科目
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
        Me.タイトル = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn同期 = New System.Windows.Forms.Button()
        Me.btn閉じる = New System.Windows.Forms.Button()
        Me.lv科目 = New System.Windows.Forms.ListView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.タイトル.Size = New System.Drawing.Size(483, 63)
        Me.タイトル.TabIndex = 84
        Me.タイトル.Text = "　科目"
        Me.タイトル.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btn同期)
        Me.Panel1.Controls.Add(Me.btn閉じる)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 412)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(483, 32)
        Me.Panel1.TabIndex = 85
        '
        'btn同期
        '
        Me.btn同期.BackColor = System.Drawing.Color.White
        Me.btn同期.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btn同期.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn同期.Location = New System.Drawing.Point(11, 4)
        Me.btn同期.Margin = New System.Windows.Forms.Padding(2)
        Me.btn同期.Name = "btn同期"
        Me.btn同期.Size = New System.Drawing.Size(60, 24)
        Me.btn同期.TabIndex = 122
        Me.btn同期.TabStop = False
        Me.btn同期.Text = "同期"
        Me.btn同期.UseVisualStyleBackColor = True
        '
        'btn閉じる
        '
        Me.btn閉じる.BackColor = System.Drawing.Color.White
        Me.btn閉じる.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btn閉じる.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn閉じる.Location = New System.Drawing.Point(75, 4)
        Me.btn閉じる.Margin = New System.Windows.Forms.Padding(2)
        Me.btn閉じる.Name = "btn閉じる"
        Me.btn閉じる.Size = New System.Drawing.Size(60, 24)
        Me.btn閉じる.TabIndex = 121
        Me.btn閉じる.TabStop = False
        Me.btn閉じる.Text = "閉じる"
        Me.btn閉じる.UseVisualStyleBackColor = True
        '
        'lv科目
        '
        Me.lv科目.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lv科目.FullRowSelect = True
        Me.lv科目.GridLines = True
        Me.lv科目.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv科目.HideSelection = False
        Me.lv科目.Location = New System.Drawing.Point(0, 97)
        Me.lv科目.Margin = New System.Windows.Forms.Padding(2)
        Me.lv科目.Name = "lv科目"
        Me.lv科目.Size = New System.Drawing.Size(483, 315)
        Me.lv科目.TabIndex = 89
        Me.lv科目.UseCompatibleStateImageBehavior = False
        Me.lv科目.View = System.Windows.Forms.View.Details
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(10, 0, 0, 10)
        Me.Label1.Size = New System.Drawing.Size(454, 34)
        Me.Label1.TabIndex = 90
        Me.Label1.Text = "科目はメールサポートを送信するために必要。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Narero本体から独立してクラウド上で送信するのでNare" &
    "roの科目マスターを取得できないから。"
        '
        'ps科目
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(483, 444)
        Me.Controls.Add(Me.lv科目)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.タイトル)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ps科目"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "科目"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents タイトル As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btn閉じる As Button
    Friend WithEvents lv科目 As ListView
    Friend WithEvents btn同期 As Button
    Friend WithEvents Label1 As Label
End Class
