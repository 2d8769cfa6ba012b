' Matches the footer text on a design's slide master against a VB Like pattern. 判定 applies Like to
' HeadersFooters.Footer.Text using the pattern from the argument string. 判定検査 reports the actual
' footer text, or the exception message, through Get判定検査.
Imports IxleTia.PowerPoint構造
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
    ''' <summary>
    ''' スライドマスタのフッターのテキストの内容
    ''' </summary>
    Public Class スライドマスタ_ヘッダーフッタ_フッター_テキスト_Like
        Inherits Office基準

        Public Sub New(Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "スライドマスタ_ヘッダーフッタ_フッター_テキスト_Like"
            ' The pattern string comes first and the design number second, so the design number is
            ' Parameter(1).
            m_ArgmentsPattern判定 = "ByVal テキスト As String, ByVal デザイン番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim Parameter = GetArgments(Argments, m_ArgmentsPattern判定)

                ' Like supports *, ?, # and [ ] character classes, so the pattern "Page *" matches
                ' "Page 3". Case sensitivity follows the file's Option Compare setting.
                Return (App.ActivePresentation.Designs(Integer.Parse(Parameter(1))).SlideMaster.HeadersFooters.Footer.Text Like Parameter(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim Parameter = GetArgments(Argments, m_ArgmentsPattern判定)

                Return Me.Get判定検査(Argments, (App.ActivePresentation.Designs(Integer.Parse(Parameter(1))).SlideMaster.HeadersFooters.Footer.Text))
            Catch ex As Exception
                Return Me.Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App As PowerPoint.Application
            Get
                Return CType(m_Office構造.App, PowerPoint.Application)
            End Get
        End Property

    End Class


End Namespace
