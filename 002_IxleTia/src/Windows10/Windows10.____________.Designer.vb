Namespace Windows10
Partial Public Class リーディングリストを削除
    Inherits Simulation基準

#Region " IDisposable Support "
    'Dispose はコンポーネントの一覧をクリーンアップするために、 
    'Form によってオーバーライドされます。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        'Windows フォーム デザイナが必要です。
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
#End Region

    'Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更します。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPictureBox
        '
        Me.MainPictureBox.Size = New System.Drawing.Size(5237, 598)
        Me.MainPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        '
        'リーディングリストを削除
        '
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Name = "リーディングリストを削除"
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MainPanel As System.Windows.Forms.Panel

End Class
End Namespace
