' Checks whether the date-and-time placeholder is shown on a design's slide master in the active
' presentation. Unlike the shape checks, it takes no shape number. 判定 compares
' HeadersFooters.DateAndTime.Visible with the expected MsoTriState, and 判定検査 reports the actual
' state, or the error text, through Get判定検査.
Imports IxleTia.PowerPoint構造
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
    ''' <summary>
    ''' スライドマスタの日付の表示
    ''' </summary>
    Public Class スライドマスタ_ヘッダーフッタ_日付
        Inherits Office基準

        Public Sub New(Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "スライドマスタ_ヘッダーフッタ_日付"
            ' There are only two arguments, so the design number is Parameter(1), not Parameter(2)
            ' as in the shape checks.
            m_ArgmentsPattern判定 = "ByVal 判定 As MsoTriState, ByVal デザイン番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim Parameter = GetArgments(Argments, m_ArgmentsPattern判定)

                ' Expecting msoTrue (-1) while the date is hidden (msoFalse, 0) returns False.
                Return (App.ActivePresentation.Designs(Integer.Parse(Parameter(1))).SlideMaster.HeadersFooters.DateAndTime.Visible = Parameter(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim Parameter = GetArgments(Argments, m_ArgmentsPattern判定)

                Return Me.Get判定検査(Argments, (App.ActivePresentation.Designs(Integer.Parse(Parameter(1))).SlideMaster.HeadersFooters.DateAndTime.Visible))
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
