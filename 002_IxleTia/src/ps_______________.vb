''' <summary>
''' A dialog for choosing extra log types to download, where 学習ログ always stays ticked.
''' </summary>
Public Class ps複数コースダウンロードアイテム追加
  Private Sub ps複数コースダウンロードアイテム追加_Load(sender As Object, e As System.EventArgs) Handles Me.Load
    Me.Icon = Dalrorio.DalrorioIcon
    DalrorioSettings.AllControls設定(Me, Nothing, False)
  End Sub

  Private Sub ck学習ログ_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ck学習ログ.CheckedChanged
    Dim ck = CType(sender, CheckBox)
    ' Unticking is immediately undone, so 学習ログ is always included.
    If Not ck.Checked Then ck.Checked = True
  End Sub

  ''' <summary>The ticked items besides 学習ログ ("問題ログ", "試験ログ"), as ps管理ツール takes them (追加ダウンロードアイテム).</summary>
  Public ReadOnly Property 追加ダウンロードアイテム As String()
    Get
      ' Substring(2) drops the "ck" prefix, so ck問題ログ yields "問題ログ".
      Return {ck問題ログ, ck試験ログ}.Where(Function(x) x.Checked).Select(Function(x) x.Name.Substring(2)).ToArray
    End Get
  End Property
End Class
