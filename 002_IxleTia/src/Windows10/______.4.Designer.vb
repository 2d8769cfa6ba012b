Namespace Windows10
Partial Class アプリの検索
    Inherits Simulation基準

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If (Not (components) Is Nothing) Then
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtアプリ名 = New System.Windows.Forms.TextBox()
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtアプリ名
        '
        Me.txtアプリ名.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtアプリ名.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtアプリ名.Location = New System.Drawing.Point(59, 584)
        Me.txtアプリ名.Name = "txtアプリ名"
        Me.txtアプリ名.Size = New System.Drawing.Size(293, 19)
        Me.txtアプリ名.TabIndex = 0
        Me.txtアプリ名.Visible = False
        '
        'アプリの検索
        '
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Controls.Add(Me.txtアプリ名)
        Me.Name = "アプリの検索"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.txtアプリ名, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtアプリ名 As System.Windows.Forms.TextBox
End Class
End Namespace
