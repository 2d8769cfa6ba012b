Namespace Windows7
	Partial Class ブラウザ終了
		Private components As System.ComponentModel.IContainer

		Protected Overrides Sub Dispose(ByVal disposing As Boolean)
			If disposing Then
				If Not (components Is Nothing) Then
					components.Dispose()
				End If
			End If
			MyBase.Dispose(disposing)
		End Sub

		<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
			CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
			Me.SuspendLayout()
			Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
			Me.ClientSize = New System.Drawing.Size(1016, 608)
			Me.Name = "Word終了"
			Me.ShowInTaskbar = False
			CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)
		End Sub
	End Class
End Namespace
