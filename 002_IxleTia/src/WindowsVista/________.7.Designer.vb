Namespace WindowsVista
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class キーワードの入力
    Inherits Simulation基準

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtキーワード As System.Windows.Forms.TextBox

    'Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtキーワード = New System.Windows.Forms.TextBox()
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtキーワード
        '
        Me.txtキーワード.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtキーワード.Location = New System.Drawing.Point(203, 305)
        Me.txtキーワード.Name = "txtキーワード"
        Me.txtキーワード.Size = New System.Drawing.Size(279, 12)
        Me.txtキーワード.TabIndex = 2
        '
        'AutoScaleBaseSize
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Controls.Add(Me.txtキーワード)
        Me.Name = "キーワードの入力"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.txtキーワード, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
