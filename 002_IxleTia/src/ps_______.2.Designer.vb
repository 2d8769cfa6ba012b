<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ps任意メール送信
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ps任意メール送信))
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.txtBody = New System.Windows.Forms.TextBox()
        Me.btn送信 = New System.Windows.Forms.Button()
        Me.btn宛先 = New System.Windows.Forms.Button()
        Me.lbl宛先が指定されていません = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtSubject
        '
        resources.ApplyResources(Me.txtSubject, "txtSubject")
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.TabStop = False
        '
        'txtBody
        '
        resources.ApplyResources(Me.txtBody, "txtBody")
        Me.txtBody.Name = "txtBody"
        Me.txtBody.TabStop = False
        '
        'btn送信
        '
        resources.ApplyResources(Me.btn送信, "btn送信")
        Me.btn送信.BackColor = System.Drawing.Color.White
        Me.btn送信.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn送信.Name = "btn送信"
        Me.btn送信.TabStop = False
        Me.btn送信.UseVisualStyleBackColor = True
        '
        'btn宛先
        '
        resources.ApplyResources(Me.btn宛先, "btn宛先")
        Me.btn宛先.Name = "btn宛先"
        Me.btn宛先.UseVisualStyleBackColor = True
        '
        'lbl宛先が指定されていません
        '
        resources.ApplyResources(Me.lbl宛先が指定されていません, "lbl宛先が指定されていません")
        Me.lbl宛先が指定されていません.Name = "lbl宛先が指定されていません"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'ps任意メール送信
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl宛先が指定されていません)
        Me.Controls.Add(Me.btn宛先)
        Me.Controls.Add(Me.btn送信)
        Me.Controls.Add(Me.txtBody)
        Me.Controls.Add(Me.txtSubject)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ps任意メール送信"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSubject As TextBox
    Friend WithEvents txtBody As TextBox
    Friend WithEvents btn送信 As Button
    Friend WithEvents btn宛先 As System.Windows.Forms.Button
    Friend WithEvents lbl宛先が指定されていません As Label
    Friend WithEvents Label1 As Label
End Class
