Namespace Word2007

    Partial Class Word起動

        'Form は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
            CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'Word起動
            '
            Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
            Me.ClientSize = New System.Drawing.Size(1016, 608)
            Me.Name = "Word起動"
            Me.ShowInTaskbar = False
            CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

    End Class

    Partial Class クイック印刷

        'Form は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
            CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'クイック印刷
            '
            Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
            Me.ClientSize = New System.Drawing.Size(1016, 608)
            Me.Name = "クイック印刷"
            CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

    End Class

    Partial Class 印刷

        Friend WithEvents ctrl部数 As System.Windows.Forms.NumericUpDown

        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        Private components As System.ComponentModel.IContainer

        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(印刷))
            Me.ctrl部数 = New System.Windows.Forms.NumericUpDown()
            CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.ctrl部数, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'MainPictureBox
            '
            Me.MainPictureBox.Image = CType(resources.GetObject("MainPictureBox.Image"), System.Drawing.Image)
            '
            'ctrl部数
            '
            Me.ctrl部数.Location = New System.Drawing.Point(549, 284)
            Me.ctrl部数.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
            Me.ctrl部数.Name = "ctrl部数"
            Me.ctrl部数.Size = New System.Drawing.Size(78, 19)
            Me.ctrl部数.TabIndex = 2
            Me.ctrl部数.Value = New Decimal(New Integer() {1, 0, 0, 0})
            Me.ctrl部数.Visible = False
            '
            '印刷
            '
            Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
            Me.ClientSize = New System.Drawing.Size(1016, 608)
            Me.Controls.Add(Me.ctrl部数)
            Me.Name = "印刷"
            Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
            Me.Controls.SetChildIndex(Me.ctrl部数, 0)
            CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.ctrl部数, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

    End Class

End Namespace
