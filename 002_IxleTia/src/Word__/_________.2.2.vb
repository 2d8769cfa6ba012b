' Checks the starting page number of the primary footer in a chosen section of the active
' document. 判定 compares PageNumbers.StartingNumber with the expected value and returns False on
' any exception; 判定検査 reports the actual StartingNumber or the error message.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Word
Imports System.Drawing.Drawing2D


Namespace Word基準
''' <summary>
'''  0と1の基準
''' </summary>
Public Class フッター_開始番号
    Inherits Office基準
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "フッター_開始番号"
        m_ArgmentsPattern判定 = "ByVal セクション番号 As Integer, ByVal 開始番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' Arg(0) picks the section (1-based) and Arg(1) is the expected number; e.g. "2, 5" is
            ' True only when section 2's primary footer starts numbering at 5. Only the primary
            ' footer is read, never the first-page or even-page footers.
            Return (App.ActiveDocument.Sections(Arg(0)).Footers(WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.StartingNumber = Arg(1))
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' A section index past the document's end throws here, and the report then carries the
            ' exception message instead of a number.
            Return Get判定検査(Argments, App.ActiveDocument.Sections(Arg(0)).Footers(WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.StartingNumber)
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
