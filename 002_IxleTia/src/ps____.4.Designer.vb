<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ps初期設定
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ps初期設定))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.llbl初期設定リセット = New System.Windows.Forms.LinkLabel()
        Me.ckプレミアムシステムを有効にする = New System.Windows.Forms.CheckBox()
        Me.タイトル = New System.Windows.Forms.Label()
        Me.lbl設定情報_スタッフ = New System.Windows.Forms.Label()
        Me.lblスクールID = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblスクールID)
        Me.Panel2.Controls.Add(Me.lbl設定情報_スタッフ)
        Me.Panel2.Controls.Add(Me.llbl初期設定リセット)
        Me.Panel2.Controls.Add(Me.ckプレミアムシステムを有効にする)
        Me.Panel2.Controls.Add(Me.btnCancel)
        Me.Panel2.Controls.Add(Me.btnOK)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'llbl初期設定リセット
        '
        resources.ApplyResources(Me.llbl初期設定リセット, "llbl初期設定リセット")
        Me.llbl初期設定リセット.Name = "llbl初期設定リセット"
        Me.llbl初期設定リセット.TabStop = True
        '
        'ckプレミアムシステムを有効にする
        '
        resources.ApplyResources(Me.ckプレミアムシステムを有効にする, "ckプレミアムシステムを有効にする")
        Me.ckプレミアムシステムを有効にする.Name = "ckプレミアムシステムを有効にする"
        Me.ckプレミアムシステムを有効にする.UseVisualStyleBackColor = True
        '
        'タイトル
        '
        resources.ApplyResources(Me.タイトル, "タイトル")
        Me.タイトル.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.タイトル.Name = "タイトル"
        '
        'lbl設定情報_スタッフ
        '
        resources.ApplyResources(Me.lbl設定情報_スタッフ, "lbl設定情報_スタッフ")
        Me.lbl設定情報_スタッフ.Name = "lbl設定情報_スタッフ"
        '
        'lblスクールID
        '
        resources.ApplyResources(Me.lblスクールID, "lblスクールID")
        Me.lblスクールID.Name = "lblスクールID"
        '
        'ps初期設定
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.タイトル)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ps初期設定"
        Me.ShowInTaskbar = False
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents タイトル As System.Windows.Forms.Label
    Friend WithEvents ckプレミアムシステムを有効にする As System.Windows.Forms.CheckBox
    Friend WithEvents llbl初期設定リセット As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl設定情報_スタッフ As Label
    Friend WithEvents lblスクールID As Label
End Class
