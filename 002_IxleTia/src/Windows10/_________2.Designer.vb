Namespace Windows10
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class グループ名を付ける2
    Inherits IxleTia.Simulation基準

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(グループ名を付ける2))
        Me.txtアプリ名 = New System.Windows.Forms.TextBox()
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPictureBox
        '
        Me.MainPictureBox.BackgroundImage = CType(resources.GetObject("MainPictureBox.BackgroundImage"), System.Drawing.Image)
        '
        'txtアプリ名
        '
        Me.txtアプリ名.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtアプリ名.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtアプリ名.Location = New System.Drawing.Point(319, 128)
        Me.txtアプリ名.Name = "txtアプリ名"
        Me.txtアプリ名.Size = New System.Drawing.Size(245, 14)
        Me.txtアプリ名.TabIndex = 0
        Me.txtアプリ名.Visible = False
        '
        'グループ名を付ける
        '
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Controls.Add(Me.txtアプリ名)
        Me.Name = "グループ名を付ける2"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.txtアプリ名, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtアプリ名 As System.Windows.Forms.TextBox
End Class
End Namespace
