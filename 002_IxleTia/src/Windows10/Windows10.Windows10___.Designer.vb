Namespace Windows10
Partial Public Class Windows10の終了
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
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        CType(MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Word終了
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Name = "Word終了"
        Me.ShowInTaskbar = False
        CType(MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
