' Checks the page-number style of the primary footer in a chosen section by comparing
' PageNumbers.NumberStyle with an integer. 判定 returns the comparison, or False on error; 判定検査
' reports the actual NumberStyle or the error message.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Word
Imports System.Drawing.Drawing2D


Namespace Word基準
''' <summary>
'''  0と1の基準
''' </summary>
Public Class フッター_番号書式
    Inherits Office基準
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "フッター_番号書式"
        m_ArgmentsPattern判定 = "ByVal セクション番号 As Integer, ByVal 番号書式 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' Arg(0) is the section index, and Arg(1) must be the numeric value of the
            ' WdPageNumberStyle member, because the comparison is made against the enum's integer
            ' and not its name.
            Return (App.ActiveDocument.Sections(Arg(0)).Footers(WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.NumberStyle = Arg(1))
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' The raw enum value is reported, which is the number an expected argument has to
            ' equal for 判定 to pass.
            Return Get判定検査(Argments, App.ActiveDocument.Sections(Arg(0)).Footers(WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.NumberStyle)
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
