<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 習熟度バー描画テスト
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
        Me.pn習熟度バー = New System.Windows.Forms.Panel()
        Me.pb習熟度バー = New System.Windows.Forms.PictureBox()
        Me.lblサイズ = New System.Windows.Forms.Label()
        Me.btn習熟度バーWithキャンバス = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtクリア数 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt最大クリア数 = New System.Windows.Forms.TextBox()
        Me.ck配置降順 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt文字列 = New System.Windows.Forms.TextBox()
        Me.ck文字列配置降順 = New System.Windows.Forms.CheckBox()
        Me.ck文字列を付ける = New System.Windows.Forms.CheckBox()
        Me.pn習熟度バー.SuspendLayout()
        CType(Me.pb習熟度バー, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pn習熟度バー
        '
        Me.pn習熟度バー.AutoScroll = True
        Me.pn習熟度バー.Controls.Add(Me.pb習熟度バー)
        Me.pn習熟度バー.Location = New System.Drawing.Point(12, 39)
        Me.pn習熟度バー.Name = "pn習熟度バー"
        Me.pn習熟度バー.Size = New System.Drawing.Size(648, 324)
        Me.pn習熟度バー.TabIndex = 0
        '
        'pb習熟度バー
        '
        Me.pb習熟度バー.Location = New System.Drawing.Point(0, 0)
        Me.pb習熟度バー.Name = "pb習熟度バー"
        Me.pb習熟度バー.Size = New System.Drawing.Size(500, 100)
        Me.pb習熟度バー.TabIndex = 0
        Me.pb習熟度バー.TabStop = False
        '
        'lblサイズ
        '
        Me.lblサイズ.AutoSize = True
        Me.lblサイズ.Location = New System.Drawing.Point(12, 9)
        Me.lblサイズ.Name = "lblサイズ"
        Me.lblサイズ.Size = New System.Drawing.Size(0, 12)
        Me.lblサイズ.TabIndex = 3
        '
        'btn習熟度バーWithキャンバス
        '
        Me.btn習熟度バーWithキャンバス.Location = New System.Drawing.Point(666, 41)
        Me.btn習熟度バーWithキャンバス.Name = "btn習熟度バーWithキャンバス"
        Me.btn習熟度バーWithキャンバス.Size = New System.Drawing.Size(152, 23)
        Me.btn習熟度バーWithキャンバス.TabIndex = 4
        Me.btn習熟度バーWithキャンバス.Text = "習熟度バーWithキャンバス"
        Me.btn習熟度バーWithキャンバス.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(668, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "クリア数："
        '
        'txtクリア数
        '
        Me.txtクリア数.Location = New System.Drawing.Point(745, 69)
        Me.txtクリア数.Name = "txtクリア数"
        Me.txtクリア数.Size = New System.Drawing.Size(40, 19)
        Me.txtクリア数.TabIndex = 6
        Me.txtクリア数.Text = "2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(668, 97)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 12)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "最大クリア数："
        '
        'txt最大クリア数
        '
        Me.txt最大クリア数.Location = New System.Drawing.Point(745, 94)
        Me.txt最大クリア数.Name = "txt最大クリア数"
        Me.txt最大クリア数.Size = New System.Drawing.Size(40, 19)
        Me.txt最大クリア数.TabIndex = 8
        Me.txt最大クリア数.Text = "2"
        '
        'ck配置降順
        '
        Me.ck配置降順.AutoSize = True
        Me.ck配置降順.Location = New System.Drawing.Point(745, 119)
        Me.ck配置降順.Name = "ck配置降順"
        Me.ck配置降順.Size = New System.Drawing.Size(72, 16)
        Me.ck配置降順.TabIndex = 9
        Me.ck配置降順.Text = "配置降順"
        Me.ck配置降順.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(668, 166)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 12)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "文字列："
        '
        'txt文字列
        '
        Me.txt文字列.Location = New System.Drawing.Point(745, 163)
        Me.txt文字列.Name = "txt文字列"
        Me.txt文字列.Size = New System.Drawing.Size(40, 19)
        Me.txt文字列.TabIndex = 11
        '
        'ck文字列配置降順
        '
        Me.ck文字列配置降順.AutoSize = True
        Me.ck文字列配置降順.Location = New System.Drawing.Point(745, 188)
        Me.ck文字列配置降順.Name = "ck文字列配置降順"
        Me.ck文字列配置降順.Size = New System.Drawing.Size(108, 16)
        Me.ck文字列配置降順.TabIndex = 12
        Me.ck文字列配置降順.Text = "文字列配置降順"
        Me.ck文字列配置降順.UseVisualStyleBackColor = True
        '
        'ck文字列を付ける
        '
        Me.ck文字列を付ける.AutoSize = True
        Me.ck文字列を付ける.Location = New System.Drawing.Point(745, 141)
        Me.ck文字列を付ける.Name = "ck文字列を付ける"
        Me.ck文字列を付ける.Size = New System.Drawing.Size(100, 16)
        Me.ck文字列を付ける.TabIndex = 14
        Me.ck文字列を付ける.Text = "文字列を付ける"
        Me.ck文字列を付ける.UseVisualStyleBackColor = True
        '
        '習熟度バー描画テスト
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1128, 737)
        Me.Controls.Add(Me.ck文字列を付ける)
        Me.Controls.Add(Me.ck文字列配置降順)
        Me.Controls.Add(Me.txt文字列)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ck配置降順)
        Me.Controls.Add(Me.txt最大クリア数)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtクリア数)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn習熟度バーWithキャンバス)
        Me.Controls.Add(Me.lblサイズ)
        Me.Controls.Add(Me.pn習熟度バー)
        Me.Name = "習熟度バー描画テスト"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "習熟度バー描画テスト"
        Me.pn習熟度バー.ResumeLayout(False)
        CType(Me.pb習熟度バー, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pn習熟度バー As System.Windows.Forms.Panel
    Friend WithEvents pb習熟度バー As System.Windows.Forms.PictureBox
    Friend WithEvents lblサイズ As System.Windows.Forms.Label
    Friend WithEvents btn習熟度バーWithキャンバス As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtクリア数 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt最大クリア数 As System.Windows.Forms.TextBox
    Friend WithEvents ck配置降順 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt文字列 As System.Windows.Forms.TextBox
    Friend WithEvents ck文字列配置降順 As System.Windows.Forms.CheckBox
    Friend WithEvents ck文字列を付ける As System.Windows.Forms.CheckBox
End Class
