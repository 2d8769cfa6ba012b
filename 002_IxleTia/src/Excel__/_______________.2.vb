Imports Microsoft.Office.Interop

Namespace Excel基準

Public Class グラフシート_データラベル_値
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "グラフシート_データラベル_値"
        ' This check takes no sheet number. Index 0 is the expected flag, 1 the series number and
        ' 2 the chart number, which indexes App.Charts, the chart sheets, rather than charts
        ' embedded on a worksheet.
        m_ArgmentsPattern判定 = "ByVal 判定 As Boolean, Optional ByVal 系列番号 As Integer = 1, Optional ByVal グラフ番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim arList1 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

            Return ( _
             App.Charts(Integer.Parse(arList1(2))).SeriesCollection(Integer.Parse(arList1(1))).DataLabels.ShowValue = arList1(0) _
             )
        Catch ex As Exception
            ' A missing chart sheet or series throws and counts as a fail.
            Return False
        End Try
    End Function


    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim arList1 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            Return (Get判定検査(Argments, CStr( _
             App.Charts(Integer.Parse(arList1(2))).SeriesCollection(Integer.Parse(arList1(1))).DataLabels.ShowValue _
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
