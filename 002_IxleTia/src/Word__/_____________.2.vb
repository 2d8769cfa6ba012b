' Matches the OLE class type of a given inline shape in the active document against a Like
' pattern, and reports the actual class type. The pattern comes first and the 1-based shape index
' second. Both methods read InlineShapes(index).OLEFormat.ClassType through App.
Option Explicit On
Imports Microsoft.Office.Interop
Imports System.Collections
Imports System.ComponentModel
Imports System.Windows.Forms.Design

Namespace Word基準
Public Class オブジェクト_クラスタイプ
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "オブジェクト_クラスタイプ"
        m_ArgmentsPattern判定 = "ByVal クラスタイプ As String, ByVal 図形番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Parameters As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Like allows wildcards, so "Word.*" matches any class type beginning with "Word.".
            ' Any failure reading the class type, including a bad index, yields False.
            Return App.ActiveDocument.InlineShapes(Parameters(1)).OLEFormat.ClassType Like Parameters(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Parameters As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, App.ActiveDocument.InlineShapes(Parameters(1)).OLEFormat.ClassType)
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
