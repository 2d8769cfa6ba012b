<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class スタートアップスキルチェックアンケート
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
        Me.btn送信 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmb学年 = New System.Windows.Forms.ComboBox()
        Me.gp学年 = New System.Windows.Forms.GroupBox()
        Me.gp文系理系総合 = New System.Windows.Forms.GroupBox()
        Me.rb総合 = New System.Windows.Forms.RadioButton()
        Me.rb理系 = New System.Windows.Forms.RadioButton()
        Me.rb文系 = New System.Windows.Forms.RadioButton()
        Me.gp国公立私立 = New System.Windows.Forms.GroupBox()
        Me.rb私立 = New System.Windows.Forms.RadioButton()
        Me.rb国公立 = New System.Windows.Forms.RadioButton()
        Me.gp学年.SuspendLayout()
        Me.gp文系理系総合.SuspendLayout()
        Me.gp国公立私立.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn送信
        '
        Me.btn送信.Location = New System.Drawing.Point(17, 263)
        Me.btn送信.Name = "btn送信"
        Me.btn送信.Size = New System.Drawing.Size(72, 32)
        Me.btn送信.TabIndex = 4
        Me.btn送信.Text = "送信"
        Me.btn送信.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(299, 27)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "アンケートにご協力ください"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(415, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "大学生のパソコンスキルの習得に役立つ環境を提供するためアンケートにご協力ください。"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(328, 12)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "（試験結果が送信されますが、個人情報を収集することはありません）"
        '
        'cmb学年
        '
        Me.cmb学年.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb学年.FormattingEnabled = True
        Me.cmb学年.Items.AddRange(New Object() {"1年（入学前）", "1年（入学後）", "2年", "3年", "4年", "その他"})
        Me.cmb学年.Location = New System.Drawing.Point(6, 18)
        Me.cmb学年.Name = "cmb学年"
        Me.cmb学年.Size = New System.Drawing.Size(157, 20)
        Me.cmb学年.TabIndex = 9
        '
        'gp学年
        '
        Me.gp学年.Controls.Add(Me.cmb学年)
        Me.gp学年.Location = New System.Drawing.Point(17, 101)
        Me.gp学年.Name = "gp学年"
        Me.gp学年.Size = New System.Drawing.Size(263, 48)
        Me.gp学年.TabIndex = 10
        Me.gp学年.TabStop = False
        Me.gp学年.Text = "1. 学年は？"
        '
        'gp文系理系総合
        '
        Me.gp文系理系総合.Controls.Add(Me.rb総合)
        Me.gp文系理系総合.Controls.Add(Me.rb理系)
        Me.gp文系理系総合.Controls.Add(Me.rb文系)
        Me.gp文系理系総合.Location = New System.Drawing.Point(17, 155)
        Me.gp文系理系総合.Name = "gp文系理系総合"
        Me.gp文系理系総合.Size = New System.Drawing.Size(263, 48)
        Me.gp文系理系総合.TabIndex = 11
        Me.gp文系理系総合.TabStop = False
        Me.gp文系理系総合.Text = "2. 文系ですか？理系ですか？総合系ですか？"
        '
        'rb総合
        '
        Me.rb総合.AutoSize = True
        Me.rb総合.Location = New System.Drawing.Point(112, 18)
        Me.rb総合.Name = "rb総合"
        Me.rb総合.Size = New System.Drawing.Size(59, 16)
        Me.rb総合.TabIndex = 2
        Me.rb総合.TabStop = True
        Me.rb総合.Text = "総合系"
        Me.rb総合.UseVisualStyleBackColor = True
        '
        'rb理系
        '
        Me.rb理系.AutoSize = True
        Me.rb理系.Location = New System.Drawing.Point(59, 18)
        Me.rb理系.Name = "rb理系"
        Me.rb理系.Size = New System.Drawing.Size(47, 16)
        Me.rb理系.TabIndex = 1
        Me.rb理系.TabStop = True
        Me.rb理系.Text = "理系"
        Me.rb理系.UseVisualStyleBackColor = True
        '
        'rb文系
        '
        Me.rb文系.AutoSize = True
        Me.rb文系.Location = New System.Drawing.Point(6, 18)
        Me.rb文系.Name = "rb文系"
        Me.rb文系.Size = New System.Drawing.Size(47, 16)
        Me.rb文系.TabIndex = 0
        Me.rb文系.TabStop = True
        Me.rb文系.Text = "文系"
        Me.rb文系.UseVisualStyleBackColor = True
        '
        'gp国公立私立
        '
        Me.gp国公立私立.Controls.Add(Me.rb私立)
        Me.gp国公立私立.Controls.Add(Me.rb国公立)
        Me.gp国公立私立.Location = New System.Drawing.Point(17, 209)
        Me.gp国公立私立.Name = "gp国公立私立"
        Me.gp国公立私立.Size = New System.Drawing.Size(263, 48)
        Me.gp国公立私立.TabIndex = 12
        Me.gp国公立私立.TabStop = False
        Me.gp国公立私立.Text = "3. 国公立ですか？私立ですか？"
        '
        'rb私立
        '
        Me.rb私立.AutoSize = True
        Me.rb私立.Location = New System.Drawing.Point(64, 18)
        Me.rb私立.Name = "rb私立"
        Me.rb私立.Size = New System.Drawing.Size(47, 16)
        Me.rb私立.TabIndex = 1
        Me.rb私立.TabStop = True
        Me.rb私立.Text = "私立"
        Me.rb私立.UseVisualStyleBackColor = True
        '
        'rb国公立
        '
        Me.rb国公立.AutoSize = True
        Me.rb国公立.Location = New System.Drawing.Point(6, 18)
        Me.rb国公立.Name = "rb国公立"
        Me.rb国公立.Size = New System.Drawing.Size(59, 16)
        Me.rb国公立.TabIndex = 0
        Me.rb国公立.TabStop = True
        Me.rb国公立.Text = "国公立"
        Me.rb国公立.UseVisualStyleBackColor = True
        '
        'スタートアップスキルチェックアンケート
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 305)
        Me.Controls.Add(Me.gp国公立私立)
        Me.Controls.Add(Me.gp文系理系総合)
        Me.Controls.Add(Me.gp学年)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn送信)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "スタートアップスキルチェックアンケート"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "スタートアップスキルチェックアンケート"
        Me.TopMost = True
        Me.gp学年.ResumeLayout(False)
        Me.gp文系理系総合.ResumeLayout(False)
        Me.gp文系理系総合.PerformLayout()
        Me.gp国公立私立.ResumeLayout(False)
        Me.gp国公立私立.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn送信 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmb学年 As System.Windows.Forms.ComboBox
    Friend WithEvents gp学年 As System.Windows.Forms.GroupBox
    Friend WithEvents gp文系理系総合 As System.Windows.Forms.GroupBox
    Friend WithEvents rb総合 As System.Windows.Forms.RadioButton
    Friend WithEvents rb理系 As System.Windows.Forms.RadioButton
    Friend WithEvents rb文系 As System.Windows.Forms.RadioButton
    Friend WithEvents gp国公立私立 As System.Windows.Forms.GroupBox
    Friend WithEvents rb私立 As System.Windows.Forms.RadioButton
    Friend WithEvents rb国公立 As System.Windows.Forms.RadioButton

End Class
