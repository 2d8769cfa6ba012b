Option Explicit On
Imports Microsoft.Office.Interop
Imports System.ComponentModel
Imports System.Windows.Forms.Design

Namespace Word基準
''' <summary>
''' Rule for the alignment of text in a numbered shape.
''' </summary>
Public Class 図形Shapes_文字列_配置
    Inherits Office基準

    ''' <summary>
    ''' Hands Office構造 to the base class. App below reads the Word application from it.
    ''' </summary>
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "図形Shapes_文字列_配置"
        ' Arguments come in this order: shape number first, then the expected alignment as a
        ' WdParagraphAlignment value.
        m_ArgmentsPattern判定 = "図形番号 As Integer, 配置 As Word.WdParagraphAlignment"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            ' Item 0 is converted with CInt to index the 1-based Shapes collection. Item 1 stays
            ' an Object until the comparison.
            Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Compares against the Object in item 1 with late-bound =. For example, centred text
            ' holds wdAlignParagraphCenter (1) and matches an argument of 1. When paragraphs in
            ' the range differ, Word reports wdUndefined, so the check fails.
            Return (App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).TextFrame.TextRange.ParagraphFormat.Alignment = ArgmentsArray(1))
        Catch ex As Exception
            ' A bad index, a shape with no text frame or a failed cast all give False instead of
            ' raising.
            Return False
        End Try
    End Function
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Reports the raw alignment number rather than whether it matched.
            Return Get判定検査(Argments, App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).TextFrame.TextRange.ParagraphFormat.Alignment)
        Catch ex As Exception
            ' The exception message is passed where the alignment would have gone.
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function
    Protected ReadOnly Property App() As Word.Application
        Get
            ' Casting here means a non-Word host throws inside the callers' Try blocks.
            Return CType(m_Office構造.App, Word.Application)
        End Get
    End Property
End Class
End Namespace
