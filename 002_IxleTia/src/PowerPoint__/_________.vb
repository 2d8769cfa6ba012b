' SetupRemove deletes a template file from the roaming AppData "Microsoft\Templates" folder and
' swallows errors. The argument must include its extension, because nothing is appended: "my.potx"
' maps to "%APPDATA%\Microsoft\Templates\my.potx".
Namespace PowerPoint設定
Public Class テンプレートの作成
  Inherits Office設定

  Sub New(ByVal Office構造 As PowerPoint構造)
    MyBase.new(Office構造)
    m_Office設定ID = "テンプレートの作成"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""
    m_ArgmentsPatternSetupRemove = "ByVal テンプレート名_拡張子あり As String"
  End Sub

  Public Overrides Sub SetupRemove(ByVal [Argments] As String)
    Try
      Dim callerArgments As ArrayList = GetArgments(Argments, m_ArgmentsPatternSetupRemove)
      Dim path As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\Templates\" & callerArgments(0)
      If Dir(path) <> "" Then Kill(path)
    Catch ex As Exception
    End Try
  End Sub
End Class
End Namespace
