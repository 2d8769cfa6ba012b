' Checks the type of one shape on a design's slide master in the active presentation. The
' constructor sets the ID and the pattern. 判定 compares Shape.Type with the expected MsoShapeType,
' and 判定検査 hands the type actually read, or the error message, to Get判定検査.
Imports IxleTia.PowerPoint構造
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
    ''' <summary>
    ''' スライドマスタの図形の種類
    ''' </summary>
    Public Class スライドマスタ_図形_タイプ
        Inherits Office基準

        Public Sub New(Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "スライドマスタ_図形_タイプ"
            ' The expected type is given as an MsoShapeType value, for example 14 for
            ' msoPlaceholder, ahead of the shape and design numbers.
            m_ArgmentsPattern判定 = "ByVal 位置 As MsoShapeType, ByVal 図形番号 As Integer, ByVal デザイン番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim Parameter = GetArgments(Argments, m_ArgmentsPattern判定)

                ' Expecting a placeholder (14) when the shape is a picture (13) returns False, as
                ' does any lookup error.
                Return (App.ActivePresentation.Designs(Integer.Parse(Parameter(2))).SlideMaster.Shapes(Integer.Parse(Parameter(1))).Type = Parameter(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim Parameter = GetArgments(Argments, m_ArgmentsPattern判定)

                Return Me.Get判定検査(Argments, (App.ActivePresentation.Designs(Integer.Parse(Parameter(2))).SlideMaster.Shapes(Integer.Parse(Parameter(1))).Type))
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
