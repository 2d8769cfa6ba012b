Option Explicit On
Imports Microsoft.Office.Interop
Imports System.ComponentModel
Imports System.Windows.Forms.Design

Namespace Word基準
''' <summary>
''' Rule for the text of a numbered shape.
''' </summary>
Public Class 図形Shapes_文字列_Like
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "図形Shapes_文字列_Like"
        ' Arguments come in this order: shape number first, then the expected text string to
        ' compare against.
        m_ArgmentsPattern判定 = "図形番号 As Integer, 文字列 As String"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Protected ReadOnly Property App() As Word.Application
        Get
            Return CType(m_Office構造.App, Word.Application)
        End Get
    End Property
End Class
End Namespace
