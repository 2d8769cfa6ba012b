<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ActivateFormWelcome
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ActivateFormWelcome))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.タイトル = New System.Windows.Forms.Label()
        Me.次へ = New System.Windows.Forms.Button()
        Me.中断 = New System.Windows.Forms.Button()
        Me.ck表示しない = New System.Windows.Forms.CheckBox()
        Me.lblオフラインmsg = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.TabStop = False
        '
        'タイトル
        '
        resources.ApplyResources(Me.タイトル, "タイトル")
        Me.タイトル.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.タイトル.Name = "タイトル"
        '
        '次へ
        '
        Me.次へ.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.次へ, "次へ")
        Me.次へ.ForeColor = System.Drawing.Color.Black
        Me.次へ.Name = "次へ"
        Me.次へ.UseVisualStyleBackColor = False
        '
        '中断
        '
        Me.中断.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.中断, "中断")
        Me.中断.ForeColor = System.Drawing.Color.Black
        Me.中断.Name = "中断"
        Me.中断.UseVisualStyleBackColor = False
        '
        'ck表示しない
        '
        resources.ApplyResources(Me.ck表示しない, "ck表示しない")
        Me.ck表示しない.Name = "ck表示しない"
        Me.ck表示しない.TabStop = False
        Me.ck表示しない.UseVisualStyleBackColor = True
        '
        'lblオフラインmsg
        '
        resources.ApplyResources(Me.lblオフラインmsg, "lblオフラインmsg")
        Me.lblオフラインmsg.Name = "lblオフラインmsg"
        '
        'ActivateFormWelcome
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ControlBox = False
        Me.Controls.Add(Me.lblオフラインmsg)
        Me.Controls.Add(Me.ck表示しない)
        Me.Controls.Add(Me.中断)
        Me.Controls.Add(Me.次へ)
        Me.Controls.Add(Me.タイトル)
        Me.Controls.Add(Me.TextBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ActivateFormWelcome"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents 中断 As System.Windows.Forms.Button
    Friend WithEvents 次へ As System.Windows.Forms.Button
    Friend WithEvents ck表示しない As System.Windows.Forms.CheckBox
    Friend WithEvents lblオフラインmsg As System.Windows.Forms.Label
    Friend WithEvents タイトル As System.Windows.Forms.Label
End Class
