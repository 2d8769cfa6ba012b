<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ライセンス購入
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
        Me.lblメッセージ = New System.Windows.Forms.Label()
        Me.llblライセンス購入 = New System.Windows.Forms.LinkLabel()
        Me.llblライセンス購入済 = New System.Windows.Forms.LinkLabel()
        Me.btn閉じる = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblメッセージ
        '
        Me.lblメッセージ.AutoSize = True
        Me.lblメッセージ.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblメッセージ.Location = New System.Drawing.Point(12, 9)
        Me.lblメッセージ.Name = "lblメッセージ"
        Me.lblメッセージ.Size = New System.Drawing.Size(425, 16)
        Me.lblメッセージ.TabIndex = 0
        Me.lblメッセージ.Text = "この科目を利用するには、ライセンスを購入する必要があります"
        '
        'llblライセンス購入
        '
        Me.llblライセンス購入.AutoSize = True
        Me.llblライセンス購入.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.llblライセンス購入.Location = New System.Drawing.Point(12, 38)
        Me.llblライセンス購入.Name = "llblライセンス購入"
        Me.llblライセンス購入.Size = New System.Drawing.Size(148, 16)
        Me.llblライセンス購入.TabIndex = 1
        Me.llblライセンス購入.TabStop = True
        Me.llblライセンス購入.Text = "ライセンスを購入する"
        '
        'llblライセンス購入済
        '
        Me.llblライセンス購入済.AutoSize = True
        Me.llblライセンス購入済.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.llblライセンス購入済.Location = New System.Drawing.Point(12, 70)
        Me.llblライセンス購入済.Name = "llblライセンス購入済"
        Me.llblライセンス購入済.Size = New System.Drawing.Size(355, 16)
        Me.llblライセンス購入済.TabIndex = 2
        Me.llblライセンス購入済.TabStop = True
        Me.llblライセンス購入済.Text = "既にライセンスを購入済なのでライセンス認証に進む"
        '
        'btn閉じる
        '
        Me.btn閉じる.BackColor = System.Drawing.SystemColors.Control
        Me.btn閉じる.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btn閉じる.ForeColor = System.Drawing.Color.Black
        Me.btn閉じる.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn閉じる.Location = New System.Drawing.Point(15, 224)
        Me.btn閉じる.Name = "btn閉じる"
        Me.btn閉じる.Size = New System.Drawing.Size(72, 32)
        Me.btn閉じる.TabIndex = 3
        Me.btn閉じる.Text = "閉じる"
        Me.btn閉じる.UseVisualStyleBackColor = False
        '
        'ライセンス購入
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 268)
        Me.Controls.Add(Me.btn閉じる)
        Me.Controls.Add(Me.llblライセンス購入済)
        Me.Controls.Add(Me.llblライセンス購入)
        Me.Controls.Add(Me.lblメッセージ)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ライセンス購入"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ライセンス購入"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblメッセージ As Label
    Friend WithEvents llblライセンス購入 As LinkLabel
    Friend WithEvents llblライセンス購入済 As LinkLabel
    Friend WithEvents btn閉じる As Button
End Class
