' Checks the character position at which a given inline shape starts in the active document
' against an expected value, and reports the actual start. The pattern gives the 1-based shape
' index first and the expected start second. Both methods read InlineShapes(index).Range.Start
' through App.
Option Explicit On
Imports Microsoft.Office.Interop
Imports System.Collections
Imports System.ComponentModel
Imports System.Windows.Forms.Design

Namespace Word基準
Public Class グラフ_開始位置
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "グラフ_開始位置"
        m_ArgmentsPattern判定 = "ByVal 図形番号 As Integer, ByVal 開始位置 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Parameters As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' An index of 0, or one beyond the last inline shape, raises inside the Word call and
            ' is caught, giving False.
            Return App.ActiveDocument.InlineShapes(Parameters(0)).Range.Start = Parameters(1)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Parameters As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, CStr(App.ActiveDocument.InlineShapes(Parameters(0)).Range.Start))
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
