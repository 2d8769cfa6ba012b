<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_正解
    Inherits System.Windows.Forms.Form

    'Form は dispose をオーバーライドして、コンポーネント一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents msg As System.Windows.Forms.TextBox
    Friend WithEvents picMaru As System.Windows.Forms.PictureBox
    Public WithEvents 正解コメント As System.Windows.Forms.TextBox

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_正解))
        Me.msg = New System.Windows.Forms.TextBox()
        Me.picMaru = New System.Windows.Forms.PictureBox()
        Me.正解コメント = New System.Windows.Forms.TextBox()
        CType(Me.picMaru, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'msg
        '
        Me.msg.BackColor = System.Drawing.Color.White
        Me.msg.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.msg, "msg")
        Me.msg.Name = "msg"
        Me.msg.ReadOnly = True
        Me.msg.TabStop = False
        '
        'picMaru
        '
        resources.ApplyResources(Me.picMaru, "picMaru")
        Me.picMaru.Name = "picMaru"
        Me.picMaru.TabStop = False
        '
        '正解コメント
        '
        Me.正解コメント.BackColor = System.Drawing.Color.White
        Me.正解コメント.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.正解コメント, "正解コメント")
        Me.正解コメント.Name = "正解コメント"
        Me.正解コメント.ReadOnly = True
        Me.正解コメント.TabStop = False
        '
        'frm_正解
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ControlBox = False
        Me.Controls.Add(Me.正解コメント)
        Me.Controls.Add(Me.msg)
        Me.Controls.Add(Me.picMaru)
        Me.Name = "frm_正解"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        CType(Me.picMaru, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_正解アップ
    Inherits System.Windows.Forms.Form

    'Form は dispose をオーバーライドして、コンポーネント一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents picUe As System.Windows.Forms.PictureBox
    Friend WithEvents msg As System.Windows.Forms.TextBox
    Friend WithEvents picMaru As System.Windows.Forms.PictureBox
    Friend WithEvents アップコメント As System.Windows.Forms.TextBox

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_正解アップ))
        Me.picUe = New System.Windows.Forms.PictureBox()
        Me.msg = New System.Windows.Forms.TextBox()
        Me.picMaru = New System.Windows.Forms.PictureBox()
        Me.アップコメント = New System.Windows.Forms.TextBox()
        CType(Me.picUe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMaru, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picUe
        '
        resources.ApplyResources(Me.picUe, "picUe")
        Me.picUe.Name = "picUe"
        Me.picUe.TabStop = False
        '
        'msg
        '
        Me.msg.BackColor = System.Drawing.Color.White
        Me.msg.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.msg, "msg")
        Me.msg.Name = "msg"
        Me.msg.ReadOnly = True
        Me.msg.TabStop = False
        '
        'picMaru
        '
        resources.ApplyResources(Me.picMaru, "picMaru")
        Me.picMaru.Name = "picMaru"
        Me.picMaru.TabStop = False
        '
        'アップコメント
        '
        Me.アップコメント.BackColor = System.Drawing.Color.White
        Me.アップコメント.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.アップコメント, "アップコメント")
        Me.アップコメント.Name = "アップコメント"
        Me.アップコメント.ReadOnly = True
        Me.アップコメント.TabStop = False
        '
        'frm_正解アップ
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ControlBox = False
        Me.Controls.Add(Me.アップコメント)
        Me.Controls.Add(Me.picMaru)
        Me.Controls.Add(Me.msg)
        Me.Controls.Add(Me.picUe)
        Me.Name = "frm_正解アップ"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        CType(Me.picUe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMaru, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_正解アップSpecial
    Inherits System.Windows.Forms.Form

    'Form は dispose をオーバーライドして、コンポーネント一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents picUe As System.Windows.Forms.PictureBox
    Friend WithEvents picMaru As System.Windows.Forms.PictureBox
    Friend WithEvents アップコメント As System.Windows.Forms.TextBox
    Friend WithEvents msg As System.Windows.Forms.TextBox

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_正解アップSpecial))
        Me.picUe = New System.Windows.Forms.PictureBox()
        Me.picMaru = New System.Windows.Forms.PictureBox()
        Me.アップコメント = New System.Windows.Forms.TextBox()
        Me.msg = New System.Windows.Forms.TextBox()
        CType(Me.picUe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMaru, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picUe
        '
        resources.ApplyResources(Me.picUe, "picUe")
        Me.picUe.Name = "picUe"
        Me.picUe.TabStop = False
        '
        'picMaru
        '
        resources.ApplyResources(Me.picMaru, "picMaru")
        Me.picMaru.Name = "picMaru"
        Me.picMaru.TabStop = False
        '
        'アップコメント
        '
        Me.アップコメント.BackColor = System.Drawing.Color.White
        Me.アップコメント.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.アップコメント, "アップコメント")
        Me.アップコメント.Name = "アップコメント"
        Me.アップコメント.ReadOnly = True
        Me.アップコメント.TabStop = False
        '
        'msg
        '
        Me.msg.BackColor = System.Drawing.Color.White
        Me.msg.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.msg, "msg")
        Me.msg.Name = "msg"
        Me.msg.ReadOnly = True
        Me.msg.TabStop = False
        '
        'frm_正解アップSpecial
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ControlBox = False
        Me.Controls.Add(Me.アップコメント)
        Me.Controls.Add(Me.msg)
        Me.Controls.Add(Me.picMaru)
        Me.Controls.Add(Me.picUe)
        Me.Name = "frm_正解アップSpecial"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        CType(Me.picUe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMaru, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
