Namespace WindowsVista
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 簡易検索ボックスの利用
    Inherits Simulation基準

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(簡易検索ボックスの利用))
        Me.キーワード = New System.Windows.Forms.TextBox()
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPictureBox
        '
        Me.MainPictureBox.Image = CType(resources.GetObject("MainPictureBox.Image"), System.Drawing.Image)
        '
        'キーワード
        '
        Me.キーワード.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.キーワード.Location = New System.Drawing.Point(781, 39)
        Me.キーワード.Name = "キーワード"
        Me.キーワード.Size = New System.Drawing.Size(190, 12)
        Me.キーワード.TabIndex = 2
        Me.キーワード.Visible = False
        '
        '簡易検索ボックスの利用
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Controls.Add(Me.キーワード)
        Me.Name = "簡易検索ボックスの利用"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.キーワード, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents キーワード As System.Windows.Forms.TextBox
End Class
End Namespace
