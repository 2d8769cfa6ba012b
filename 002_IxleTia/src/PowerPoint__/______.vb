' Each of the two classes deletes one user theme file in SetupRemove, and their Setup and Remove
' do nothing. Both look under the roaming AppData "Microsoft\Templates\Document Themes" folder.
' ユーザーテンプレート_フォント removes the file from Theme Fonts, and ユーザーテンプレート_配色 removes it from Theme
' Colors.
Namespace PowerPoint設定
Public Class ユーザーテンプレート_フォント
  Inherits Office設定

  Sub New(ByVal Office構造 As PowerPoint構造)
    MyBase.new(Office構造)
    m_Office設定ID = "ユーザーテンプレート_フォント"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""
    m_ArgmentsPatternSetupRemove = "ByVal テンプレート名 As String"
  End Sub

  Public Overrides Sub Setup(ByVal [Argments] As String)
  End Sub

  Public Overrides Sub Remove(ByVal [Argments] As String)
  End Sub

  Public Overrides Sub SetupRemove(ByVal [Argments] As String)
    Try
      Dim callerArgments As ArrayList = GetArgments(Argments, m_ArgmentsPatternSetupRemove)
      ' ".xml" is appended, so the name is given without an extension: "MyFonts" targets
      ' "...\Theme Fonts\MyFonts.xml". A missing file is skipped, and other errors are swallowed.
      Dim fontPath = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\Templates\Document Themes\Theme Fonts\" & callerArgments(0) & ".xml"
      If System.IO.File.Exists(fontPath) Then System.IO.File.Delete(fontPath)
    Catch ex As Exception
    End Try
  End Sub
End Class


Public Class ユーザーテンプレート_配色
  Inherits Office設定

  Sub New(ByVal Office構造 As PowerPoint構造)
    MyBase.new(Office構造)
    m_Office設定ID = "ユーザーテンプレート_配色"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""
    m_ArgmentsPatternSetupRemove = "ByVal テンプレート名 As String"
  End Sub

  Public Overrides Sub Setup(ByVal [Argments] As String)
  End Sub

  Public Overrides Sub Remove(ByVal [Argments] As String)
  End Sub

  Public Overrides Sub SetupRemove(ByVal [Argments] As String)
    Try
      Dim callerArgments As ArrayList = GetArgments(Argments, m_ArgmentsPatternSetupRemove)
      ' This uses the same path rule as the font class, but under Theme Colors, so "MyColors"
      ' targets "...\Theme Colors\MyColors.xml".
      Dim colorPath = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\Templates\Document Themes\Theme Colors\" & callerArgments(0) & ".xml"
      If System.IO.File.Exists(colorPath) Then System.IO.File.Delete(colorPath)
    Catch ex As Exception
    End Try
  End Sub
End Class
End Namespace
