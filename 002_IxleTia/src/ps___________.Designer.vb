<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ps利用者情報アップロード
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ps利用者情報アップロード))
        Me.lblアップロードするCSVファイルの場所 = New System.Windows.Forms.Label()
        Me.llblアップロードするCSVファイルを指定する = New System.Windows.Forms.LinkLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.llbl使い方 = New System.Windows.Forms.LinkLabel()
        Me.llblアップロードする = New System.Windows.Forms.LinkLabel()
        Me.llblアップロードログを表示する = New System.Windows.Forms.LinkLabel()
        Me.txt説明 = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblアップロードするCSVファイルの場所
        '
        resources.ApplyResources(Me.lblアップロードするCSVファイルの場所, "lblアップロードするCSVファイルの場所")
        Me.lblアップロードするCSVファイルの場所.Name = "lblアップロードするCSVファイルの場所"
        '
        'llblアップロードするCSVファイルを指定する
        '
        resources.ApplyResources(Me.llblアップロードするCSVファイルを指定する, "llblアップロードするCSVファイルを指定する")
        Me.llblアップロードするCSVファイルを指定する.Name = "llblアップロードするCSVファイルを指定する"
        Me.llblアップロードするCSVファイルを指定する.TabStop = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.llbl使い方)
        Me.Panel1.Controls.Add(Me.llblアップロードする)
        Me.Panel1.Controls.Add(Me.llblアップロードログを表示する)
        Me.Panel1.Controls.Add(Me.llblアップロードするCSVファイルを指定する)
        Me.Panel1.Controls.Add(Me.lblアップロードするCSVファイルの場所)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'llbl使い方
        '
        resources.ApplyResources(Me.llbl使い方, "llbl使い方")
        Me.llbl使い方.Name = "llbl使い方"
        Me.llbl使い方.TabStop = True
        '
        'llblアップロードする
        '
        resources.ApplyResources(Me.llblアップロードする, "llblアップロードする")
        Me.llblアップロードする.Name = "llblアップロードする"
        Me.llblアップロードする.TabStop = True
        '
        'llblアップロードログを表示する
        '
        resources.ApplyResources(Me.llblアップロードログを表示する, "llblアップロードログを表示する")
        Me.llblアップロードログを表示する.Name = "llblアップロードログを表示する"
        Me.llblアップロードログを表示する.TabStop = True
        '
        'txt説明
        '
        resources.ApplyResources(Me.txt説明, "txt説明")
        Me.txt説明.Name = "txt説明"
        Me.txt説明.ReadOnly = True
        Me.txt説明.TabStop = False
        '
        'ps利用者情報アップロード
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txt説明)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ps利用者情報アップロード"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblアップロードするCSVファイルの場所 As Label
    Friend WithEvents llblアップロードするCSVファイルを指定する As LinkLabel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents llblアップロードログを表示する As LinkLabel
    Friend WithEvents txt説明 As TextBox
    Friend WithEvents llblアップロードする As LinkLabel
    Friend WithEvents llbl使い方 As LinkLabel
End Class
