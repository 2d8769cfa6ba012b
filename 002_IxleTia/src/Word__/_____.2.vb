' Checks the justification of the math zone that holds a given equation in the active document
' against an expected WdOMathJc value. Both methods parse the pattern with the equation's 1-based
' index first and the justification second. They read ParentOMath, so the setting comes from the
' enclosing math zone.
Option Explicit On
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports System.Collections
Imports System.ComponentModel
Imports System.Windows.Forms.Design

Namespace Word基準
Public Class 数式_配置
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "数式_配置"
        m_ArgmentsPattern判定 = "数式番号 As Integer, 配置 As WdOMathJc"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Parameters As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return App.ActiveDocument.OMaths(Parameters(0)).ParentOMath.Justification = Parameters(1)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Parameters As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' The justification is reported as its integer enum value, so it can be set beside the
            ' number passed as the expected value.
            Return Get判定検査(Argments, CStr(CInt(App.ActiveDocument.OMaths(Parameters(0)).ParentOMath.Justification)))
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
