' Checks a cell's comment text against a VB Like pattern and can report the comment text actually
' found, using the Excel application from the shared Office構造.
Namespace Excel基準


Public Class コメント_文字列_Like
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
        m_Office基準ID = "コメント_文字列_Like"

        ' ParaList(0) is a range address such as "A1", ParaList(1) is the Like pattern and
        ' ParaList(2) is the sheet number.
        m_ArgmentsPattern判定 = "ByVal 範囲 As String, ByVal 文字列 As String, Optional ByVal シート番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
#End Region

#Region "判定"
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim ParaList As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

            ' The Like operator applies wildcards, so "*total*" matches any comment containing
            ' "total". A cell without a comment gives Nothing for Comment, which raises an error
            ' and yields False.
            Return (App.Worksheets(Integer.Parse(CStr(ParaList(2)))).Range(ParaList(0)).Comment.Text Like ParaList(1))

        Catch ex As Exception
            Return False
        End Try
    End Function

#Region "判定検査"
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim ParaList As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

            ' The report shows the raw comment text, so a failed pattern can be compared against
            ' it by hand.
            Return Get判定検査(Argments, CStr(App.Worksheets(Integer.Parse(CStr(ParaList(2)))).Range(ParaList(0)).Comment.Text))

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function
#End Region
#End Region

End Class
End Namespace
