' Checks whether a character range inside a PowerPoint shape has an expected font color, and
' reports the actual color for inspection. Both checks read the same argument pattern and walk
' from slide to shape to text frame to the character range, using the application held by the
' shared PowerPoint structure.
Namespace PowerPoint基準
Public Class テキスト_色_文字指定
    Inherits Office基準
    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "テキスト_色_文字指定"
        ' GetArgments returns items in this order, so index 0 is the color, 1 the start, 2 the
        ' length, 3 the shape and 4 the slide.
        m_ArgmentsPattern判定 = "ByVal 色 As Integer, ByVal 開始位置 As Integer, ByVal 長さ As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            ' For arguments 255, 1, 3, 2, 1, the RGB of characters 1 to 3 in shape 2 on slide 1 is
            ' compared with 255.
            Dim param As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return _
                App.ActivePresentation.Slides(Integer.Parse(param.Item(4))).Shapes(Integer.Parse(param.Item(3))).TextFrame.TextRange.Characters(Integer.Parse(param.Item(1)), Integer.Parse(param.Item(2))).Font.Color.RGB = Single.Parse(param.Item(0))
        Catch ex As Exception
            ' Any parse failure or out-of-range index counts as a mismatch.
            Return False
        End Try
    End Function
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim param As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return _
                Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(param.Item(4))).Shapes(Integer.Parse(param.Item(3))).TextFrame.TextRange.Characters(Integer.Parse(param.Item(1)), Integer.Parse(param.Item(2))).Font.Color.RGB)
        Catch ex As Exception
            ' The exception message is reported in place of the actual color.
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function
    Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
        Get
            Return CType(MyBase.m_Office構造.App, Microsoft.Office.Interop.PowerPoint.Application)
        End Get
    End Property
End Class
End Namespace
