' Checks whether the font of a cell range on a given worksheet has an expected name. The arguments
' are parsed into a range address, an expected font name and an optional sheet number. The range
' is then looked up on that worksheet of the active workbook through late binding. 判定 returns the
' comparison result, or False on any failure. 判定検査 reports the actual font name or the error
' message via Get判定検査.
Imports IxleTia.Excel基準

Namespace Excel基準
    Public Class フォント名
        Inherits Office基準

        Public Sub New( _
            ByVal Office構造 As Office構造)

            MyBase.New(Office構造)
            m_Office基準ID = "フォント名"

            m_ArgmentsPattern判定 = _
                    "ByVal 範囲 As String, " & _
                    "ByVal vフォント名 As String, " & _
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
                ' Range is typed Object, so Range(...) and Font are late-bound calls. An address
                ' Excel cannot parse makes this throw, and the Catch turns that into False.
                Range = _
                    App.Worksheets(Integer.Parse(ArgmentList(2))). _
                    Range(ArgmentList(0))

                ' For a multi-cell range whose cells use different fonts, Excel gives Null for
                ' Font.Name. The comparison then either throws or is unequal, and the result is
                ' False.
                Return Range.Font.Name = ArgmentList(1)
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

                ' The same lookup as in 判定 is repeated, so the reported name is exactly the value
                ' 判定 would have compared.
                Return Get判定検査(Argments, Range.Font.Name)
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
