' Checks which cell a given hyperlink on a worksheet sits in, comparing that cell's address with
' an expected string, and can report the address actually found.
Namespace Excel基準


Public Class ハイパーリンク_元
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
        m_Office基準ID = "ハイパーリンク_元"

        ' ParaList(0) is the expected cell address, ParaList(1) the 1-based position of the link
        ' in the sheet's Hyperlinks collection, and ParaList(2) the sheet number.
        m_ArgmentsPattern判定 = "ByVal セル番地 As String, Optional ByVal リンク番号 As Integer = 1, Optional ByVal シート番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
#End Region

#Region "判定"
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim ParaList As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

            ' Range.Address returns the absolute form by default, such as "$B$3", so the expected
            ' string must use that form to match. A link number above the count raises an error,
            ' which gives False.
            Return (App.Worksheets(Integer.Parse(CStr(ParaList(2)))).Hyperlinks(Integer.Parse(CStr(ParaList(1)))).Range.Address = ParaList(0))

        Catch ex As Exception
            Return False
        End Try
    End Function

#Region "判定検査"
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim ParaList As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

            Return Get判定検査(Argments, CStr(App.Worksheets(Integer.Parse(CStr(ParaList(2)))).Hyperlinks(Integer.Parse(CStr(ParaList(1)))).Range.Address))

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function
#End Region
#End Region

End Class
End Namespace
