' SetupRemove asks CommonCode.すべてのプロセス終了 to end processes named WINWORD, which is Word's
' executable, and ignores any error. No arguments are parsed.
Namespace PowerPoint設定
Public Class Word文書にエクスポート
  Inherits Office設定

  Sub New(ByVal Office構造 As PowerPoint構造)
    MyBase.new(Office構造)
    m_Office設定ID = "Word文書にエクスポート"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""
    m_ArgmentsPatternSetupRemove = ""
  End Sub

  Public Overrides Sub SetupRemove(ByVal [Argments] As String)
    Try
      CommonCode.すべてのプロセス終了("WINWORD", "")
    Catch ex As Exception
    End Try
  End Sub
End Class
End Namespace
