Option Explicit On
Imports Microsoft.Office.Interop

Namespace Word基準
''' <summary>
''' Rule for the autoshape type of a numbered shape.
''' </summary>
Public Class オートシェイプ_種類2
    Inherits Office基準

    ''' <summary>
    ''' Hands Office構造 to the base class. App below casts its App to Word.
    ''' </summary>
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "オートシェイプ_種類2"
        ' Arguments come in this order: shape number first, then the expected autoshape type.
        m_ArgmentsPattern判定 = "ByVal 図形番号 As Integer, ByVal 種類 As Microsoft.Office.Core.MsoAutoShapeType"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            ' Item 0 selects the shape by its 1-based index. Item 1 is the expected
            ' MsoAutoShapeType.
            Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Compares the MsoAutoShapeType number. For example, a rectangle is msoShapeRectangle
            ' (1) and an oval is msoShapeOval (9). A picture or other non-autoshape reports
            ' msoShapeNotPrimitive (-2).
            Return (App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).AutoShapeType = ArgmentsArray(1))
        Catch ex As Exception
            ' A bad index or bad arguments make the check fail quietly.
            Return False
        End Try
    End Function
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Reports the numeric shape type rather than the match result.
            Return Get判定検査(Argments, App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).AutoShapeType)
        Catch ex As Exception
            ' The exception message is passed where the shape type would go.
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function
    Protected ReadOnly Property App() As Word.Application
        Get
            ' The cast throws for a non-Word host, inside the callers' Try blocks.
            Return CType(m_Office構造.App, Word.Application)
        End Get
    End Property
End Class
End Namespace
