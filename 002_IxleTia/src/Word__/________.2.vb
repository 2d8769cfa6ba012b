' Compares the active document's ProtectionType with an expected integer. 判定 returns the
' comparison and returns False on any failure; 判定検査 reports the current ProtectionType, or the
' exception message, through Get判定検査.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Word
Imports System.Drawing.Drawing2D


Namespace Word基準
''' <summary>
'''  0と1の基準
''' </summary>
Public Class 文書の保護_種類
    Inherits Office基準
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "文書の保護_種類"
        m_ArgmentsPattern判定 = "ByVal 値 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' Arg(0) comes out of the ArrayList as an Object, so the comparison with the enum is
            ' resolved at run time; an argument that cannot be compared as a number throws and
            ' lands in the Catch.
            Return (App.ActiveDocument.ProtectionType = Arg(0))
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' The parsed Arg is not used for the reported value; only the document's current
            ' ProtectionType is passed on.
            Return Get判定検査(Argments, App.ActiveDocument.ProtectionType)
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
