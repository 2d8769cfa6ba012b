' Checks whether text in a cell range on a given worksheet is bold, compared with an expected
' Boolean. The arguments are parsed into a range address, the expected value and an optional sheet
' number. The range is looked up on that worksheet by number, and its Font.Bold is read through
' late binding. 判定 returns the comparison result, or False on any error. 判定検査 reports the actual
' Bold value or the exception text.
Imports IxleTia.Excel基準

Namespace Excel基準
    Public Class フォント_太字
        Inherits Office基準

        Public Sub New( _
            ByVal Office構造 As Office構造)

            MyBase.New(Office構造)
            m_Office基準ID = "フォント_太字"

            ' The parameter named 判定 is the expected bold state and lands at ArgmentList(1).
            m_ArgmentsPattern判定 = _
                    "ByVal 範囲 As String, " & _
                    "ByVal 判定 As Boolean, " & _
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

                ' When cells in the range differ in boldness, Excel returns Null for Bold rather
                ' than True or False. In that case neither expected value matches, and the result
                ' is False.
                Return Range.Font.Bold = ArgmentList(1)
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

                ' The raw Bold value is reported as is, so a mixed range shows up as Null rather
                ' than as a Boolean.
                Return Get判定検査(Argments, Range.Font.Bold)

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
