<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 設問判定Builder
    Inherits System.Windows.Forms.Form

    'Form は dispose をオーバーライドして、コンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl設問ID = New System.Windows.Forms.Label()
        Me.txt判定コメント = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbl問題ID = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btn設問判定登録 = New System.Windows.Forms.Button()
        Me.btn設問基準削除 = New System.Windows.Forms.Button()
        Me.btn設問基準編集 = New System.Windows.Forms.Button()
        Me.btn設問基準新規 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl設問判定ID = New System.Windows.Forms.Label()
        Me.list設問基準 = New System.Windows.Forms.ListView()
        Me.閉じる = New System.Windows.Forms.Button()
        Me.btn判定無効 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "設問ID"
        '
        'lbl設問ID
        '
        Me.lbl設問ID.AutoSize = True
        Me.lbl設問ID.Location = New System.Drawing.Point(98, 33)
        Me.lbl設問ID.Name = "lbl設問ID"
        Me.lbl設問ID.Size = New System.Drawing.Size(52, 12)
        Me.lbl設問ID.TabIndex = 3
        Me.lbl設問ID.Text = "lbl設問ID"
        '
        'txt判定コメント
        '
        Me.txt判定コメント.Location = New System.Drawing.Point(100, 72)
        Me.txt判定コメント.Name = "txt判定コメント"
        Me.txt判定コメント.Size = New System.Drawing.Size(455, 19)
        Me.txt判定コメント.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 12)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "判定コメント"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "設問基準"
        '
        'lbl問題ID
        '
        Me.lbl問題ID.AutoSize = True
        Me.lbl問題ID.Location = New System.Drawing.Point(98, 9)
        Me.lbl問題ID.Name = "lbl問題ID"
        Me.lbl問題ID.Size = New System.Drawing.Size(52, 12)
        Me.lbl問題ID.TabIndex = 13
        Me.lbl問題ID.Text = "lbl問題ID"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 12)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "問題ID"
        '
        'btn設問判定登録
        '
        Me.btn設問判定登録.Location = New System.Drawing.Point(99, 97)
        Me.btn設問判定登録.Name = "btn設問判定登録"
        Me.btn設問判定登録.Size = New System.Drawing.Size(93, 23)
        Me.btn設問判定登録.TabIndex = 24
        Me.btn設問判定登録.Text = "設問判定登録"
        Me.btn設問判定登録.UseVisualStyleBackColor = True
        '
        'btn設問基準削除
        '
        Me.btn設問基準削除.Location = New System.Drawing.Point(295, 636)
        Me.btn設問基準削除.Name = "btn設問基準削除"
        Me.btn設問基準削除.Size = New System.Drawing.Size(92, 23)
        Me.btn設問基準削除.TabIndex = 29
        Me.btn設問基準削除.Text = "設問基準削除"
        Me.btn設問基準削除.UseVisualStyleBackColor = True
        '
        'btn設問基準編集
        '
        Me.btn設問基準編集.Location = New System.Drawing.Point(197, 636)
        Me.btn設問基準編集.Name = "btn設問基準編集"
        Me.btn設問基準編集.Size = New System.Drawing.Size(92, 23)
        Me.btn設問基準編集.TabIndex = 28
        Me.btn設問基準編集.Text = "設問基準編集"
        Me.btn設問基準編集.UseVisualStyleBackColor = True
        '
        'btn設問基準新規
        '
        Me.btn設問基準新規.Location = New System.Drawing.Point(99, 636)
        Me.btn設問基準新規.Name = "btn設問基準新規"
        Me.btn設問基準新規.Size = New System.Drawing.Size(92, 23)
        Me.btn設問基準新規.TabIndex = 27
        Me.btn設問基準新規.Text = "設問基準新規"
        Me.btn設問基準新規.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 12)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "設問判定ID"
        '
        'lbl設問判定ID
        '
        Me.lbl設問判定ID.AutoSize = True
        Me.lbl設問判定ID.Location = New System.Drawing.Point(98, 54)
        Me.lbl設問判定ID.Name = "lbl設問判定ID"
        Me.lbl設問判定ID.Size = New System.Drawing.Size(76, 12)
        Me.lbl設問判定ID.TabIndex = 36
        Me.lbl設問判定ID.Text = "lbl設問判定ID"
        '
        'list設問基準
        '
        Me.list設問基準.FullRowSelect = True
        Me.list設問基準.GridLines = True
        Me.list設問基準.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.list設問基準.Location = New System.Drawing.Point(99, 126)
        Me.list設問基準.Name = "list設問基準"
        Me.list設問基準.Size = New System.Drawing.Size(456, 504)
        Me.list設問基準.TabIndex = 37
        Me.list設問基準.UseCompatibleStateImageBehavior = False
        Me.list設問基準.View = System.Windows.Forms.View.Details
        '
        '閉じる
        '
        Me.閉じる.Location = New System.Drawing.Point(463, 636)
        Me.閉じる.Name = "閉じる"
        Me.閉じる.Size = New System.Drawing.Size(92, 23)
        Me.閉じる.TabIndex = 38
        Me.閉じる.Text = "閉じる"
        Me.閉じる.UseVisualStyleBackColor = True
        '
        'btn判定無効
        '
        Me.btn判定無効.Location = New System.Drawing.Point(393, 636)
        Me.btn判定無効.Name = "btn判定無効"
        Me.btn判定無効.Size = New System.Drawing.Size(64, 23)
        Me.btn判定無効.TabIndex = 39
        Me.btn判定無効.Text = "無効"
        Me.btn判定無効.UseVisualStyleBackColor = True
        '
        '設問判定Builder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(567, 671)
        Me.Controls.Add(Me.btn判定無効)
        Me.Controls.Add(Me.閉じる)
        Me.Controls.Add(Me.list設問基準)
        Me.Controls.Add(Me.lbl設問判定ID)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btn設問基準削除)
        Me.Controls.Add(Me.btn設問基準編集)
        Me.Controls.Add(Me.btn設問基準新規)
        Me.Controls.Add(Me.btn設問判定登録)
        Me.Controls.Add(Me.lbl問題ID)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt判定コメント)
        Me.Controls.Add(Me.lbl設問ID)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "設問判定Builder"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設問判定Builder"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl設問ID As System.Windows.Forms.Label
    Friend WithEvents txt判定コメント As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl問題ID As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btn設問判定登録 As System.Windows.Forms.Button
    Friend WithEvents btn設問基準削除 As System.Windows.Forms.Button
    Friend WithEvents btn設問基準編集 As System.Windows.Forms.Button
    Friend WithEvents btn設問基準新規 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl設問判定ID As System.Windows.Forms.Label
    Friend WithEvents list設問基準 As System.Windows.Forms.ListView
    Friend WithEvents 閉じる As System.Windows.Forms.Button
    Friend WithEvents btn判定無効 As System.Windows.Forms.Button
End Class
