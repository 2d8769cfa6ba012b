' Checks whether a cell range on a given worksheet carries a named style. Both methods parse the
' arguments into a range address, an expected style name and a sheet number that defaults to 1.
' They then resolve the range through the application's Worksheets collection. 判定 compares the
' style's Name with the expected text. 判定検査 passes the actual name, or any exception message, to
' Get判定検査 for reporting.
Imports IxleTia.Excel基準

Namespace Excel基準
    Public Class スタイル名
        Inherits Office基準

        Public Sub New( _
            ByVal Office構造 As Office構造)


            MyBase.New(Office構造)
            m_Office基準ID = "スタイル名"

            ' The indices used below depend on this order: ArgmentList(0) is the range, (1) the
            ' style name and (2) the sheet number.
            m_ArgmentsPattern判定 = _
                    "ByVal 範囲 As String, " & _
                    "ByVal vスタイル名 As String, " & _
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
                ' The sheet number is parsed from its list item. A non-numeric value, a sheet
                ' index beyond the worksheet count, or an address Excel cannot read makes this
                ' throw, and the method returns False.
                Range = _
                    App.Worksheets(Integer.Parse(ArgmentList(2))). _
                    Range(ArgmentList(0))

                ' Range is late-bound Object, so its Style is cast to the interop Style type
                ' before Name is read.
                Return CType(Range.Style, Microsoft.Office.Interop.Excel.Style).Name = ArgmentList(1)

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

                Return Get判定検査(Argments, CType(Range.Style, Microsoft.Office.Interop.Excel.Style).Name)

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
