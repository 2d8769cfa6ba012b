<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_切り離しボタン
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_切り離しボタン))
        Me.ボタンパネル = New System.Windows.Forms.Panel()
        Me.タスクバーを表示 = New System.Windows.Forms.CheckBox()
        Me.復元最小化 = New System.Windows.Forms.PictureBox()
        Me.関連 = New System.Windows.Forms.Button()
        Me.ふせん = New System.Windows.Forms.CheckBox()
        Me.終了 = New System.Windows.Forms.Button()
        Me.次 = New System.Windows.Forms.Button()
        Me.ジャンプ = New System.Windows.Forms.Button()
        Me.解説 = New System.Windows.Forms.Button()
        Me.リセット = New System.Windows.Forms.Button()
        Me.次へ = New System.Windows.Forms.Button()
        Me.前 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ボタンパネル.SuspendLayout()
        CType(Me.復元最小化, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ボタンパネル
        '
        Me.ボタンパネル.Controls.Add(Me.タスクバーを表示)
        Me.ボタンパネル.Controls.Add(Me.復元最小化)
        Me.ボタンパネル.Controls.Add(Me.関連)
        Me.ボタンパネル.Controls.Add(Me.ふせん)
        Me.ボタンパネル.Controls.Add(Me.終了)
        Me.ボタンパネル.Controls.Add(Me.次)
        Me.ボタンパネル.Controls.Add(Me.ジャンプ)
        Me.ボタンパネル.Controls.Add(Me.解説)
        Me.ボタンパネル.Controls.Add(Me.リセット)
        Me.ボタンパネル.Controls.Add(Me.次へ)
        Me.ボタンパネル.Controls.Add(Me.前)
        resources.ApplyResources(Me.ボタンパネル, "ボタンパネル")
        Me.ボタンパネル.Name = "ボタンパネル"
        '
        'タスクバーを表示
        '
        resources.ApplyResources(Me.タスクバーを表示, "タスクバーを表示")
        Me.タスクバーを表示.ForeColor = System.Drawing.Color.White
        Me.タスクバーを表示.Name = "タスクバーを表示"
        '
        '復元最小化
        '
        resources.ApplyResources(Me.復元最小化, "復元最小化")
        Me.復元最小化.Name = "復元最小化"
        Me.復元最小化.TabStop = False
        Me.ToolTip1.SetToolTip(Me.復元最小化, resources.GetString("復元最小化.ToolTip"))
        '
        '関連
        '
        Me.関連.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.関連, "関連")
        Me.関連.Name = "関連"
        Me.関連.TabStop = False
        Me.関連.UseVisualStyleBackColor = False
        '
        'ふせん
        '
        resources.ApplyResources(Me.ふせん, "ふせん")
        Me.ふせん.ForeColor = System.Drawing.Color.White
        Me.ふせん.Name = "ふせん"
        '
        '終了
        '
        Me.終了.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.終了, "終了")
        Me.終了.Name = "終了"
        Me.終了.TabStop = False
        Me.終了.UseVisualStyleBackColor = False
        '
        '次
        '
        Me.次.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.次, "次")
        Me.次.Name = "次"
        Me.次.TabStop = False
        Me.次.UseVisualStyleBackColor = False
        '
        'ジャンプ
        '
        Me.ジャンプ.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.ジャンプ, "ジャンプ")
        Me.ジャンプ.Name = "ジャンプ"
        Me.ジャンプ.TabStop = False
        Me.ジャンプ.UseVisualStyleBackColor = False
        '
        '解説
        '
        Me.解説.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.解説, "解説")
        Me.解説.Name = "解説"
        Me.解説.TabStop = False
        Me.解説.UseVisualStyleBackColor = False
        '
        'リセット
        '
        Me.リセット.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.リセット, "リセット")
        Me.リセット.Name = "リセット"
        Me.リセット.TabStop = False
        Me.リセット.UseVisualStyleBackColor = False
        '
        '次へ
        '
        Me.次へ.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.次へ, "次へ")
        Me.次へ.Name = "次へ"
        Me.次へ.TabStop = False
        Me.次へ.UseVisualStyleBackColor = False
        '
        '前
        '
        Me.前.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.前, "前")
        Me.前.Name = "前"
        Me.前.TabStop = False
        Me.前.UseVisualStyleBackColor = False
        '
        'frm_切り離しボタン
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ControlBox = False
        Me.Controls.Add(Me.ボタンパネル)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_切り離しボタン"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.ボタンパネル.ResumeLayout(False)
        CType(Me.復元最小化, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ボタンパネル As System.Windows.Forms.Panel
    Friend WithEvents 関連 As System.Windows.Forms.Button
    Friend WithEvents 終了 As System.Windows.Forms.Button
    Friend WithEvents 次 As System.Windows.Forms.Button
    Friend WithEvents ジャンプ As System.Windows.Forms.Button
    Friend WithEvents 解説 As System.Windows.Forms.Button
    Friend WithEvents リセット As System.Windows.Forms.Button
    Friend WithEvents 次へ As System.Windows.Forms.Button
    Friend WithEvents 前 As System.Windows.Forms.Button
    Friend WithEvents 復元最小化 As System.Windows.Forms.PictureBox
    Friend WithEvents ふせん As System.Windows.Forms.CheckBox
    Friend WithEvents タスクバーを表示 As System.Windows.Forms.CheckBox
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
