' Checks the slide orientation of the active presentation, and reports the actual orientation when
' asked. The constructor registers the check's ID and a one-argument pattern on Office基準. 判定 and
' 判定検査 parse the argument string with that pattern and read PageSetup.SlideOrientation through
' App.
Namespace PowerPoint基準
    Public Class ページ設定_印刷の向き
        Inherits Office基準

        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "ページ設定_印刷の向き" 'For文章表記
            ' The single argument is an MsoOrientation value compared with
            ' PageSetup.SlideOrientation.
            m_ArgmentsPattern判定 = "ByVal 向き As MsoOrientation"
            m_ArgmentsPatternSetup = "" 'クラス生成後に与えることのできるパラメータ
            m_ArgmentsPatternRemove = "" 'クラス削除時に与えることのできるパラメータ
            m_備考 = "" 'メモがあればここへ
        End Sub

        '判定関数
        '修正タイミングでString(0 to *)として配列を返してくれます
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim コマンド As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' It applies to the whole presentation, so no slide is chosen.
                Return App.ActivePresentation.PageSetup.SlideOrientation = コマンド(0)
            Catch ex As Exception
                ' With no active presentation or an unreadable argument the result is False.
                Return False
            End Try
        End Function

        '判定検査関数
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim コマンド As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                Return Get判定検査(Argments, App.ActivePresentation.PageSetup.SlideOrientation)
            Catch ex As Exception
                ' The exception message replaces the orientation on failure.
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
