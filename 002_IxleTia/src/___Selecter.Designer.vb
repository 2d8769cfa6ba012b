<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class リストSelecter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(リストSelecter))
        Me.listリスト = New System.Windows.Forms.ListView()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.Option2_Button = New System.Windows.Forms.Button()
        Me.Option1_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OptionEx_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'listリスト
        '
        resources.ApplyResources(Me.listリスト, "listリスト")
        Me.listリスト.FullRowSelect = True
        Me.listリスト.GridLines = True
        Me.listリスト.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listリスト.HideSelection = False
        Me.listリスト.Name = "listリスト"
        Me.listリスト.UseCompatibleStateImageBehavior = False
        Me.listリスト.View = System.Windows.Forms.View.Details
        '
        'lblMsg
        '
        resources.ApplyResources(Me.lblMsg, "lblMsg")
        Me.lblMsg.Name = "lblMsg"
        '
        'Option2_Button
        '
        resources.ApplyResources(Me.Option2_Button, "Option2_Button")
        Me.Option2_Button.DialogResult = System.Windows.Forms.DialogResult.Ignore
        Me.Option2_Button.Name = "Option2_Button"
        '
        'Option1_Button
        '
        resources.ApplyResources(Me.Option1_Button, "Option1_Button")
        Me.Option1_Button.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.Option1_Button.Name = "Option1_Button"
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.Name = "OK_Button"
        '
        'Cancel_Button
        '
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Name = "Cancel_Button"
        '
        'OptionEx_Button
        '
        resources.ApplyResources(Me.OptionEx_Button, "OptionEx_Button")
        Me.OptionEx_Button.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.OptionEx_Button.Name = "OptionEx_Button"
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.OptionEx_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Option1_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Option2_Button, 2, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblMsg)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TableLayoutPanel1)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'リストSelecter
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.listリスト)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "リストSelecter"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents listリスト As System.Windows.Forms.ListView
    Public WithEvents lblMsg As System.Windows.Forms.Label
    Public WithEvents Option2_Button As System.Windows.Forms.Button
    Public WithEvents Option1_Button As System.Windows.Forms.Button
    Public WithEvents OK_Button As System.Windows.Forms.Button
    Public WithEvents Cancel_Button As System.Windows.Forms.Button
    Public WithEvents OptionEx_Button As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As Windows.Forms.Panel
    Friend WithEvents Panel2 As Windows.Forms.Panel
End Class
