' Checks whether a given table in the active Word document starts at an expected character
' position. 判定 returns pass or fail, and 判定検査 hands the position it read, or the error message, to
' Get判定検査 together with the raw argument text.
Option Explicit On
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word

Namespace Word基準
Public Class 表_位置 : Inherits Office基準

  Public Sub New(ByVal Office構造 As Office構造)
    MyBase.New(Office構造)

    m_Office基準ID = "表_位置"

    ' Args(0) is the 1-based table index and Args(1) the expected Range.Start, which is a
    ' character offset from the start of the document.
    m_ArgmentsPattern判定 = "ByVal 表番号 As Integer, ByVal 開始位置 As Integer"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""

  End Sub

  Public Overrides Function 判定(ByVal Argments As String) As Boolean
    Try
      Dim Args As ArrayList
      Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

      Return (App.ActiveDocument.Tables(Args(0)).Range.Start = Args(1))
    Catch ex As Exception
      ' With no open document, or a table index beyond Tables.Count, the lookup throws and the
      ' check returns False.
      Return False
    End Try
  End Function

  '-----------------------------------------------------------
  Public Overrides Function 判定検査(ByVal Argments As String) As String
    Try
      Dim Args As ArrayList
      Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

      Return Get判定検査(Argments, App.ActiveDocument.Tables(Args(0)).Range.Start)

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
