Imports Microsoft.Office.Interop

Namespace Excel基準

Public Class グラフ_凡例
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "グラフ_凡例"
        ' The code below reads the parsed arguments in this order: index 0 is the expected flag, 1
        ' the chart number and 2 the sheet number.
        m_ArgmentsPattern判定 = "ByVal 判定 As Boolean, Optional ByVal グラフ番号 As Integer = 1, Optional ByVal シート番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim arList1 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)


            ' Any lookup failure, such as a chart or sheet number out of range, is caught and
            ' counts as a fail.
            Return ( _
            App.Worksheets(Integer.Parse(arList1(2))).ChartObjects(Integer.Parse(arList1(1))).Chart.HasLegend = arList1(0) _
             )
        Catch ex As Exception
            Return False
        End Try
    End Function


    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim arList1 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            Return (Get判定検査(Argments, CStr( _
            App.Worksheets(Integer.Parse(arList1(2))).ChartObjects(Integer.Parse(arList1(1))).Chart.HasLegend _
             )))
        Catch ex As Exception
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
