<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 実行速度測定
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
        Me.ck実行速度測定有効 = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.llbl出力先 = New System.Windows.Forms.LinkLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ck実行速度測定有効
        '
        Me.ck実行速度測定有効.AutoSize = True
        Me.ck実行速度測定有効.Location = New System.Drawing.Point(12, 12)
        Me.ck実行速度測定有効.Name = "ck実行速度測定有効"
        Me.ck実行速度測定有効.Size = New System.Drawing.Size(120, 16)
        Me.ck実行速度測定有効.TabIndex = 0
        Me.ck実行速度測定有効.Text = "実行速度測定有効"
        Me.ck実行速度測定有効.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(12, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'llbl出力先
        '
        Me.llbl出力先.AutoSize = True
        Me.llbl出力先.Location = New System.Drawing.Point(12, 31)
        Me.llbl出力先.Name = "llbl出力先"
        Me.llbl出力先.Size = New System.Drawing.Size(138, 12)
        Me.llbl出力先.TabIndex = 4
        Me.llbl出力先.TabStop = True
        Me.llbl出力先.Text = "出力先：指定されていません"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 58)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(467, 32)
        Me.Panel1.TabIndex = 5
        '
        '実行速度測定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(467, 90)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.llbl出力先)
        Me.Controls.Add(Me.ck実行速度測定有効)
        Me.Name = "実行速度測定"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "実行速度測定"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ck実行速度測定有効 As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents llbl出力先 As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
