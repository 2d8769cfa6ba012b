<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ジャンプ
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents msgメイン As System.Windows.Forms.Label
    Friend WithEvents myListView As System.Windows.Forms.ListView
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnGO As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lbl問題ありません As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnジャンプ As System.Windows.Forms.Button
    Friend WithEvents btn閉じる As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ジャンプ))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnGO = New System.Windows.Forms.Button()
        Me.msgメイン = New System.Windows.Forms.Label()
        Me.myListView = New System.Windows.Forms.ListView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl問題ありません = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnジャンプ = New System.Windows.Forms.Button()
        Me.btn閉じる = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnClose)
        Me.Panel3.Controls.Add(Me.btnGO)
        Me.Panel3.Controls.Add(Me.msgメイン)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabStop = False
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnGO
        '
        Me.btnGO.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnGO, "btnGO")
        Me.btnGO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnGO.Name = "btnGO"
        Me.btnGO.TabStop = False
        Me.btnGO.UseVisualStyleBackColor = True
        '
        'msgメイン
        '
        resources.ApplyResources(Me.msgメイン, "msgメイン")
        Me.msgメイン.ForeColor = System.Drawing.Color.Navy
        Me.msgメイン.Name = "msgメイン"
        '
        'myListView
        '
        Me.myListView.CheckBoxes = True
        resources.ApplyResources(Me.myListView, "myListView")
        Me.myListView.FullRowSelect = True
        Me.myListView.GridLines = True
        Me.myListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.myListView.MultiSelect = False
        Me.myListView.Name = "myListView"
        Me.myListView.UseCompatibleStateImageBehavior = False
        Me.myListView.View = System.Windows.Forms.View.Details
        '
        'lbl問題ありません
        '
        resources.ApplyResources(Me.lbl問題ありません, "lbl問題ありません")
        Me.lbl問題ありません.Name = "lbl問題ありません"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnジャンプ)
        Me.Panel1.Controls.Add(Me.btn閉じる)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'btnジャンプ
        '
        Me.btnジャンプ.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnジャンプ, "btnジャンプ")
        Me.btnジャンプ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnジャンプ.Name = "btnジャンプ"
        Me.btnジャンプ.TabStop = False
        Me.btnジャンプ.UseVisualStyleBackColor = True
        '
        'btn閉じる
        '
        Me.btn閉じる.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn閉じる, "btn閉じる")
        Me.btn閉じる.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn閉じる.Name = "btn閉じる"
        Me.btn閉じる.TabStop = False
        Me.btn閉じる.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Panel1)
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Off.bmp")
        Me.ImageList1.Images.SetKeyName(1, "On.bmp")
        '
        'frm_ジャンプ
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.lbl問題ありません)
        Me.Controls.Add(Me.myListView)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_ジャンプ"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
