Namespace Excel2016
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class オンラインテンプレート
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(オンラインテンプレート))
        Me.キーワード = New System.Windows.Forms.TextBox()
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPictureBox
        '
        resources.ApplyResources(Me.MainPictureBox, "MainPictureBox")
        '
        'キーワード
        '
        resources.ApplyResources(Me.キーワード, "キーワード")
        Me.キーワード.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.キーワード.ForeColor = System.Drawing.Color.Gray
        Me.キーワード.Name = "キーワード"
        '
        '$this
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.キーワード)
        Me.Name = "オンラインテンプレート"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.キーワード, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents キーワード As TextBox
End Class
End Namespace
