' Checks whether page numbering in a chosen section's primary footer restarts at that section,
' comparing PageNumbers.RestartNumberingAtSection with an expected Boolean. 判定 returns the
' comparison, or False on error; 判定検査 reports the actual flag or the error message.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Word
Imports System.Drawing.Drawing2D


Namespace Word基準
''' <summary>
'''  0と1の基準
''' </summary>
Public Class フッター_開始番号を指定する
    Inherits Office基準
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "フッター_開始番号を指定する"
        m_ArgmentsPattern判定 = "ByVal セクション番号 As Integer, ByVal 判定 As Boolean"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' Arg(0) is the section and Arg(1) the expected flag; e.g. "1, True" passes only if
            ' section 1 restarts its numbering. A False caused by an error cannot be told apart
            ' from a real mismatch, so 判定検査 is the way to see which occurred.
            Return (App.ActiveDocument.Sections(Arg(0)).Footers(WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.RestartNumberingAtSection = Arg(1))
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, App.ActiveDocument.Sections(Arg(0)).Footers(WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.RestartNumberingAtSection)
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
