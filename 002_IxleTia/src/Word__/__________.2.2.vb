' Checks the line style of one border of a table cell in the active document. 判定 gives pass or
' fail, and 判定検査 passes the style it found, or the error message, to Get判定検査.
Option Explicit On
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word

Namespace Word基準
Public Class 表_セル_罫線の種類 : Inherits Office基準

  Public Sub New(ByVal Office構造 As Office構造)
    MyBase.New(Office構造)

    m_Office基準ID = "表_セル_罫線の種類"

    ' Args(0) is the expected WdLineStyle, Args(1) the border selector, Args(2) and Args(3) the
    ' row and column, and Args(4) the table number.
    m_ArgmentsPattern判定 = "ByVal 種類 As Word.WdLineStyle, ByVal 罫線番号 As Integer, ByVal 行 As Integer, ByVal 列 As Integer, ByVal 表番号 As Integer"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""

    m_備考 = ""
  End Sub

  Public Overrides Function 判定(ByVal Argments As String) As Boolean
    Try
      Dim Args As ArrayList
      Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

      ' The border number is cast to WdBorderType, whose negative constants pick a side: -1 is
      ' wdBorderTop and -3 is wdBorderBottom; a side with no line reads as wdLineStyleNone, which
      ' is 0.
      Return (App.ActiveDocument.Tables(Args(4)).Cell(Args(2), Args(3)).Borders(CType(Args(1), WdBorderType)).LineStyle = Args(0))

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
             App.ActiveDocument.Tables(Args(4)).Cell(Args(2), Args(3)).Borders(CType(Args(1), WdBorderType)).LineStyle)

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
