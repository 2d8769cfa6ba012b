' Matches the displayed text of one hyperlink against a wildcard pattern, and reports the actual
' text when asked. The constructor registers the check's ID and a three-argument pattern on
' Office基準. 判定 and 判定検査 parse the argument string with that pattern and locate the hyperlink by
' slide and hyperlink number through App.
Namespace PowerPoint基準
    Public Class ハイパーリンク_表示文字列_Like
        Inherits Office基準

        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "ハイパーリンク_表示文字列_Like" 'For文章表記
            ' Index 0 is the Like pattern, index 1 the hyperlink number and index 2 the slide
            ' number.
            m_ArgmentsPattern判定 = "ByVal 文字列 As String, ByVal ハイパーリンク番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = "" 'クラス生成後に与えることのできるパラメータ
            m_ArgmentsPatternRemove = "" 'クラス削除時に与えることのできるパラメータ
            m_備考 = "" 'メモがあればここへ
        End Sub

        '判定関数
        '修正タイミングでString(0 to *)として配列を返してくれます
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim コマンド As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Both indexes go through Int32.Parse, so "*Home*, 1, 3" tests the first hyperlink
                ' on slide 3 and passes for text such as "Go Home".
                Return App.ActivePresentation.Slides(CInt(Int32.Parse(コマンド(2)))).Hyperlinks(CInt(Int32.Parse(コマンド(1)))).TextToDisplay Like コマンド(0)
            Catch ex As Exception
                ' Non-numeric indexes, a missing slide or hyperlink, or any PowerPoint error gives
                ' False.
                Return False
            End Try
        End Function

        '判定検査関数
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim コマンド As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                Return Get判定検査(Argments, App.ActivePresentation.Slides(CInt(Int32.Parse(コマンド(2)))).Hyperlinks(CInt(Int32.Parse(コマンド(1)))).TextToDisplay)
            Catch ex As Exception
                ' Reports the raw TextToDisplay, or the exception message if it could not be read.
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
