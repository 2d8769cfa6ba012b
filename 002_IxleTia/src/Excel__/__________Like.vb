' Checks a hyperlink's target address on a worksheet against a VB Like pattern and can report the
' address actually stored, using the Excel application from the shared Office構造.
Namespace Excel基準


Public Class ハイパーリンク_先_Like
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
        m_Office基準ID = "ハイパーリンク_先_Like"

        ' ParaList(0) is the Like pattern for the target, ParaList(1) the 1-based link position
        ' and ParaList(2) the sheet number.
        m_ArgmentsPattern判定 = "ByVal アドレス As String, Optional ByVal リンク番号 As Integer = 1, Optional ByVal シート番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
#End Region

#Region "判定"
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim ParaList As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

            ' Like lets a pattern such as "http*" accept any target beginning with that text. A
            ' link position past the end of the collection raises an error and yields False.
            Return (App.Worksheets(Integer.Parse(CStr(ParaList(2)))).Hyperlinks(Integer.Parse(CStr(ParaList(1)))).Address Like ParaList(0))

        Catch ex As Exception
            Return False
        End Try
    End Function

#Region "判定検査"
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim ParaList As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

            ' The stored target address is reported as it is, so a pattern that fails can be
            ' compared with the real value.
            Return Get判定検査(Argments, CStr(App.Worksheets(Integer.Parse(CStr(ParaList(2)))).Hyperlinks(Integer.Parse(CStr(ParaList(1)))).Address))

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function
#End Region
#End Region

End Class
End Namespace
