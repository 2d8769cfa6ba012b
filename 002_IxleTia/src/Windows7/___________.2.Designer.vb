Namespace Windows7
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ドラッグアンドドロップ
    Inherits Simulation基準

    'Form は dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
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
        Me.ListBoxFrom = New System.Windows.Forms.ListBox
        Me.ListBoxTo = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPictureBox
        '
        '
        'ListBoxFrom
        '
        Me.ListBoxFrom.FormattingEnabled = True
        Me.ListBoxFrom.ItemHeight = 12
        Me.ListBoxFrom.Location = New System.Drawing.Point(302, 223)
        Me.ListBoxFrom.Name = "ListBoxFrom"
        Me.ListBoxFrom.Size = New System.Drawing.Size(180, 148)
        Me.ListBoxFrom.TabIndex = 2
        '
        'ListBoxTo
        '
        Me.ListBoxTo.AllowDrop = True
        Me.ListBoxTo.FormattingEnabled = True
        Me.ListBoxTo.ItemHeight = 12
        Me.ListBoxTo.Location = New System.Drawing.Point(511, 223)
        Me.ListBoxTo.Name = "ListBoxTo"
        Me.ListBoxTo.Size = New System.Drawing.Size(180, 148)
        Me.ListBoxTo.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(488, 294)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "⇒"
        '
        'ドラッグアンドドロップ
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ListBoxTo)
        Me.Controls.Add(Me.ListBoxFrom)
        Me.Name = "ドラッグアンドドロップ"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.ListBoxFrom, 0)
        Me.Controls.SetChildIndex(Me.ListBoxTo, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListBoxFrom As System.Windows.Forms.ListBox
    Friend WithEvents ListBoxTo As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
End Namespace
