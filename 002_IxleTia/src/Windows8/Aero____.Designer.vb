Namespace Windows8
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Aeroシェイク
    Inherits IxleTia.Simulation基準

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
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
        components = New System.ComponentModel.Container()
        CType(MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        '
        'ウィンドウの最小化
        '
        AutoScaleBaseSize = New Size(5, 12)
        ClientSize = New Size(1016, 608)
        Name = "ウィンドウの最小化"
        Opacity = 0.0R
        CType(MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)

    End Sub

End Class
End Namespace
