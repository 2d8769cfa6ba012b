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

    ''' <summary>
    ''' Passes the shared Office構造 to the base class. The App property below later casts
    ''' m_Office構造.App from it to Word.Application.
    ''' </summary>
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

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            ' Argments is split by the 判定 pattern. Item 0 is then used as the shape index and item
            ' 1 as the Like pattern.
            Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Like treats item 1 as a pattern, so *, ?, # and [ ] act as wildcards. For example,
            ' text "Title A" matches "Title*". Shapes is 1-based, so index 0 or an index past the
            ' count throws.
            Return (App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).TextFrame.TextRange.Text Like ArgmentsArray(1))
        Catch ex As Exception
            ' Any failure, such as bad arguments, no active document, a missing shape or a shape
            ' without a text frame, becomes a failed check instead of an exception.
            Return False
        End Try
    End Function
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Passes the shape's actual text to Get判定検査 rather than the match result.
            Return Get判定検査(Argments, App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).TextFrame.TextRange.Text)
        Catch ex As Exception
            ' On failure, the exception message takes the place of the actual value.
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function
    Protected ReadOnly Property App() As Word.Application
        Get
            ' CType throws if the host is not Word. App is only read inside the Try blocks, so
            ' that surfaces as False or as a message.
            Return CType(m_Office構造.App, Word.Application)
        End Get
    End Property
End Class
End Namespace
