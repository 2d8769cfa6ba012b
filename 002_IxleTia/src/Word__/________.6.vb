' Checks how many paragraphs one table cell contains in the active document. 判定 compares against
' an expected count, and 判定検査 passes the count it found, or the error message, to Get判定検査.
Option Explicit On
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word

Namespace Word基準
Public Class 表_セル_段落数 : Inherits Office基準

  Public Sub New(ByVal Office構造 As Office構造)
    MyBase.New(Office構造)

    m_Office基準ID = "表_セル_段落数"

    ' Args(3) is the table, Args(1) and Args(2) are the row and column, and Args(0) is the
    ' expected number.
    m_ArgmentsPattern判定 = "ByVal 段落数 As Integer, ByVal 行 As Integer, ByVal 列 As Integer, ByVal 表番号 As Integer"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""

  End Sub

  Public Overrides Function 判定(ByVal Argments As String) As Boolean
    Try
      Dim Args As ArrayList
      Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

      ' A cell range always holds the end-of-cell mark, so an empty cell counts as 1 paragraph;
      ' text with one paragraph break in it counts as 2.
      Return (App.ActiveDocument.Tables(Args(3)).Cell(Args(1), Args(2)).Range.Paragraphs.Count = Args(0))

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
             App.ActiveDocument.Tables(Args(3)).Cell(Args(1), Args(2)).Range.Paragraphs.Count)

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
