' Checks whether the Excel application held by the shared Office構造 has exactly the number of open
' workbooks given in the argument string. 判定 parses the argument with m_ArgmentsPattern判定 and
' compares its first value with App.Workbooks.Count, so with two workbooks open, "2" succeeds. Any
' exception makes 判定 return False. 判定検査 passes either the actual count or the exception message to
' Get判定検査 for reporting.
Namespace Excel基準
Public Class ブック数
  Inherits Office基準

  Sub New(ByVal Office構造 As Office構造)
    MyBase.new(Office構造)

    m_Office基準ID = "ブック数" '継承先で必ず設定
    m_ArgmentsPatternSetup = "" '継承先で設定
    m_ArgmentsPatternRemove = "" '継承先で設定
    m_ArgmentsPattern判定 = "ByVal 数 As Integer" '継承先で設定
    m_備考 = ""
  End Sub

  Public Overrides Function 判定(ByVal [Argments] As String) As Boolean
    Try
      Dim plugArgments As ArrayList = GetArgments([Argments], m_ArgmentsPattern判定)
      Dim appArgments = App.Workbooks.Count '必要な情報の取得
      Return appArgments = plugArgments(0) '内容判定→戻り値
    Catch ex As Exception
      Return False '例外が発生した場合、判定は不成立とする
    End Try
  End Function


  Public Overrides Function 判定検査(ByVal [Argments] As String) As String
    Try
      Dim plugArgments As ArrayList = GetArgments([Argments], m_ArgmentsPattern判定)
      Return Get判定検査([Argments], App.Workbooks.Count)
    Catch ex As Exception
      Return Get判定検査([Argments], ex.Message)
    End Try
  End Function

  Protected ReadOnly Property App() As Microsoft.Office.Interop.Excel.Application
    Get
      Return CType(m_Office構造.App, Microsoft.Office.Interop.Excel.Application)
    End Get
  End Property
End Class
End Namespace
