' Windows Forms form that builds its controls in the constructor and releases its designer
' component container when disposed.
Partial Public Class ps学習計画
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Private 提出済ロックを無効にする As Boolean = False '何かやむをえない事情があったとき、ロックを一時的にとくか
    Private defaultColor As Drawing.Color = Drawing.Color.FromArgb(224, 224, 224)
    Private selectedColor As Drawing.Color = Color.White

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, and skipped when none were
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still cleans up even if disposing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
