<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 設問Builder
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.txt基礎問題ID = New System.Windows.Forms.TextBox()
        Me.txt設問判定結合 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbl問題ID = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmb評価タスク = New System.Windows.Forms.ComboBox()
        Me.btn設問登録 = New System.Windows.Forms.Button()
        Me.btn設問判定削除 = New System.Windows.Forms.Button()
        Me.btn設問判定編集 = New System.Windows.Forms.Button()
        Me.btn設問判定新規 = New System.Windows.Forms.Button()
        Me.btn設問設定削除 = New System.Windows.Forms.Button()
        Me.btn設問設定編集 = New System.Windows.Forms.Button()
        Me.btn設問設定新規 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.閉じる = New System.Windows.Forms.Button()
        Me.list設問判定 = New System.Windows.Forms.ListView()
        Me.list設問設定 = New System.Windows.Forms.ListView()
        Me.btn判定無効 = New System.Windows.Forms.Button()
        Me.txtArg1 = New System.Windows.Forms.TextBox()
        Me.txtArg2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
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
        'txt基礎問題ID
        '
        Me.txt基礎問題ID.Location = New System.Drawing.Point(100, 76)
        Me.txt基礎問題ID.Name = "txt基礎問題ID"
        Me.txt基礎問題ID.Size = New System.Drawing.Size(92, 19)
        Me.txt基礎問題ID.TabIndex = 5
        '
        'txt設問判定結合
        '
        Me.txt設問判定結合.Location = New System.Drawing.Point(100, 101)
        Me.txt設問判定結合.Name = "txt設問判定結合"
        Me.txt設問判定結合.Size = New System.Drawing.Size(455, 19)
        Me.txt設問判定結合.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 12)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "基礎問題ID"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 12)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "設問判定結合"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 205)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "設問判定"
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
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 12)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "評価タスク"
        '
        'cmb評価タスク
        '
        Me.cmb評価タスク.FormattingEnabled = True
        Me.cmb評価タスク.Location = New System.Drawing.Point(100, 51)
        Me.cmb評価タスク.Name = "cmb評価タスク"
        Me.cmb評価タスク.Size = New System.Drawing.Size(455, 20)
        Me.cmb評価タスク.TabIndex = 14
        Me.cmb評価タスク.TabStop = False
        '
        'btn設問登録
        '
        Me.btn設問登録.Location = New System.Drawing.Point(100, 176)
        Me.btn設問登録.Name = "btn設問登録"
        Me.btn設問登録.Size = New System.Drawing.Size(92, 23)
        Me.btn設問登録.TabIndex = 24
        Me.btn設問登録.Text = "設問登録"
        Me.btn設問登録.UseVisualStyleBackColor = True
        '
        'btn設問判定削除
        '
        Me.btn設問判定削除.Location = New System.Drawing.Point(296, 436)
        Me.btn設問判定削除.Name = "btn設問判定削除"
        Me.btn設問判定削除.Size = New System.Drawing.Size(92, 23)
        Me.btn設問判定削除.TabIndex = 29
        Me.btn設問判定削除.Text = "設問判定削除"
        Me.btn設問判定削除.UseVisualStyleBackColor = True
        '
        'btn設問判定編集
        '
        Me.btn設問判定編集.Location = New System.Drawing.Point(198, 436)
        Me.btn設問判定編集.Name = "btn設問判定編集"
        Me.btn設問判定編集.Size = New System.Drawing.Size(92, 23)
        Me.btn設問判定編集.TabIndex = 28
        Me.btn設問判定編集.Text = "設問判定編集"
        Me.btn設問判定編集.UseVisualStyleBackColor = True
        '
        'btn設問判定新規
        '
        Me.btn設問判定新規.Location = New System.Drawing.Point(100, 436)
        Me.btn設問判定新規.Name = "btn設問判定新規"
        Me.btn設問判定新規.Size = New System.Drawing.Size(92, 23)
        Me.btn設問判定新規.TabIndex = 27
        Me.btn設問判定新規.Text = "設問判定新規"
        Me.btn設問判定新規.UseVisualStyleBackColor = True
        '
        'btn設問設定削除
        '
        Me.btn設問設定削除.Location = New System.Drawing.Point(296, 637)
        Me.btn設問設定削除.Name = "btn設問設定削除"
        Me.btn設問設定削除.Size = New System.Drawing.Size(92, 23)
        Me.btn設問設定削除.TabIndex = 34
        Me.btn設問設定削除.Text = "設問設定削除"
        Me.btn設問設定削除.UseVisualStyleBackColor = True
        '
        'btn設問設定編集
        '
        Me.btn設問設定編集.Location = New System.Drawing.Point(198, 637)
        Me.btn設問設定編集.Name = "btn設問設定編集"
        Me.btn設問設定編集.Size = New System.Drawing.Size(92, 23)
        Me.btn設問設定編集.TabIndex = 33
        Me.btn設問設定編集.Text = "設問設定編集"
        Me.btn設問設定編集.UseVisualStyleBackColor = True
        '
        'btn設問設定新規
        '
        Me.btn設問設定新規.Location = New System.Drawing.Point(100, 637)
        Me.btn設問設定新規.Name = "btn設問設定新規"
        Me.btn設問設定新規.Size = New System.Drawing.Size(92, 23)
        Me.btn設問設定新規.TabIndex = 32
        Me.btn設問設定新規.Text = "設問設定新規"
        Me.btn設問設定新規.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 466)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "設問設定"
        '
        '閉じる
        '
        Me.閉じる.Location = New System.Drawing.Point(463, 637)
        Me.閉じる.Name = "閉じる"
        Me.閉じる.Size = New System.Drawing.Size(92, 23)
        Me.閉じる.TabIndex = 35
        Me.閉じる.Text = "閉じる"
        Me.閉じる.UseVisualStyleBackColor = True
        '
        'list設問判定
        '
        Me.list設問判定.FullRowSelect = True
        Me.list設問判定.GridLines = True
        Me.list設問判定.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.list設問判定.Location = New System.Drawing.Point(100, 205)
        Me.list設問判定.Name = "list設問判定"
        Me.list設問判定.Size = New System.Drawing.Size(455, 225)
        Me.list設問判定.TabIndex = 36
        Me.list設問判定.UseCompatibleStateImageBehavior = False
        Me.list設問判定.View = System.Windows.Forms.View.Details
        '
        'list設問設定
        '
        Me.list設問設定.FullRowSelect = True
        Me.list設問設定.GridLines = True
        Me.list設問設定.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.list設問設定.Location = New System.Drawing.Point(100, 466)
        Me.list設問設定.Name = "list設問設定"
        Me.list設問設定.Size = New System.Drawing.Size(455, 165)
        Me.list設問設定.TabIndex = 37
        Me.list設問設定.UseCompatibleStateImageBehavior = False
        Me.list設問設定.View = System.Windows.Forms.View.Details
        '
        'btn判定無効
        '
        Me.btn判定無効.Location = New System.Drawing.Point(394, 436)
        Me.btn判定無効.Name = "btn判定無効"
        Me.btn判定無効.Size = New System.Drawing.Size(64, 23)
        Me.btn判定無効.TabIndex = 38
        Me.btn判定無効.Text = "無効"
        Me.btn判定無効.UseVisualStyleBackColor = True
        '
        'txtArg1
        '
        Me.txtArg1.Location = New System.Drawing.Point(100, 126)
        Me.txtArg1.Name = "txtArg1"
        Me.txtArg1.Size = New System.Drawing.Size(455, 19)
        Me.txtArg1.TabIndex = 39
        '
        'txtArg2
        '
        Me.txtArg2.Location = New System.Drawing.Point(100, 151)
        Me.txtArg2.Name = "txtArg2"
        Me.txtArg2.Size = New System.Drawing.Size(455, 19)
        Me.txtArg2.TabIndex = 40
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 129)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Arg1"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 154)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "Arg2"
        '
        '設問Builder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(567, 671)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtArg2)
        Me.Controls.Add(Me.txtArg1)
        Me.Controls.Add(Me.btn判定無効)
        Me.Controls.Add(Me.list設問設定)
        Me.Controls.Add(Me.list設問判定)
        Me.Controls.Add(Me.閉じる)
        Me.Controls.Add(Me.btn設問設定削除)
        Me.Controls.Add(Me.btn設問設定編集)
        Me.Controls.Add(Me.btn設問設定新規)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btn設問判定削除)
        Me.Controls.Add(Me.btn設問判定編集)
        Me.Controls.Add(Me.btn設問判定新規)
        Me.Controls.Add(Me.btn設問登録)
        Me.Controls.Add(Me.cmb評価タスク)
        Me.Controls.Add(Me.lbl問題ID)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt設問判定結合)
        Me.Controls.Add(Me.txt基礎問題ID)
        Me.Controls.Add(Me.lbl設問ID)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "設問Builder"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設問Builder"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl設問ID As System.Windows.Forms.Label
    Friend WithEvents txt基礎問題ID As System.Windows.Forms.TextBox
    Friend WithEvents txt設問判定結合 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl問題ID As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmb評価タスク As System.Windows.Forms.ComboBox
    Friend WithEvents btn設問登録 As System.Windows.Forms.Button
    Friend WithEvents btn設問判定削除 As System.Windows.Forms.Button
    Friend WithEvents btn設問判定編集 As System.Windows.Forms.Button
    Friend WithEvents btn設問判定新規 As System.Windows.Forms.Button
    Friend WithEvents btn設問設定削除 As System.Windows.Forms.Button
    Friend WithEvents btn設問設定編集 As System.Windows.Forms.Button
    Friend WithEvents btn設問設定新規 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents 閉じる As System.Windows.Forms.Button
    Friend WithEvents list設問判定 As System.Windows.Forms.ListView
    Friend WithEvents list設問設定 As System.Windows.Forms.ListView
    Friend WithEvents btn判定無効 As System.Windows.Forms.Button
    Friend WithEvents txtArg1 As System.Windows.Forms.TextBox
    Friend WithEvents txtArg2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
