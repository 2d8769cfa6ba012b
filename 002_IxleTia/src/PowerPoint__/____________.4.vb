' Checks which bullet character is set for the text of one shape on a design's slide master. 判定
' compares ParagraphFormat.Bullet.Character with an expected integer character code from the
' argument string. 判定検査 reports the code actually found, or the exception message, through
' Get判定検査.
Imports IxleTia.PowerPoint構造
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
    ''' <summary>
    ''' スライドマスタの行頭文字
    ''' </summary>
    Public Class スライドマスタ_行頭文字
        Inherits Office基準

        Public Sub New(Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "スライドマスタ_行頭文字"
            ' The bullet is given as a numeric character code, for example 8226 for the round
            ' bullet •, followed by the 1-based shape and design numbers.
            m_ArgmentsPattern判定 = "ByVal 行頭文字 As Integer, ByVal 図形番号 As Integer, ByVal デザイン番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim Parameter = GetArgments(Argments, m_ArgmentsPattern判定)

                ' Only the first argument is compared; the shape and design numbers only select
                ' the target.
                Return (App.ActivePresentation.Designs(Integer.Parse(Parameter(2))).SlideMaster.Shapes(Integer.Parse(Parameter(1))).TextFrame.TextRange.ParagraphFormat.Bullet.Character = Parameter(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim Parameter = GetArgments(Argments, m_ArgmentsPattern判定)

                Return Me.Get判定検査(Argments, (App.ActivePresentation.Designs(Integer.Parse(Parameter(2))).SlideMaster.Shapes(Integer.Parse(Parameter(1))).TextFrame.TextRange.ParagraphFormat.Bullet.Character))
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
