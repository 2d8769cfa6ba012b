' SetupRemove deletes one named file from the "Office のカスタム テンプレート" folder under Documents. Dir
' returns an empty string when nothing matches, so Kill runs only when the file is there. Errors
' are swallowed.
Namespace PowerPoint設定
Public Class Officeのカスタムテンプレートをクリア
  Inherits Office設定

  Sub New(ByVal Office構造 As Office構造)
    MyBase.new(Office構造)
    m_Office設定ID = "Officeのカスタムテンプレートをクリア"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""
    m_ArgmentsPatternSetupRemove = "ByVal ファイル名 As String"
    m_備考 = ""
  End Sub

  Public Overrides Sub SetupRemove(ByVal [Argments] As String)
    Try
      Dim callerArgments As ArrayList = GetArgments([Argments], m_ArgmentsPatternSetupRemove)
      Dim path As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Office のカスタム テンプレート\" & callerArgments(0)
      If Dir(path) <> "" Then Kill(path)
    Catch ex As Exception
    End Try
  End Sub


End Class
End Namespace
