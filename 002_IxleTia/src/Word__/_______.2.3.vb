' Checks how many cells one column of a table holds in the active document. 判定 returns pass or
' fail, and 判定検査 passes the count, or the error text, to Get判定検査.
Option Explicit On
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word

Namespace Word基準
Public Class 表_列のセル数 : Inherits Office基準

  Public Sub New(ByVal Office構造 As Office構造)
    MyBase.New(Office構造)

    m_Office基準ID = "表_列のセル数"

    ' The table number comes last: Args(2) selects the table, Args(1) the 1-based column and
    ' Args(0) the expected count.
    m_ArgmentsPattern判定 = "ByVal 数 As Integer, ByVal 列番号 As Integer, ByVal 表番号 As Integer"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""
  End Sub

  Public Overrides Function 判定(ByVal Argments As String) As Boolean
    Try
      Dim Args As ArrayList
      Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

      ' Word throws on Columns(n) when a table has mixed cell widths, so such a table fails this
      ' check instead of giving a count.
      Return (App.ActiveDocument.Tables(Args(2)).Columns(Args(1)).Cells.Count = Args(0))

    Catch ex As Exception
      Return False
    End Try
  End Function

  '-----------------------------------------------------------
  Public Overrides Function 判定検査(ByVal Argments As String) As String
    Try
      Dim Args As ArrayList
      Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

      Return Get判定検査(Argments, App.ActiveDocument.Tables(Args(2)).Columns(Args(1)).Cells.Count)

    Catch ex As Exception
      Return Get判定検査(Argments, ex.Message)
    End Try
  End Function

  '-----------------------------------------------------------
  Protected ReadOnly Property App() As Word.Application
    Get
      Return m_Office構造.App
    End Get
  End Property

End Class
End Namespace
