' Checks whether a worksheet's page setup prints the row and column headings and can report the
' current setting, using the Excel application from the shared Office構造.
Namespace Excel基準


Public Class ページ設定_行列番号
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
        m_Office基準ID = "ページ設定_行列番号"

        ' ParaList(0) holds the expected Boolean flag and ParaList(1) the sheet number, declared
        ' optional with 1.
        m_ArgmentsPattern判定 = "ByVal 判定 As Boolean, Optional ByVal シート番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
#End Region

#Region "判定"
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim ParaList As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

            ' PrintHeadings is a Boolean, and the check passes only when it equals the requested
            ' flag.
            Return (App.Worksheets(Integer.Parse(CStr(ParaList(1)))).PageSetup.PrintHeadings = ParaList(0))

        Catch ex As Exception
            Return False
        End Try
    End Function

#Region "判定検査"
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim ParaList As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

            ' CStr turns the flag into "True" or "False" for the report. A bad sheet number goes
            ' to the message path below instead.
            Return Get判定検査(Argments, CStr(App.Worksheets(Integer.Parse(CStr(ParaList(1)))).PageSetup.PrintHeadings))

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function
#End Region
#End Region

End Class
End Namespace
