' Checks one color slot of one color scheme in the active presentation against an RGB triple, and
' reports the stored color when asked. The constructor registers the check's ID and a
' five-argument pattern on Office基準. 判定 and 判定検査 parse the argument string with that pattern, pick
' the scheme by number, and index it by the PpColorSchemeIndex target through App.
Namespace PowerPoint基準
    Public Class プレゼンテーション_配色の設定
        Inherits Office基準

        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "プレゼンテーション_配色の設定" 'For文章表記
            ' Indexes 0 to 2 are red, green and blue, index 3 the scheme slot and index 4 the
            ' scheme number.
            m_ArgmentsPattern判定 = "ByVal R As Integer, ByVal G As Integer, ByVal B As Integer, ByVal 配色対象 As PpColorSchemeIndex, ByVal 配色番号 As Integer"
            m_ArgmentsPatternSetup = "" 'クラス生成後に与えることのできるパラメータ
            m_ArgmentsPatternRemove = "" 'クラス削除時に与えることのできるパラメータ
            m_備考 = "" 'メモがあればここへ
        End Sub

        '判定関数
        '修正タイミングでString(0 to *)として配列を返してくれます
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim コマンド As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' RGB packs the triple as R + G*256 + B*65536, so R=255, G=128, B=0 gives 33023,
                ' and that must equal the slot's stored RGB value.
                Return App.ActivePresentation.ColorSchemes(CInt(コマンド(4)))(CType(CInt(コマンド(3)), Microsoft.Office.Interop.PowerPoint.PpColorSchemeIndex)).RGB = RGB(CInt(コマンド(0)), CInt(コマンド(1)), CInt(コマンド(2)))
            Catch ex As Exception
                ' A missing scheme, an invalid slot or a non-numeric component gives False.
                Return False
            End Try
        End Function

        '判定検査関数
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim コマンド As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' The stored color is reported as the packed integer; 33023 splits back into
                ' R=255, G=128, B=0.
                Return Get判定検査(Argments, App.ActivePresentation.ColorSchemes(CInt(コマンド(4)))(CType(CInt(コマンド(3)), Microsoft.Office.Interop.PowerPoint.PpColorSchemeIndex)).RGB)
            Catch ex As Exception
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
