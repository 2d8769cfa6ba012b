Namespace Windows8
Partial Class スタート画面の表示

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
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(スタート画面の表示))
        CType(MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        '
        'MainPictureBox
        '
        MainPictureBox.Image = CType(resources.GetObject("MainPictureBox.Image"), System.Drawing.Image)
        MainPictureBox.Size = New System.Drawing.Size(5237, 598)
        MainPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        '
        'アプリの起動
        '
        AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        AutoScroll = True
        AutoSize = True
        ClientSize = New System.Drawing.Size(1016, 608)
        Name = "アプリの起動"
        CType(MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()

    End Sub
#End Region

End Class
End Namespace
