<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 解説印刷の設定
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(解説印刷の設定))
        Me.OK = New System.Windows.Forms.Button()
        Me.閉じる = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbふせんの付いた問題 = New System.Windows.Forms.RadioButton()
        Me.rbすべての問題 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rb指定する = New System.Windows.Forms.RadioButton()
        Me.rbすべてのコンテンツ = New System.Windows.Forms.RadioButton()
        Me.cklコンテンツリスト = New System.Windows.Forms.CheckedListBox()
        Me.GroupBox1.SuspendLayout
        Me.GroupBox2.SuspendLayout
        Me.SuspendLayout
        '
        'OK
        '
        resources.ApplyResources(Me.OK, "OK")
        Me.OK.Name = "OK"
        Me.OK.UseVisualStyleBackColor = true
        '
        '閉じる
        '
        resources.ApplyResources(Me.閉じる, "閉じる")
        Me.閉じる.Name = "閉じる"
        Me.閉じる.UseVisualStyleBackColor = true
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbふせんの付いた問題)
        Me.GroupBox1.Controls.Add(Me.rbすべての問題)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = false
        '
        'rbふせんの付いた問題
        '
        resources.ApplyResources(Me.rbふせんの付いた問題, "rbふせんの付いた問題")
        Me.rbふせんの付いた問題.Name = "rbふせんの付いた問題"
        Me.rbふせんの付いた問題.UseVisualStyleBackColor = true
        '
        'rbすべての問題
        '
        resources.ApplyResources(Me.rbすべての問題, "rbすべての問題")
        Me.rbすべての問題.Checked = true
        Me.rbすべての問題.Name = "rbすべての問題"
        Me.rbすべての問題.TabStop = true
        Me.rbすべての問題.UseVisualStyleBackColor = true
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cklコンテンツリスト)
        Me.GroupBox2.Controls.Add(Me.rb指定する)
        Me.GroupBox2.Controls.Add(Me.rbすべてのコンテンツ)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = false
        '
        'rb指定する
        '
        resources.ApplyResources(Me.rb指定する, "rb指定する")
        Me.rb指定する.Name = "rb指定する"
        Me.rb指定する.UseVisualStyleBackColor = true
        '
        'rbすべてのコンテンツ
        '
        resources.ApplyResources(Me.rbすべてのコンテンツ, "rbすべてのコンテンツ")
        Me.rbすべてのコンテンツ.Checked = true
        Me.rbすべてのコンテンツ.Name = "rbすべてのコンテンツ"
        Me.rbすべてのコンテンツ.TabStop = true
        Me.rbすべてのコンテンツ.UseVisualStyleBackColor = true
        '
        'cklコンテンツリスト
        '
        Me.cklコンテンツリスト.CheckOnClick = true
        Me.cklコンテンツリスト.FormattingEnabled = true
        resources.ApplyResources(Me.cklコンテンツリスト, "cklコンテンツリスト")
        Me.cklコンテンツリスト.Name = "cklコンテンツリスト"
        '
        '解説印刷の設定
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.閉じる)
        Me.Controls.Add(Me.OK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "解説印刷の設定"
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents 閉じる As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbふせんの付いた問題 As System.Windows.Forms.RadioButton
    Friend WithEvents rbすべての問題 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rb指定する As System.Windows.Forms.RadioButton
    Friend WithEvents rbすべてのコンテンツ As System.Windows.Forms.RadioButton
    Friend WithEvents cklコンテンツリスト As System.Windows.Forms.CheckedListBox
End Class
