' Matches the text of the table cell at a given row and column against a Like pattern. 判定 returns
' the match result, and 判定検査 passes the text, or the error message, to Get判定検査.
Option Explicit On
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word

Namespace Word基準
Public Class 表_セルの文字列_Like_行列指定 : Inherits Office基準

  Public Sub New(ByVal Office構造 As Office構造)
    MyBase.New(Office構造)

    m_Office基準ID = "表_セルの文字列_Like_行列指定"

    m_ArgmentsPattern判定 = "ByVal 表番号 As Integer, ByVal 行番号 As Integer, ByVal 列番号 As Integer, ByVal 文字列 As String"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""
  End Sub

  Public Overrides Function 判定(ByVal Argments As String) As Boolean
    Try
      Dim Args As ArrayList
      Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

      ' Cell(row, column) still works on tables where Rows(n) would throw, but a coordinate with
      ' no cell raises an error and the check fails; the trailing end-of-cell marker means
      ' patterns need something like "*" at the end.
      Return (App.ActiveDocument.Tables(Args(0)).Cell(Args(1), Args(2)).Range.Text Like Args(3))

    Catch ex As Exception
      Return False
    End Try
  End Function

  '-----------------------------------------------------------
  Public Overrides Function 判定検査(ByVal Argments As String) As String
    Try
      Dim Args As ArrayList
      Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

      Return Get判定検査(Argments, _
             App.ActiveDocument.Tables(Args(0)).Cell(Args(1), Args(2)).Range.Text)

    Catch ex As Exception
      ' The exception message replaces the cell text, so the report still shows why the lookup
      ' failed.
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
