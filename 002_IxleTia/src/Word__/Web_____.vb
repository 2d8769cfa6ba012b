' Checks whether the active Word window is in Web layout view against an expected Boolean, and
' reports the actual state. The constructor registers the criterion ID and a single-Boolean
' argument pattern. 判定 and 判定検査 both parse Argments with that pattern and read the live view
' through App.
Option Explicit On
Imports Microsoft.Office.Interop
Imports System.Collections
Imports System.ComponentModel
Imports System.Windows.Forms.Design

Namespace Word基準
Public Class Webレイアウト
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "Webレイアウト"
        m_ArgmentsPattern判定 = "ByVal 判定 As Boolean"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Parameters As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Passing False asks that the view not be Web layout, so any other view type makes the
            ' result True.
            Return (App.ActiveWindow.View.Type = Word.WdViewType.wdWebView) = Parameters(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Parameters As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, CStr(App.ActiveWindow.View.Type = Word.WdViewType.wdWebView))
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
