Namespace Windows11
Partial Class スタートにピン留め
    Inherits IxleTia.Simulation基準

    Friend WithEvents txtアプリ名 As System.Windows.Forms.TextBox
    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(アプリの検索))
        Me.txtアプリ名 = New System.Windows.Forms.TextBox()
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPictureBox
        '
        Me.MainPictureBox.BackgroundImage = CType(resources.GetObject("MainPictureBox.BackgroundImage"), System.Drawing.Image)
        Me.MainPictureBox.Size = New System.Drawing.Size(1280, 768)
        '
        'txtアプリ名
        '
        Me.txtアプリ名.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtアプリ名.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtアプリ名.Location = New System.Drawing.Point(318, 81)
        Me.txtアプリ名.Name = "txtアプリ名"
        Me.txtアプリ名.Size = New System.Drawing.Size(668, 19)
        Me.txtアプリ名.TabIndex = 0
        Me.txtアプリ名.Visible = False
        '
        'スタートにピン留め
        '
        Me.ClientSize = New System.Drawing.Size(1280, 768)
        Me.Controls.Add(Me.txtアプリ名)
        Me.Name = "アプリの検索"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.txtアプリ名, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
