' Checks the line style of one border of a table in the active document against an expected
' WdLineStyle, and reports the actual style as a number. The pattern gives the 1-based table
' index, the WdBorderType selecting the edge and the expected style, in that order. Both methods
' read Tables(index).Borders(edge).LineStyle through App.
Option Explicit On
Imports Microsoft.Office.Interop
Imports System.Collections
Imports System.ComponentModel
Imports System.Windows.Forms.Design

Namespace Word基準
Public Class 表_罫線_スタイル
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "表_罫線_スタイル"
        m_ArgmentsPattern判定 = "ByVal 表番号 As Integer, ByVal 罫線区分 As Word.WdBorderType, ByVal スタイル As Word.WdLineStyle"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Parameters As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return App.ActiveDocument.Tables(Parameters(0)).Borders(Parameters(1)).LineStyle = Parameters(2)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Parameters As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' CInt reports the enum as an integer, for example 1 for wdLineStyleSingle or 0 for
            ' wdLineStyleNone.
            Return Get判定検査(Argments, CStr(CInt(App.ActiveDocument.Tables(Parameters(0)).Borders(Parameters(1)).LineStyle)))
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
