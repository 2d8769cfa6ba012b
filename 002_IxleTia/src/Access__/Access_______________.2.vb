' Checks the Attributes value of a named relationship in the current database against an expected
' integer. Both methods parse the arguments with m_ArgmentsPattern判定 and reach the relationship
' through App.CurrentDb.Relations, so no form is opened. 判定 returns the comparison, or False on
' any failure. 判定検査 passes the value it read, or the exception's message, to Get判定検査.
Namespace Access基準
''' <summary>
'''   リレーションシップの属性の判定を行う。
''' </summary>
Public Class リレーションシップ_属性
 Inherits Office基準
  Protected ReadOnly Property App() As Microsoft.Office.Interop.Access.Application
    Get
      Return CType(m_Office構造.App, Microsoft.Office.Interop.Access.Application)
    End Get
  End Property

  Private ReadOnly Property Access操作() As Access操作
    Get
      Return CType(Dalrorio.App構造.App操作, Access操作)
    End Get
  End Property
  Public Sub New(ByVal Office構造 As Office構造)
    MyBase.New(Office構造)
    m_Office基準ID = "リレーションシップ_属性"
    ' Index 0 holds the expected attribute value and index 1 the relationship name.
    m_ArgmentsPattern判定 = "ByVal 属性 As Integer, ByVal リレーションシップ名 As String"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""
    m_備考 = ""
  End Sub
  Public Overrides Function 判定(ByVal Argments As String) As Boolean
    Try
      Dim ArrayList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
      ' Attributes is compared as one whole integer, so every flag bit must match the expected
      ' value exactly.
      Return App.CurrentDb.Relations(ArrayList(1)).Attributes = ArrayList(0)
    Catch ex As System.Exception
      Return False
    End Try
  End Function
  Public Overrides Function 判定検査(ByVal Argments As String) As String
    Try
      Dim ArrayList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
      Return Get判定検査(Argments, CType(App.CurrentDb.Relations(ArrayList(1)).Attributes, String))
    Catch exception As System.Exception
      Return Get判定検査(Argments, exception.Message)
    End Try
  End Function
End Class
End Namespace
