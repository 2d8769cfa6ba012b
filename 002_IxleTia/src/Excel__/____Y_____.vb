' Checks the title text on the primary value (Y) axis of one chart embedded on a worksheet against
' an expected string. 判定 returns pass or fail, and 判定検査 passes the actual title, or the error
' message, to Get判定検査.
Imports Microsoft.Office.Interop

Namespace Excel基準

Public Class グラフ_Y軸タイトル
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "グラフ_Y軸タイトル"
        ' The code below reads the parsed arguments in this order: index 0 is the expected title,
        ' 1 the chart number and 2 the sheet number.
        m_ArgmentsPattern判定 = "ByVal タイトル As String, Optional ByVal グラフ番号 As Integer = 1, Optional ByVal シート番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim arList1 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)


            ' A bad index, or an axis with no title, throws and so counts as a fail rather than an
            ' error.
            Return ( _
            App.Worksheets(Integer.Parse(arList1(2))).ChartObjects(Integer.Parse(arList1(1))).Chart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary).AxisTitle.Characters.Text = arList1(0) _
             )
        Catch ex As Exception
            Return False
        End Try
    End Function


    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim arList1 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

            Return (Get判定検査(Argments, CStr( _
            App.Worksheets(Integer.Parse(arList1(2))).ChartObjects(Integer.Parse(arList1(1))).Chart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary).AxisTitle.Characters.Text _
             )))
        Catch ex As Exception
            ' The exception message takes the place of the actual value, so the report still shows
            ' why the lookup failed.
            Return (Get判定検査(Argments, CStr(ex.Message)))
        End Try
    End Function


    Protected ReadOnly Property App() As Excel.Application
        Get
            Return m_Office構造.App
        End Get
    End Property
End Class

End Namespace
