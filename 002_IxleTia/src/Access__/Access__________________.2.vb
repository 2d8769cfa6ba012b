' Checks which foreign-table field a relationship pairs with a given primary field. Both methods
' parse three arguments and read the relationship from App.CurrentDb.Relations, so no form is
' opened. 判定 compares ForeignName with the expected name, or returns False on failure. 判定検査 writes
' a Japanese sentence naming both fields for Get判定検査.
Namespace Access基準
''' <summary>
'''   リレーションシップの関連フィールドの判定を行う。
''' </summary>
Public Class リレーションシップ_フィールド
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
    m_Office基準ID = "リレーションシップ_フィールド"
    ' Index 0 is the primary field name, index 1 the expected foreign field name and index 2 the
    ' relationship name.
    m_ArgmentsPattern判定 = "ByVal 主フィールド名 As String, ByVal 外部フィールド名 As String, ByVal リレーションシップ名 As String"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""
    m_備考 = ""
  End Sub
  Public Overrides Function 判定(ByVal Argments As String) As Boolean
    Try
      Dim ArrayList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
      ' The relationship's Fields collection is indexed by the primary-side field name, and
      ' ForeignName gives its partner in the foreign table.
      Return App.CurrentDb.Relations(ArrayList(2)).Fields(ArrayList(0)).ForeignName = ArrayList(1)
    Catch ex As System.Exception
      Return False
    End Try
  End Function
  Public Overrides Function 判定検査(ByVal Argments As String) As String
    Try
      Dim ArrayList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
      Dim ComparedContents As String = vbCrLf
      ' A bad relationship or field name throws here, and the message is reported instead of the
      ' sentence.
      ComparedContents &= "主フィールド " & ArrayList(0) & " の外部フィールドは " & App.CurrentDb.Relations(ArrayList(2)).Fields(ArrayList(0)).ForeignName
      Return Get判定検査(Argments, ComparedContents)
    Catch exception As System.Exception
      Return Get判定検査(Argments, exception.Message)
    End Try
  End Function
End Class
End Namespace
