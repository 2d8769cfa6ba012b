' Checks the font size of a character run in a shape's text against an expected size. 判定 returns
' whether they are equal, and 判定検査 reports the measured size.
Namespace PowerPoint基準
    Public Class テキスト_フォントサイズ_文字指定
        Inherits Office基準
        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "テキスト_フォントサイズ_文字指定"
            ' Unlike the paragraph-based criteria, 開始位置 and 長さ are passed to Characters on the
            ' shape's whole text range.
            m_ArgmentsPattern判定 = "ByVal フォントサイズ As String, ByVal 開始位置 As Integer, ByVal 長さ As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim vArgment As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Indices run 4 slide, 3 shape, 1 start, 2 length and 0 size. Single.Parse uses
                ' the current culture, and the comparison is exact, so "12.5" matches a run of
                ' 12.5 points but not 12.
                Return (App.ActivePresentation.Slides(Integer.Parse(vArgment(4))).Shapes(Integer.Parse(vArgment(3))).TextFrame.TextRange.Characters(Integer.Parse(vArgment(1)), Integer.Parse(vArgment(2))).Font.Size = Single.Parse(vArgment(0)))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim vArgment As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(vArgment(4))).Shapes(Integer.Parse(vArgment(3))).TextFrame.TextRange.Characters(Integer.Parse(vArgment(1)), Integer.Parse(vArgment(2))).Font.Size)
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
