' Checks whether the font color index of a cell range on a given worksheet equals an expected
' Excel.XlColorIndex value. The range is resolved from the sheet number and address through late
' binding. Font.ColorIndex is then compared with the expected value. 判定 returns the match, or
' False on any error. 判定検査 reports the actual index or the exception message through Get判定検査.
Imports IxleTia.Excel基準

Namespace Excel基準
    Public Class フォント_色
        Inherits Office基準

        Public Sub New( _
            ByVal Office構造 As Office構造)

            MyBase.New(Office構造)
            m_Office基準ID = "フォント_色"

            ' ArgmentList(1) holds the expected color index. ArgmentList(2) holds the sheet
            ' number, and the range lookups below index into it.
            m_ArgmentsPattern判定 = _
                    "ByVal 範囲 As String, " & _
                    "ByVal 色 As Excel.XlColorIndex, " & _
                    "Optional ByVal シート番号 As Integer = 1"

            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""

        End Sub

        Public Overrides Function 判定( _
            ByVal Argments As String) As Boolean

            Try
                Dim ArgmentList As ArrayList
                ArgmentList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                Dim Range As Object
                Range = _
                    App.Worksheets(Integer.Parse(ArgmentList(2))). _
                    Range(ArgmentList(0))

                ' Both sides go through late-bound equality, so an expected 3 matches a ColorIndex
                ' of 3 even if the list holds it as text. A Null from mixed colors never matches.
                Return Range.Font.ColorIndex = ArgmentList(1)
            Catch ex As Exception
                Return False
            End Try

        End Function

        Public Overrides Function 判定検査( _
                ByVal Argments As String) As String

            Try
                Dim ArgmentList As ArrayList
                ArgmentList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                Dim Range As Object
                Range = _
                    App.Worksheets(Integer.Parse(ArgmentList(2))). _
                    Range(ArgmentList(0))

                ' ColorIndex is passed as a raw number, so the report shows the index itself
                ' rather than a color.
                Return Get判定検査(Argments, Range.Font.ColorIndex)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try

        End Function

        Protected ReadOnly Property App As Microsoft.Office.Interop.Excel.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

    End Class


End Namespace
