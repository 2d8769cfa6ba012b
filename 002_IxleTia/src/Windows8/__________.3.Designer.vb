Namespace Windows8
Partial Class スタートページの設定

#Region "Finalize Form"
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
#End Region
#Region "Windows Form Designer generated code"
    Private components As System.ComponentModel.IContainer

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        CType(MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        '
        'Word終了
        '
        AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        ClientSize = New System.Drawing.Size(1016, 608)
        Name = "Word終了"
        ShowInTaskbar = False
        CType(MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)

    End Sub
#End Region

End Class
End Namespace
