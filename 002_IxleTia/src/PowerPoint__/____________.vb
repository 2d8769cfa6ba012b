' Checks whether a character range inside a PowerPoint shape is bold, and reports the actual bold
' state for inspection. Both checks parse the same argument pattern and reach the range through
' slide, shape and text frame, using the application from the shared PowerPoint structure.
Namespace PowerPoint基準
Public Class テキスト_太字_文字指定
    Inherits Office基準
    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "テキスト_太字_文字指定"
        ' The positions match the indexes used below: 0 is the expected bold flag, 1 the start, 2
        ' the length, 3 the shape and 4 the slide.
        m_ArgmentsPattern判定 = "ByVal 判定 As Boolean, ByVal 開始位置 As Integer, ByVal 長さ As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            ' Unlike the numeric items, the expected flag at index 0 is compared as returned and
            ' is never parsed first.
            Dim param As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return _
                App.ActivePresentation.Slides(Integer.Parse(param.Item(4))).Shapes(Integer.Parse(param.Item(3))).TextFrame.TextRange.Characters(Integer.Parse(param.Item(1)), Integer.Parse(param.Item(2))).Font.Bold = param.Item(0)
        Catch ex As Exception
            ' A bad number or an out-of-range slide, shape or character index gives False.
            Return False
        End Try
    End Function
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim param As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return _
                Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(param.Item(4))).Shapes(Integer.Parse(param.Item(3))).TextFrame.TextRange.Characters(Integer.Parse(param.Item(1)), Integer.Parse(param.Item(2))).Font.Bold)
        Catch ex As Exception
            ' If the lookup throws, the error message is reported instead of the bold value.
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
