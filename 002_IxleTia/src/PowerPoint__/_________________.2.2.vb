' Checks that one shape on a design's slide master sits at or to the right of a threshold. 判定
' tests Shape.Left against the Single from the argument string. 判定検査 reports the actual Left, or
' the error message, through Get判定検査.
Imports IxleTia.PowerPoint構造
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
    ''' <summary>
    ''' スライドマスタの図形の左位置
    ''' </summary>
    Public Class スライドマスタ_図形_左位置_以上
        Inherits Office基準

        Public Sub New(Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "スライドマスタ_図形_左位置_以上"
            ' Left is measured in points from the slide's left edge; the threshold comes before
            ' the shape and design numbers.
            m_ArgmentsPattern判定 = "ByVal 位置 As Single, ByVal 図形番号 As Integer, ByVal デザイン番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim Parameter = GetArgments(Argments, m_ArgmentsPattern判定)

                ' The bound is inclusive: a threshold of 72 passes for Left 72 or 100.5 and fails
                ' for 71.9. A lookup error also gives False.
                Return (App.ActivePresentation.Designs(Integer.Parse(Parameter(2))).SlideMaster.Shapes(Integer.Parse(Parameter(1))).Left >= Parameter(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim Parameter = GetArgments(Argments, m_ArgmentsPattern判定)

                Return Me.Get判定検査(Argments, (App.ActivePresentation.Designs(Integer.Parse(Parameter(2))).SlideMaster.Shapes(Integer.Parse(Parameter(1))).Left))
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
