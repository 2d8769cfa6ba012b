' Tests whether a shape on a given slide of the active presentation is no wider than a limit, in
' points. The arguments come in the order limit, shape number, slide number. 判定 finds the shape
' through App and compares its Width with the limit. 判定検査 reports the actual width.
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
Public Class 図形_幅_以下
    Inherits Office基準

    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "図形_幅_以下"
        m_ArgmentsPattern判定 = "ByVal 位置 As Single, ByVal 画像番号 As Integer, ByVal スライド番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
    ''' <summary>
    ''' The indices go through Integer.Parse and then index the 1-based Slides and Shapes
    ''' collections. For example, with limit 100, shape 2 and slide 3, a shape exactly 100 wide
    ''' passes because the test is &lt;=.
    ''' </summary>
    Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim AL As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            判定 = (App.ActivePresentation.Slides(Integer.Parse(AL(2))).Shapes(Integer.Parse(AL(1))).Width <= AL(0))
        Catch ex As Exception
            判定 = False
        End Try
    End Function

    ''' <summary>
    ''' The Single width is passed as is. A non-numeric index or a missing shape reports the
    ''' exception message instead.
    ''' </summary>
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim AL As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            判定検査 = Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(AL(2))).Shapes(Integer.Parse(AL(1))).Width)
        Catch ex As Exception
            判定検査 = Get判定検査(Argments, ex.Message)
        End Try
    End Function
    Protected ReadOnly Property App As PowerPoint.Application
        Get
            App = m_Office構造.App
        End Get
    End Property
End Class
End Namespace
