' Checks whether the footer is shown on a design's slide master in the active presentation. 判定
' compares HeadersFooters.Footer.Visible with the expected MsoTriState from the argument string.
' 判定検査 reports the value read, or the exception message, via Get判定検査.
Imports IxleTia.PowerPoint構造
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
    ''' <summary>
    ''' スライドマスタのフッターの表示
    ''' </summary>
    Public Class スライドマスタ_ヘッダーフッタ_フッター
        Inherits Office基準

        Public Sub New(Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "スライドマスタ_ヘッダーフッタ_フッター"
            ' The pattern has no shape number, so index 0 is the expected state and index 1 is the
            ' 1-based design number.
            m_ArgmentsPattern判定 = "ByVal 判定 As MsoTriState, ByVal デザイン番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim Parameter = GetArgments(Argments, m_ArgmentsPattern判定)

                Return (App.ActivePresentation.Designs(Integer.Parse(Parameter(1))).SlideMaster.HeadersFooters.Footer.Visible = Parameter(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim Parameter = GetArgments(Argments, m_ArgmentsPattern判定)

                ' A design number outside 1 to Designs.Count raises, and the report then carries
                ' the exception message instead of a state.
                Return Me.Get判定検査(Argments, (App.ActivePresentation.Designs(Integer.Parse(Parameter(1))).SlideMaster.HeadersFooters.Footer.Visible))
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
