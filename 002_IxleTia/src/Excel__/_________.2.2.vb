' Checks whether a worksheet holds an expected number of hyperlinks and can report the actual
' count, using the Excel application from the shared Office構造.
Namespace Excel基準


Public Class ハイパーリンク_数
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
        m_Office基準ID = "ハイパーリンク_数"

        ' ParaList(0) is the expected count and ParaList(1) is the sheet number, declared optional
        ' with 1.
        m_ArgmentsPattern判定 = "ByVal 数 As Integer, Optional ByVal シート番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
#End Region

#Region "判定"
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim ParaList As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

            ' Hyperlinks.Count covers every hyperlink on the sheet, so a sheet without links gives
            ' 0 and matches an expected count of 0.
            Return (App.Worksheets(Integer.Parse(CStr(ParaList(1)))).Hyperlinks.Count = ParaList(0))

        Catch ex As Exception
            Return False
        End Try
    End Function

#Region "判定検査"
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim ParaList As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

            ' The count is turned into text with CStr, for example 3 becomes "3", before it goes
            ' into the report.
            Return Get判定検査(Argments, CStr(App.Worksheets(Integer.Parse(CStr(ParaList(1)))).Hyperlinks.Count))

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function
#End Region
#End Region

End Class
End Namespace
