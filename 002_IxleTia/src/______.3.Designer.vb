<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 一括処理設定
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
        Me.lvアイテム = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ckアップデートしない = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblデモのアップデート注記 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lvアイテム
        '
        Me.lvアイテム.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvアイテム.FullRowSelect = True
        Me.lvアイテム.GridLines = True
        Me.lvアイテム.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvアイテム.HideSelection = False
        Me.lvアイテム.Location = New System.Drawing.Point(12, 28)
        Me.lvアイテム.Name = "lvアイテム"
        Me.lvアイテム.Size = New System.Drawing.Size(260, 169)
        Me.lvアイテム.TabIndex = 0
        Me.lvアイテム.UseCompatibleStateImageBehavior = False
        Me.lvアイテム.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "対象"
        Me.ColumnHeader1.Width = 230
        '
        'ckアップデートしない
        '
        Me.ckアップデートしない.AutoSize = True
        Me.ckアップデートしない.Location = New System.Drawing.Point(12, 203)
        Me.ckアップデートしない.Name = "ckアップデートしない"
        Me.ckアップデートしない.Size = New System.Drawing.Size(106, 16)
        Me.ckアップデートしない.TabIndex = 2
        Me.ckアップデートしない.Text = "アップデートしない"
        Me.ckアップデートしない.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(12, 249)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(93, 249)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(241, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "処理するアイテムを指定してください（複数選択可）"
        '
        'lblデモのアップデート注記
        '
        Me.lblデモのアップデート注記.AutoSize = True
        Me.lblデモのアップデート注記.Location = New System.Drawing.Point(10, 227)
        Me.lblデモのアップデート注記.Name = "lblデモのアップデート注記"
        Me.lblデモのアップデート注記.Size = New System.Drawing.Size(209, 12)
        Me.lblデモのアップデート注記.TabIndex = 6
        Me.lblデモのアップデート注記.Text = "※デモはクラウドなのでアップデートの対象外"
        '
        '一括処理設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 279)
        Me.Controls.Add(Me.lblデモのアップデート注記)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.ckアップデートしない)
        Me.Controls.Add(Me.lvアイテム)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "一括処理設定"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "一括処理設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvアイテム As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ckアップデートしない As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblデモのアップデート注記 As System.Windows.Forms.Label
End Class
