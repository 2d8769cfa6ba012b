' Checks the Excel workbook reached through the shared Office構造: a sheet's page zoom, a range's
' formula, a sheet's name and the worksheet count. Each constructor sets an ID and an argument
' pattern. 判定 parses the argument string with GetArgments against that pattern, reads the live
' value through the interop App and compares it with the expected value. 判定検査 reads the same value
' and passes it, with the raw arguments, to Get判定検査. On failure it passes the exception message
' instead. The Setup and Remove patterns are left empty.
Namespace Excel基準
    Public Class ページ設定_ズーム

        Inherits Office基準

        Public Sub New(Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "ページ設定_ズーム"
            ' The order in the pattern fixes the ArrayList indices read below: index 0 is the
            ' expected zoom and index 1 is the sheet number.
            m_ArgmentsPattern判定 = "ByVal 判定 As Boolean, Optional ByVal シート番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""

        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean

            Try
                Dim objArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Integer.Parse turns the sheet argument into a 1-based Worksheets index. Zoom and
                ' the expected value are compared as late-bound Objects.
                Return (App.Worksheets(Integer.Parse(objArgments(1))).PageSetup.Zoom = objArgments(0))
            Catch ex As Exception
                ' Any exception becomes a plain mismatch rather than an error. This covers an
                ' unparsable sheet number, an index past the last sheet or a missing workbook.
                Return False
            End Try

        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String

            Try
                Dim objArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Uses the same lookup as 判定, but returns the actual zoom so a report can show
                ' what was found.
                Return Get判定検査(Argments, App.Worksheets(Integer.Parse(objArgments(1))).PageSetup.Zoom)
            Catch ex As Exception
                ' The error text takes the place of the actual value, so the report still says why
                ' the check could not run.
                Return Get判定検査(Argments, ex.Message)
            End Try

        End Function

        ''' <summary>
        ''' Each class defines its own copy of this accessor. It reads the Application held by the
        ''' Office構造 given to the base constructor.
        ''' </summary>
        Protected ReadOnly Property App As Microsoft.Office.Interop.Excel.Application
            Get
                Return m_Office構造.App
            End Get
        End Property


    End Class
    Public Class セル_数式

        Inherits Office基準

        Public Sub New(Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "セル_数式"
            ' Index 0 is the range address, index 1 is the expected formula and index 2 is the
            ' sheet number.
            m_ArgmentsPattern判定 = "ByVal 範囲 As String, ByVal v数式 As String, Optional ByVal シート番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""

        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean

            Try
                Dim objArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' For a multi-cell range, Formula yields an array. Comparing that with a string
                ' fails, so the result is False from the Catch.
                Return (App.Worksheets(Integer.Parse(objArgments(2))).Range(objArgments(0)).Formula = objArgments(1))
            Catch ex As Exception
                Return False
            End Try

        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String

            Try
                Dim objArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.Worksheets(Integer.Parse(objArgments(2))).Range(objArgments(0)).Formula)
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
    Public Class シート_名前

        Inherits Office基準

        Public Sub New(Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "シート_名前"
            ' Unlike the other classes, the sheet number comes first here, at index 0, and the
            ' expected name is at index 1.
            m_ArgmentsPattern判定 = "ByVal シート番号 As Integer, ByVal 名前 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""

        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean

            Try
                Dim objArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return (App.Worksheets(Integer.Parse(objArgments(0))).Name = objArgments(1))
            Catch ex As Exception
                Return False
            End Try

        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String

            Try
                Dim objArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.Worksheets(Integer.Parse(objArgments(0))).Name)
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
    Public Class シート_数

        Inherits Office基準

        Public Sub New(Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "シート_数"
            ' The only argument is the expected count, at index 0.
            m_ArgmentsPattern判定 = "ByVal 数 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""

        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean

            Try
                Dim objArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Worksheets.Count counts worksheets only, so chart sheets in the workbook do not
                ' add to it.
                Return (App.Worksheets.Count = objArgments(0))
            Catch ex As Exception
                Return False
            End Try

        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String

            Try
                Dim objArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' The arguments are parsed only so that a malformed string still reaches the
                ' Catch. The value reported is the count alone.
                Return Get判定検査(Argments, App.Worksheets.Count)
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
