' Checks whether a worksheet's left page header text equals an expected string, reading the sheet
' through the Excel application held in the shared Office構造, and can also report the actual header
' text for diagnostics.
Namespace Excel基準


Public Class ヘッダー_左
    Inherits Office基準

#Region "メンバー"
#Region "プロパティ"
    Protected ReadOnly Property App() As Microsoft.Office.Interop.Excel.Application
        Get
            ' Casts the base class's application object to the Excel Interop Application so that
            ' worksheets and their page setup can be reached.
            Return CType(m_Office構造.App, Microsoft.Office.Interop.Excel.Application)
        End Get
    End Property
#End Region
#End Region

#Region "コンストラクタ"
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.new(Office構造)
        m_Office基準ID = "ヘッダー_左"

        ' The order of the arguments fixes the indexes used below: ParaList(0) is the expected
        ' text and ParaList(1) is the sheet number, declared optional with 1.
        m_ArgmentsPattern判定 = "ByVal 文字列 As String, Optional ByVal シート番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
#End Region

#Region "判定"
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim ParaList As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

            Return (App.Worksheets(Integer.Parse(CStr(ParaList(1)))).PageSetup.LeftHeader = ParaList(0))

        Catch ex As Exception
            ' Any failure, such as a sheet number that does not parse or does not exist, is
            ' reported as a mismatch rather than thrown.
            Return False
        End Try
    End Function

#Region "判定検査"
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim ParaList As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

            Return Get判定検査(Argments, CStr(App.Worksheets(Integer.Parse(CStr(ParaList(1)))).PageSetup.LeftHeader))

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function
#End Region
#End Region

End Class
End Namespace
