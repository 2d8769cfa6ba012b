<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 講座単元設定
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
        Me.lbl講座名 = New System.Windows.Forms.Label()
        Me.開催日 = New System.Windows.Forms.DateTimePicker()
        Me.cmb時 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmb分 = New System.Windows.Forms.ComboBox()
        Me.lbl開催日時 = New System.Windows.Forms.Label()
        Me.ck定員を設定する = New System.Windows.Forms.CheckBox()
        Me.txt定員 = New System.Windows.Forms.TextBox()
        Me.lbl定員 = New System.Windows.Forms.Label()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lbl単元名 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbl講座名
        '
        Me.lbl講座名.AutoSize = True
        Me.lbl講座名.Location = New System.Drawing.Point(12, 15)
        Me.lbl講座名.Name = "lbl講座名"
        Me.lbl講座名.Size = New System.Drawing.Size(47, 12)
        Me.lbl講座名.TabIndex = 0
        Me.lbl講座名.Text = "講座名："
        '
        '開催日
        '
        Me.開催日.Location = New System.Drawing.Point(87, 62)
        Me.開催日.Name = "開催日"
        Me.開催日.Size = New System.Drawing.Size(105, 19)
        Me.開催日.TabIndex = 1
        '
        'cmb時
        '
        Me.cmb時.FormattingEnabled = True
        Me.cmb時.Location = New System.Drawing.Point(198, 62)
        Me.cmb時.Name = "cmb時"
        Me.cmb時.Size = New System.Drawing.Size(45, 20)
        Me.cmb時.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(244, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 12)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "："
        '
        'cmb分
        '
        Me.cmb分.FormattingEnabled = True
        Me.cmb分.Location = New System.Drawing.Point(255, 62)
        Me.cmb分.Name = "cmb分"
        Me.cmb分.Size = New System.Drawing.Size(45, 20)
        Me.cmb分.TabIndex = 3
        '
        'lbl開催日時
        '
        Me.lbl開催日時.AutoSize = True
        Me.lbl開催日時.Location = New System.Drawing.Point(12, 65)
        Me.lbl開催日時.Name = "lbl開催日時"
        Me.lbl開催日時.Size = New System.Drawing.Size(59, 12)
        Me.lbl開催日時.TabIndex = 35
        Me.lbl開催日時.Text = "開催日時："
        '
        'ck定員を設定する
        '
        Me.ck定員を設定する.AutoSize = True
        Me.ck定員を設定する.Location = New System.Drawing.Point(87, 90)
        Me.ck定員を設定する.Name = "ck定員を設定する"
        Me.ck定員を設定する.Size = New System.Drawing.Size(100, 16)
        Me.ck定員を設定する.TabIndex = 4
        Me.ck定員を設定する.Text = "定員を設定する"
        Me.ck定員を設定する.UseVisualStyleBackColor = True
        '
        'txt定員
        '
        Me.txt定員.Enabled = False
        Me.txt定員.Location = New System.Drawing.Point(198, 88)
        Me.txt定員.Name = "txt定員"
        Me.txt定員.Size = New System.Drawing.Size(45, 19)
        Me.txt定員.TabIndex = 5
        Me.txt定員.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl定員
        '
        Me.lbl定員.AutoSize = True
        Me.lbl定員.Enabled = False
        Me.lbl定員.Location = New System.Drawing.Point(244, 91)
        Me.lbl定員.Name = "lbl定員"
        Me.lbl定員.Size = New System.Drawing.Size(17, 12)
        Me.lbl定員.TabIndex = 39
        Me.lbl定員.Text = "人"
        '
        'btnキャンセル
        '
        Me.btnキャンセル.Location = New System.Drawing.Point(95, 125)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(75, 23)
        Me.btnキャンセル.TabIndex = 7
        Me.btnキャンセル.Text = "キャンセル"
        Me.btnキャンセル.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(14, 125)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lbl単元名
        '
        Me.lbl単元名.AutoSize = True
        Me.lbl単元名.Location = New System.Drawing.Point(12, 40)
        Me.lbl単元名.Name = "lbl単元名"
        Me.lbl単元名.Size = New System.Drawing.Size(47, 12)
        Me.lbl単元名.TabIndex = 45
        Me.lbl単元名.Text = "単元名："
        '
        '講座単元設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(310, 156)
        Me.Controls.Add(Me.lbl単元名)
        Me.Controls.Add(Me.btnキャンセル)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lbl定員)
        Me.Controls.Add(Me.txt定員)
        Me.Controls.Add(Me.ck定員を設定する)
        Me.Controls.Add(Me.lbl開催日時)
        Me.Controls.Add(Me.cmb分)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmb時)
        Me.Controls.Add(Me.開催日)
        Me.Controls.Add(Me.lbl講座名)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "講座単元設定"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "講座単元設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl講座名 As System.Windows.Forms.Label
    Friend WithEvents 開催日 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmb時 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb分 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl開催日時 As System.Windows.Forms.Label
    Friend WithEvents ck定員を設定する As System.Windows.Forms.CheckBox
    Friend WithEvents txt定員 As System.Windows.Forms.TextBox
    Friend WithEvents lbl定員 As System.Windows.Forms.Label
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lbl単元名 As System.Windows.Forms.Label
End Class
