Namespace Windows81
Partial Public Class デスクトップの表示
    Inherits Simulation基準

    Friend WithEvents MainPanel As System.Windows.Forms.Panel

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPictureBox
        '
        Me.MainPictureBox.Size = New System.Drawing.Size(5237, 598)
        Me.MainPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        '
        'デスクトップの表示
        '
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Name = "デスクトップの表示"
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
