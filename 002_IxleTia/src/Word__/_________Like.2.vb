' Matches the text of a given endnote in the active document against a Visual Basic Like pattern,
' and reports the actual text. The pattern string comes first and the 1-based endnote index
' second, so both methods index Endnotes with Parameters(1).
Option Explicit On
Imports Microsoft.Office.Interop
Imports System.Collections
Imports System.ComponentModel
Imports System.Windows.Forms.Design

Namespace Word基準
Public Class 文末脚注_文字列_Like
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "文末脚注_文字列_Like"
        m_ArgmentsPattern判定 = "ByVal 文字列 As String, ByVal 脚注番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Parameters As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Like supports wildcards, so the pattern "*参照*" is True for any endnote text
            ' containing 参照. Without wildcards the text must match exactly.
            Return App.ActiveDocument.Endnotes(Parameters(1)).Range.Text Like Parameters(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Parameters As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, App.ActiveDocument.Endnotes(Parameters(1)).Range.Text)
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
