Namespace WindowsVista
    Partial Class 署名の登録
        Inherits Simulation基準

        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        Friend WithEvents 署名 As System.Windows.Forms.TextBox

        Private components As System.ComponentModel.IContainer

        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(署名の登録))
            Me.署名 = New System.Windows.Forms.TextBox
            CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'MainPictureBox
            '
            Me.MainPictureBox.Image = CType(resources.GetObject("MainPictureBox.Image"), System.Drawing.Image)
            '
            '署名
            '
            Me.署名.BorderStyle = System.Windows.Forms.BorderStyle.None
            Me.署名.Location = New System.Drawing.Point(416, 395)
            Me.署名.Multiline = True
            Me.署名.Name = "署名"
            Me.署名.Size = New System.Drawing.Size(201, 88)
            Me.署名.TabIndex = 2
            Me.署名.Visible = False
            '
            'Form1
            '
            Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
            Me.ClientSize = New System.Drawing.Size(1016, 608)
            Me.Controls.Add(Me.署名)
            Me.Name = "署名の登録"
            Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
            Me.Controls.SetChildIndex(Me.署名, 0)
            CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

    End Class
End Namespace
