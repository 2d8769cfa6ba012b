Namespace Windows11
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 垂直タブバーの表示
    Inherits Simulation基準

    'Overrides は、コンポーネント一覧をクリーンアップするために、dispose を上書きします。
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

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPictureBox
        '
        Me.MainPictureBox.Size = New System.Drawing.Size(1280, 768)
        '
        '垂直タブバーの表示
        '
        Me.ClientSize = New System.Drawing.Size(1280, 768)
        Me.Name = "Webページをタスクバーにピン留め"
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
