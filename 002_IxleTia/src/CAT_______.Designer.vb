<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CAT開発支援ツール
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
        Me.gp問題制限時間 = New System.Windows.Forms.GroupBox()
        Me.ck常に問題残り時間を表示する = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt開発中の問題制限時間 = New System.Windows.Forms.TextBox()
        Me.ck開発中の問題制限時間有効 = New System.Windows.Forms.CheckBox()
        Me.ckCAT開発支援ツール有効 = New System.Windows.Forms.CheckBox()
        Me.gp問題数 = New System.Windows.Forms.GroupBox()
        Me.txt開発中の問題数 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ck開発中の問題数有効 = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.ckCATサマリーツールのデータをデスクトップに出力する = New System.Windows.Forms.CheckBox()
        Me.gp問題制限時間.SuspendLayout()
        Me.gp問題数.SuspendLayout()
        Me.SuspendLayout()
        '
        'gp問題制限時間
        '
        Me.gp問題制限時間.Controls.Add(Me.ck常に問題残り時間を表示する)
        Me.gp問題制限時間.Controls.Add(Me.Label2)
        Me.gp問題制限時間.Controls.Add(Me.Label1)
        Me.gp問題制限時間.Controls.Add(Me.txt開発中の問題制限時間)
        Me.gp問題制限時間.Controls.Add(Me.ck開発中の問題制限時間有効)
        Me.gp問題制限時間.Enabled = False
        Me.gp問題制限時間.Location = New System.Drawing.Point(12, 34)
        Me.gp問題制限時間.Name = "gp問題制限時間"
        Me.gp問題制限時間.Size = New System.Drawing.Size(270, 98)
        Me.gp問題制限時間.TabIndex = 0
        Me.gp問題制限時間.TabStop = False
        Me.gp問題制限時間.Text = "問題制限時間"
        '
        'ck常に問題残り時間を表示する
        '
        Me.ck常に問題残り時間を表示する.AutoSize = True
        Me.ck常に問題残り時間を表示する.Location = New System.Drawing.Point(9, 69)
        Me.ck常に問題残り時間を表示する.Name = "ck常に問題残り時間を表示する"
        Me.ck常に問題残り時間を表示する.Size = New System.Drawing.Size(165, 16)
        Me.ck常に問題残り時間を表示する.TabIndex = 10
        Me.ck常に問題残り時間を表示する.Text = "常に問題残り時間を表示する"
        Me.ck常に問題残り時間を表示する.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(239, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "秒"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(123, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "開発中の問題制限時間"
        '
        'txt開発中の問題制限時間
        '
        Me.txt開発中の問題制限時間.Location = New System.Drawing.Point(182, 40)
        Me.txt開発中の問題制限時間.Name = "txt開発中の問題制限時間"
        Me.txt開発中の問題制限時間.Size = New System.Drawing.Size(51, 19)
        Me.txt開発中の問題制限時間.TabIndex = 1
        Me.txt開発中の問題制限時間.Text = "15"
        Me.txt開発中の問題制限時間.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ck開発中の問題制限時間有効
        '
        Me.ck開発中の問題制限時間有効.AutoSize = True
        Me.ck開発中の問題制限時間有効.Location = New System.Drawing.Point(8, 18)
        Me.ck開発中の問題制限時間有効.Name = "ck開発中の問題制限時間有効"
        Me.ck開発中の問題制限時間有効.Size = New System.Drawing.Size(166, 16)
        Me.ck開発中の問題制限時間有効.TabIndex = 0
        Me.ck開発中の問題制限時間有効.Text = "開発中の問題制限時間有効"
        Me.ck開発中の問題制限時間有効.UseVisualStyleBackColor = True
        '
        'ckCAT開発支援ツール有効
        '
        Me.ckCAT開発支援ツール有効.AutoSize = True
        Me.ckCAT開発支援ツール有効.Location = New System.Drawing.Point(12, 12)
        Me.ckCAT開発支援ツール有効.Name = "ckCAT開発支援ツール有効"
        Me.ckCAT開発支援ツール有効.Size = New System.Drawing.Size(148, 16)
        Me.ckCAT開発支援ツール有効.TabIndex = 1
        Me.ckCAT開発支援ツール有効.Text = "CAT開発支援ツール有効"
        Me.ckCAT開発支援ツール有効.UseVisualStyleBackColor = True
        '
        'gp問題数
        '
        Me.gp問題数.Controls.Add(Me.txt開発中の問題数)
        Me.gp問題数.Controls.Add(Me.Label7)
        Me.gp問題数.Controls.Add(Me.ck開発中の問題数有効)
        Me.gp問題数.Enabled = False
        Me.gp問題数.Location = New System.Drawing.Point(12, 138)
        Me.gp問題数.Name = "gp問題数"
        Me.gp問題数.Size = New System.Drawing.Size(270, 77)
        Me.gp問題数.TabIndex = 2
        Me.gp問題数.TabStop = False
        Me.gp問題数.Text = "問題数"
        '
        'txt開発中の問題数
        '
        Me.txt開発中の問題数.Location = New System.Drawing.Point(182, 40)
        Me.txt開発中の問題数.Name = "txt開発中の問題数"
        Me.txt開発中の問題数.Size = New System.Drawing.Size(51, 19)
        Me.txt開発中の問題数.TabIndex = 4
        Me.txt開発中の問題数.Text = "2"
        Me.txt開発中の問題数.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 12)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "開発中の問題数"
        '
        'ck開発中の問題数有効
        '
        Me.ck開発中の問題数有効.AutoSize = True
        Me.ck開発中の問題数有効.Location = New System.Drawing.Point(8, 18)
        Me.ck開発中の問題数有効.Name = "ck開発中の問題数有効"
        Me.ck開発中の問題数有効.Size = New System.Drawing.Size(130, 16)
        Me.ck開発中の問題数有効.TabIndex = 1
        Me.ck開発中の問題数有効.Text = "開発中の問題数有効"
        Me.ck開発中の問題数有効.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(12, 279)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnキャンセル
        '
        Me.btnキャンセル.Location = New System.Drawing.Point(93, 279)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(75, 23)
        Me.btnキャンセル.TabIndex = 4
        Me.btnキャンセル.Text = "キャンセル"
        Me.btnキャンセル.UseVisualStyleBackColor = True
        '
        'ckCATサマリーツールのデータをデスクトップに出力する
        '
        Me.ckCATサマリーツールのデータをデスクトップに出力する.AutoSize = True
        Me.ckCATサマリーツールのデータをデスクトップに出力する.Enabled = False
        Me.ckCATサマリーツールのデータをデスクトップに出力する.Location = New System.Drawing.Point(12, 221)
        Me.ckCATサマリーツールのデータをデスクトップに出力する.Name = "ckCATサマリーツールのデータをデスクトップに出力する"
        Me.ckCATサマリーツールのデータをデスクトップに出力する.Size = New System.Drawing.Size(262, 16)
        Me.ckCATサマリーツールのデータをデスクトップに出力する.TabIndex = 5
        Me.ckCATサマリーツールのデータをデスクトップに出力する.Text = "CATサマリーツールのデータをデスクトップに出力する"
        Me.ckCATサマリーツールのデータをデスクトップに出力する.UseVisualStyleBackColor = True
        '
        'CAT開発支援ツール
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(297, 314)
        Me.Controls.Add(Me.ckCATサマリーツールのデータをデスクトップに出力する)
        Me.Controls.Add(Me.btnキャンセル)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.gp問題数)
        Me.Controls.Add(Me.ckCAT開発支援ツール有効)
        Me.Controls.Add(Me.gp問題制限時間)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CAT開発支援ツール"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CAT開発支援ツール"
        Me.gp問題制限時間.ResumeLayout(False)
        Me.gp問題制限時間.PerformLayout()
        Me.gp問題数.ResumeLayout(False)
        Me.gp問題数.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gp問題制限時間 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt開発中の問題制限時間 As System.Windows.Forms.TextBox
    Friend WithEvents ck開発中の問題制限時間有効 As System.Windows.Forms.CheckBox
    Friend WithEvents ckCAT開発支援ツール有効 As System.Windows.Forms.CheckBox
    Friend WithEvents ck常に問題残り時間を表示する As System.Windows.Forms.CheckBox
    Friend WithEvents gp問題数 As System.Windows.Forms.GroupBox
    Friend WithEvents txt開発中の問題数 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ck開発中の問題数有効 As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
    Friend WithEvents ckCATサマリーツールのデータをデスクトップに出力する As System.Windows.Forms.CheckBox
End Class
