' Checks where the reference mark of a given endnote sits in the active document against an
' expected start position, and reports the actual position. The expected start comes first in the
' pattern and the 1-based endnote index second. Both methods read Endnotes(index).Reference.Start
' through App.
Option Explicit On
Imports Microsoft.Office.Interop
Imports System.Collections
Imports System.ComponentModel
Imports System.Windows.Forms.Design

Namespace Word基準
Public Class 文末脚注_参照文字範囲
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "文末脚注_参照文字範囲"
        m_ArgmentsPattern判定 = "ByVal 開始位置 As Integer, ByVal 文末脚注番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Parameters As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Reference is the mark in the body text, not the note's own text, so this is the
            ' position of the mark in the main story.
            Return App.ActiveDocument.Endnotes(Parameters(1)).Reference.Start = Parameters(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Parameters As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, CStr(App.ActiveDocument.Endnotes(Parameters(1)).Reference.Start))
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
