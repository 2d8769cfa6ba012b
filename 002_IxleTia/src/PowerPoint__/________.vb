' Checks the media type of one shape on one slide of the active presentation, and reports the
' actual type when asked. The constructor sets the check's ID and a three-argument pattern on
' Office基準. 判定 and 判定検査 parse the argument string with that pattern and locate the shape through
' App.
Namespace PowerPoint基準
    Public Class メディア_タイプ
        Inherits Office基準

        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "メディア_タイプ" 'For文章表記
            ' Index 0 is the expected PpMediaType, index 1 the shape number and index 2 the slide
            ' number.
            m_ArgmentsPattern判定 = "ByVal メディアタイプ As PpMediaType, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = "" 'クラス生成後に与えることのできるパラメータ
            m_ArgmentsPatternRemove = "" 'クラス削除時に与えることのできるパラメータ
            m_備考 = "" 'メモがあればここへ
        End Sub

        '判定関数
        '修正タイミングでString(0 to *)として配列を返してくれます
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim コマンド As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' With "ppMediaTypeSound, 3, 2" this reads shape 3 on slide 2 and compares its
                ' MediaType with the first argument.
                Return App.ActivePresentation.Slides(CInt(Int32.Parse(コマンド(2)))).Shapes(CInt(Int32.Parse(コマンド(1)))).MediaType = コマンド(0)
            Catch ex As Exception
                ' A bad number, a missing slide or shape, or any PowerPoint error yields False.
                Return False
            End Try
        End Function

        '判定検査関数
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim コマンド As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                Return Get判定検査(Argments, App.ActivePresentation.Slides(CInt(Int32.Parse(コマンド(2)))).Shapes(CInt(Int32.Parse(コマンド(1)))).MediaType())
            Catch ex As Exception
                ' The exception text stands in for the media type so the failure reason is
                ' visible.
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.PowerPoint.Application)
            End Get
        End Property
    End Class
End Namespace
