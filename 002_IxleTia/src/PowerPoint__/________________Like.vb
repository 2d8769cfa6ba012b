' Checks a run of characters inside one paragraph of a shape's text against a VB Like wildcard
' pattern. 判定 returns the match, and 判定検査 reports the extracted characters.
Namespace PowerPoint基準
    Public Class テキスト_文字列_段落文字指定_Like
        Inherits Office基準
        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "テキスト_文字列_段落文字指定_Like"
            ' There are six positional arguments, and 開始位置 and 長さ are passed to Characters on the
            ' chosen paragraph's range rather than the whole shape text.
            m_ArgmentsPattern判定 = "ByVal 文字列 As String, ByVal 開始位置 As Integer, ByVal 長さ As Integer, ByVal 段落番号 As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim vArgment As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reads 5 slide, 4 shape and 3 paragraph, then takes Characters(1 start, 2 length)
                ' and matches the result against 0. For example, start 3 with length 2 selects the
                ' paragraph's third and fourth characters. A non-numeric index throws and yields
                ' False.
                Return (App.ActivePresentation.Slides(Integer.Parse(vArgment(5))).Shapes(Integer.Parse(vArgment(4))).TextFrame.TextRange.Paragraphs(Integer.Parse(vArgment(3)), -1).Characters(Integer.Parse(vArgment(1)), Integer.Parse(vArgment(2))).Text Like vArgment(0))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim vArgment As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(vArgment(5))).Shapes(Integer.Parse(vArgment(4))).TextFrame.TextRange.Paragraphs(Integer.Parse(vArgment(3)), -1).Characters(Integer.Parse(vArgment(1)), Integer.Parse(vArgment(2))).Text)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.PowerPoint.Application)
            End Get
        End Property
    End Class
End Namespace
