' Checks the primary table of a named relationship in the current database. Both methods parse the
' arguments and read Relations(...).Table, and neither opens a form. 判定 returns the string
' comparison, or False on any failure. 判定検査 passes the table name, or the exception's message, to
' Get判定検査.
Namespace Access基準
''' <summary>
'''   リレーションシップの主テーブルの判定を行う。
''' </summary>
Public Class リレーションシップ_主テーブル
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
    m_Office基準ID = "リレーションシップ_主テーブル"
    ' The expected table name comes first at index 0, and the relationship name is at index 1.
    m_ArgmentsPattern判定 = "ByVal 主テーブル名 As String, ByVal リレーションシップ名 As String"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""
    m_備考 = ""
  End Sub
  Public Overrides Function 判定(ByVal Argments As String) As Boolean
    Try
      Dim ArrayList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
      ' Table holds the primary-side table name, so index 0 is compared with it.
      Return App.CurrentDb.Relations(ArrayList(1)).Table = ArrayList(0)
    Catch ex As System.Exception
      Return False
    End Try
  End Function
  Public Overrides Function 判定検査(ByVal Argments As String) As String
    Try
      Dim ArrayList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
      Return Get判定検査(Argments, App.CurrentDb.Relations(ArrayList(1)).Table)
    Catch exception As System.Exception
      Return Get判定検査(Argments, exception.Message)
    End Try
  End Function
End Class
End Namespace
