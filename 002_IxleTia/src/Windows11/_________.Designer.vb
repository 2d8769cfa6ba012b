Namespace Windows11
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 閲覧データのクリア
    Inherits Simulation基準

    'Overrides は、コンポーネント一覧をクリーンアップするために、dispose を上書きします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cmb時間の範囲 As System.Windows.Forms.ComboBox

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(閲覧データのクリア))
        Me.cmb時間の範囲 = New System.Windows.Forms.ComboBox()
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPictureBox
        '
        Me.MainPictureBox.BackgroundImage = CType(resources.GetObject("MainPictureBox.BackgroundImage"), System.Drawing.Image)
        Me.MainPictureBox.Size = New System.Drawing.Size(1280, 768)
        '
        'cmb時間の範囲
        '
        Me.cmb時間の範囲.FormattingEnabled = True
        Me.cmb時間の範囲.Items.AddRange(New Object() {"過去1時間", "過去24時間", "過去1週間", "過去4週間", "すべての期間"})
        Me.cmb時間の範囲.Location = New System.Drawing.Point(464, 224)
        Me.cmb時間の範囲.Name = "cmb時間の範囲"
        Me.cmb時間の範囲.Size = New System.Drawing.Size(334, 20)
        Me.cmb時間の範囲.TabIndex = 2
        Me.cmb時間の範囲.Text = "過去1時間"
        Me.cmb時間の範囲.Visible = False
        '
        '閲覧データのクリア
        '
        Me.ClientSize = New System.Drawing.Size(1280, 768)
        Me.Controls.Add(Me.cmb時間の範囲)
        Me.KeyPreview = True
        Me.Name = "閲覧データのクリア"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.cmb時間の範囲, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
