' Tests whether text in one shape on a design's slide master in the active presentation is bold.
' 判定 parses the argument string with the pattern set in the constructor and compares Font.Bold
' with the expected value. 判定検査 follows the same path but passes the actual value, or the
' exception message, to Get判定検査.
Imports IxleTia.PowerPoint構造
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
    ''' <summary>
    ''' スライドマスタの文字の太字
    ''' </summary>
    Public Class スライドマスタ_太字
        Inherits Office基準

        Public Sub New(Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "スライドマスタ_太字"
            ' Parsed values are read by position: 0 is the expected state, 1 the shape index and 2
            ' the design index.
            m_ArgmentsPattern判定 = "ByVal 判定 As MsoTriState, ByVal 図形番号 As Integer, ByVal デザイン番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim Parameter = GetArgments(Argments, m_ArgmentsPattern判定)

                ' Text with mixed bold reads as msoTriStateMixed (-2), so expecting msoTrue (-1)
                ' gives False.
                Return (App.ActivePresentation.Designs(Integer.Parse(Parameter(2))).SlideMaster.Shapes(Integer.Parse(Parameter(1))).TextFrame.TextRange.Font.Bold = Parameter(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim Parameter = GetArgments(Argments, m_ArgmentsPattern判定)

                Return Me.Get判定検査(Argments, (App.ActivePresentation.Designs(Integer.Parse(Parameter(2))).SlideMaster.Shapes(Integer.Parse(Parameter(1))).TextFrame.TextRange.Font.Bold))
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
