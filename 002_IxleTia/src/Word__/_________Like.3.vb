' Matches the text of one table cell, addressed by row and by position within that row, against a
' Visual Basic Like pattern. 判定 returns the match result, and 判定検査 passes the text it found, or
' the error message, to Get判定検査.
Option Explicit On
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word

Namespace Word基準
Public Class 表_セルの文字列_Like : Inherits Office基準

  Public Sub New(ByVal Office構造 As Office構造)
    MyBase.New(Office構造)

    m_Office基準ID = "表_セルの文字列_Like"

    m_ArgmentsPattern判定 = "ByVal 表番号 As Integer, ByVal 行番号 As Integer, ByVal セル番号 As Integer, ByVal 文字列 As String"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""
  End Sub

  Public Overrides Function 判定(ByVal Argments As String) As Boolean
    Try
      Dim Args As ArrayList
      Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

      ' Cell text ends with the end-of-cell marker Chr(13) & Chr(7), so a pattern such as "合計*"
      ' matches while "合計" alone does not; Rows(n) throws on tables with vertically merged cells,
      ' which makes the check fail.
      Return (App.ActiveDocument.Tables(Args(0)).Rows(Args(1)).Cells(Args(2)).Range.Text Like Args(3))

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
             App.ActiveDocument.Tables(Args(0)).Rows(Args(1)).Cells(Args(2)).Range.Text)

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
