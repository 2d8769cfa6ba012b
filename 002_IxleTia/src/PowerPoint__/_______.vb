' SetupRemove turns off PowerPoint's grid-line display through App and ignores any error. It reads
' no arguments, since all the patterns are empty.
Namespace PowerPoint設定
Partial Public Class グリッド_表示
  Inherits Office設定

  Sub New(ByVal Office構造 As PowerPoint構造)
    MyBase.new(Office構造)
    m_Office設定ID = "グリッド_表示"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""
    m_ArgmentsPatternSetupRemove = ""
  End Sub

  Public Overrides Sub SetupRemove(ByVal [Argments] As String)
    Try
      App.DisplayGridLines = Microsoft.Office.Core.MsoTriState.msoFalse
    Catch ex As Exception
    End Try
  End Sub
End Class
End Namespace
