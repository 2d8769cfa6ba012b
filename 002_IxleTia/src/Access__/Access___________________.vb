' Checks the foreign table of a named relationship in the current database. Both methods parse the
' arguments and read Relations(...).ForeignTable, and neither opens a form. 判定 returns the string
' comparison, or False on any failure. 判定検査 passes the table name, or the exception's message, to
' Get判定検査.
Namespace Access基準
''' <summary>
'''   リレーションシップの外部テーブルの判定を行う。
''' </summary>
Public Class リレーションシップ_外部テーブル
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
    m_Office基準ID = "リレーションシップ_外部テーブル"
    ' The expected foreign table name is at index 0, and the relationship name is at index 1.
    m_ArgmentsPattern判定 = "ByVal 外部テーブル名 As String, ByVal リレーションシップ名 As String"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""
    m_備考 = ""
  End Sub
  Public Overrides Function 判定(ByVal Argments As String) As Boolean
    Try
      Dim ArrayList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
      ' ForeignTable is the related table's name, as opposed to Table on the primary side.
      Return App.CurrentDb.Relations(ArrayList(1)).ForeignTable = ArrayList(0)
    Catch ex As System.Exception
      Return False
    End Try
  End Function
  Public Overrides Function 判定検査(ByVal Argments As String) As String
    Try
      Dim ArrayList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
      Return Get判定検査(Argments, App.CurrentDb.Relations(ArrayList(1)).ForeignTable)
    Catch exception As System.Exception
      Return Get判定検査(Argments, exception.Message)
    End Try
  End Function
End Class
End Namespace
