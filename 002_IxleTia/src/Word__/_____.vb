Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Word
Imports System.Drawing.Drawing2D


Namespace Word基準
''' <summary>
'''  0と1の基準
''' </summary>
Public Class 数式の挿入
    Inherits Office基準
    ''' <summary>
    ''' Declares width, height and shape number (an inline shape) as arguments.
    ''' </summary>
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "数式の挿入"
        ' The shape number comes last, so it is argument 2, while width and height are arguments 0
        ' and 1.
        m_ArgmentsPattern判定 = "幅 As Single, 高さ As Single, 図形番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Looks the shape up in InlineShapes, not Shapes, and requires exact Single equality
            ' on both sizes. With "100, 50, 1", inline shape 1 must be 100 wide and 50 high.
            ' AndAlso skips the height read when the width already differs, and any exception
            ' returns False.
            Return (App.ActiveDocument.InlineShapes(CInt(ArgmentsArray(2))).Width = CSng(ArgmentsArray(0)) AndAlso App.ActiveDocument.InlineShapes(CInt(ArgmentsArray(2))).Height = CSng(ArgmentsArray(1)))
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Reports both actual sizes as one comma-joined string, for example "100,50", or the
            ' exception message when the lookup fails.
            Return Get判定検査(Argments, App.ActiveDocument.InlineShapes(CInt(ArgmentsArray(2))).Width & "," & App.ActiveDocument.InlineShapes(CInt(ArgmentsArray(2))).Height)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function
    Protected ReadOnly Property App As Microsoft.Office.Interop.Word.Application
        Get
            ' Casts the shared application to Word, so a non-Word application throws
            ' InvalidCastException here; inside 判定 and 判定検査 that exception lands in their Catch
            ' blocks.
            Return DirectCast(m_Office構造.App, Microsoft.Office.Interop.Word.Application)
        End Get
    End Property
End Class
End Namespace
