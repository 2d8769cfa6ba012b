' Verifies that the inline shape at a given 1-based index in the active document has an expected
' number of group items, and reports the actual count. Both checks parse the same two-integer
' pattern, with the shape index first and the count second, and read the document live through
' App.
Option Explicit On
Imports Microsoft.Office.Interop
Imports System.Collections
Imports System.ComponentModel
Imports System.Windows.Forms.Design

Namespace Word基準
Public Class 図形_GroupItemの数
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "図形_GroupItemの数"
        m_ArgmentsPattern判定 = "ByVal 図形番号 As Integer, ByVal 数 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Parameters As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Any failure, such as an index past the last inline shape, goes to the Catch and
            ' yields False rather than an error.
            Return App.ActiveDocument.InlineShapes(Parameters(0)).GroupItems.Count = Parameters(1)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Parameters As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, CStr(App.ActiveDocument.InlineShapes(Parameters(0)).GroupItems.Count))
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Word.Application
        Get
            Return CType(m_Office構造.App, Word.Application)
        End Get
    End Property
End Class
End Namespace
