' Checks the background shading colour of one table cell in the active document. 判定 gives pass or
' fail, and 判定検査 passes the colour it found, or the error text, to Get判定検査.
Option Explicit On
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word

Namespace Word基準
Public Class 表_セル_色 : Inherits Office基準

  Public Sub New(ByVal Office構造 As Office構造)
    MyBase.New(Office構造)

    m_Office基準ID = "表_セル_色"

    ' The table number comes last, so Args(3) selects the table and Args(1) and Args(2) supply the
    ' row and column to Cell.
    m_ArgmentsPattern判定 = "ByVal 色 As Word.WdColor, ByVal 行 As Integer, ByVal 列 As Integer, ByVal 表番号 As Integer"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""

    m_備考 = ""
  End Sub

  Public Overrides Function 判定(ByVal Argments As String) As Boolean
    Try
      Dim Args As ArrayList
      Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

      ' The colour is compared as a WdColor number, so the expected value must use that enum's
      ' numbering; a row or column that does not exist, for example inside a merged region, throws
      ' and the check fails.
      Return (App.ActiveDocument.Tables(Args(3)).Cell(Args(1), Args(2)).Shading.BackgroundPatternColor = Args(0))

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
             App.ActiveDocument.Tables(Args(3)).Cell(Args(1), Args(2)).Shading.BackgroundPatternColor)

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
