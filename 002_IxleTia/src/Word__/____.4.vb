' Compares the row alignment of a table in the active document with an expected WdRowAlignment
' value, and reports the actual value as a number. The argument pattern puts the alignment first
' and the 1-based table index second, so both methods read the table through Parameters(1).
Option Explicit On
Imports Microsoft.Office.Interop
Imports System.Collections
Imports System.ComponentModel
Imports System.Windows.Forms.Design

Namespace Word基準
Public Class 表_配置
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "表_配置"
        m_ArgmentsPattern判定 = "ByVal 配置 As Word.WdRowAlignment, ByVal 表番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Parameters As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return App.ActiveDocument.Tables(Parameters(1)).Rows.Alignment = Parameters(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Parameters As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' CInt turns the enum into its numeric value, so a centred table reports "1"
            ' (wdAlignRowCenter) rather than an enum name, and a bad table index reports the
            ' exception message instead.
            Return Get判定検査(Argments, CStr(CInt(App.ActiveDocument.Tables(Parameters(1)).Rows.Alignment)))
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
