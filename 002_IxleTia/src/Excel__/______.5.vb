' Checks the value of the lowest filled cell in a chosen column of a worksheet, found by jumping
' upward from the bottom row, and can report that value or the error for diagnostics.
Namespace Excel基準


Public Class 最後の行_値
    Inherits Office基準

#Region "メンバー"
#Region "プロパティ"
    Protected ReadOnly Property App() As Microsoft.Office.Interop.Excel.Application
        Get
            Return CType(m_Office構造.App, Microsoft.Office.Interop.Excel.Application)
        End Get
    End Property
#End Region
#End Region

#Region "コンストラクタ"
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.new(Office構造)
        m_Office基準ID = "最後の行_値"

        ' ParaList(0) is the column number, ParaList(1) the expected value and ParaList(2) the
        ' sheet number, so the sheet index sits last here.
        m_ArgmentsPattern判定 = "ByVal 列 As Integer, ByVal 値 As Object, Optional ByVal シート番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
#End Region

#Region "判定"
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim ParaList As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

            ' The check starts at the column's cell in row App.Rows.Count, and End(xlUp) moves up
            ' to the nearest non-empty cell. For example, column 2 with data in B1:B5 lands on B5.
            ' An empty column lands on row 1.
            Return (App.Worksheets(Integer.Parse(CStr(ParaList(2)))).Cells(App.Rows.Count, Integer.Parse(CStr(ParaList(0)))).End(Microsoft.Office.Interop.Excel.XlDirection.xlUp).Value = ParaList(1))

        Catch ex As Exception
            Return False
        End Try
    End Function

#Region "判定検査"
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim ParaList As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

            ' CStr turns the cell value into text for the report. An error raised here, for
            ' example by a column number that does not parse, falls through to the message path
            ' below.
            Return Get判定検査(Argments, CStr(App.Worksheets(Integer.Parse(CStr(ParaList(2)))).Cells(App.Rows.Count, Integer.Parse(CStr(ParaList(0)))).End(Microsoft.Office.Interop.Excel.XlDirection.xlUp).Value))

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function
#End Region
#End Region

End Class
End Namespace
