' Checks whether a chosen row of a chosen table in the active Word document has an expected number
' of cells. 判定 parses the argument string against the pattern set in the constructor, compares the
' row's Cells.Count with the expected count, and returns False on any exception. 判定検査 reports the
' actual count, or the exception message, through Get判定検査.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Word
Imports System.Drawing.Drawing2D


Namespace Word基準
''' <summary>
'''  0と1の基準
''' </summary>
Public Class 表_行のセル数
    Inherits Office基準
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "表_行のセル数"
        m_ArgmentsPattern判定 = "ByVal 数 As Integer, ByVal 行番号 As Integer, ByVal 表番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' The Arg order follows the pattern: Arg(0) is the expected count, Arg(1) the row and
            ' Arg(2) the table, all 1-based Word indexes; e.g. "3, 1, 2" is True only if row 1 of
            ' table 2 has 3 cells.
            Return (App.ActiveDocument.Tables(Arg(2)).Rows(Arg(1)).Cells.Count = Arg(0))
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, App.ActiveDocument.Tables(Arg(2)).Rows(Arg(1)).Cells.Count)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function
    Protected ReadOnly Property App As Microsoft.Office.Interop.Word.Application
        Get
            Return DirectCast(m_Office構造.App, Microsoft.Office.Interop.Word.Application)
        End Get
    End Property
End Class
End Namespace
