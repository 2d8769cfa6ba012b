' Setup closes the active presentation of the PowerPoint application held in m_Office構造. Errors
' are swallowed, including the one raised when no presentation is open. The ID and all argument
' patterns are left empty.
Namespace PowerPoint設定
Public Class SetteiModel
  Inherits Office設定

  Sub New(ByVal Office構造 As PowerPoint構造)
    MyBase.new(Office構造)
    m_Office設定ID = ""
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""
    m_ArgmentsPatternSetupRemove = ""
  End Sub

  Public Overrides Sub Setup(ByVal [Argments] As String)
    Try
      Dim callerArgments As ArrayList = GetArgments([Argments], m_ArgmentsPatternSetup)
      App.ActivePresentation.Close()
    Catch ex As Exception
    End Try
  End Sub

  Public ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
    Get
      Return CType(m_Office構造.App, Microsoft.Office.Interop.PowerPoint.Application)
    End Get
  End Property
End Class
End Namespace
