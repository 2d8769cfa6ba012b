Namespace Windows7
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class キーワード検索
    Inherits Simulation基準

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(キーワード検索))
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
        Me.キーワード.Location = New System.Drawing.Point(691, 39)
        Me.キーワード.Name = "キーワード"
        Me.キーワード.Size = New System.Drawing.Size(277, 12)
        Me.キーワード.TabIndex = 2
        Me.キーワード.Visible = False
        '
        'AutoScaleBaseSize
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Controls.Add(Me.キーワード)
        Me.Name = "キーワード検索"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.キーワード, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents キーワード As System.Windows.Forms.TextBox
End Class
End Namespace
