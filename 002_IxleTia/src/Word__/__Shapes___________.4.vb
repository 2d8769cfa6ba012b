Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Word
Imports System.Drawing.Drawing2D


Namespace Word基準
''' <summary>
'''  0と1の基準
''' </summary>
Public Class 図形Shapes_文字列_垂直方向配置
    Inherits Office基準
    ''' <summary>
    ''' Declares a shape number and a value (MsoVerticalAnchor) as arguments.
    ''' </summary>
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        ' The structure matches the orientation check, but this check reads the text frame's
        ' VerticalAnchor instead of Orientation.
        m_Office基準ID = "図形Shapes_文字列_垂直方向配置"
        m_ArgmentsPattern判定 = "図形番号 As Integer, 値 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Equality with argument 1 decides the result. For the arguments "2, 1", the vertical
            ' anchor of shape 2 must equal 1. Any exception during parsing, indexing or reading
            ' the text frame becomes False instead of being propagated.
            Return (App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).TextFrame.VerticalAnchor = ArgmentsArray(1))
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Hands the current anchor value, or the exception message if the lookup fails, to
            ' Get判定検査 together with the original argument string.
            Return Get判定検査(Argments, App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).TextFrame.VerticalAnchor)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' DirectCast throws InvalidCastException when the shared structure holds an application other
    ''' than Word.
    ''' </summary>
    Protected ReadOnly Property App As Microsoft.Office.Interop.Word.Application
        Get
            Return DirectCast(m_Office構造.App, Microsoft.Office.Interop.Word.Application)
        End Get
    End Property
End Class
End Namespace
