' Checks the Type of one conditional format on a worksheet range against an expected value. Both
' methods parse the argument string with the constructor's pattern. They then select the sheet,
' the range and the numbered format condition. 判定 returns whether Type matches, and 判定検査 reports
' the actual Type or the error message through Get判定検査.
Namespace Excel基準
Public Class 条件付き書式_タイプ
    Inherits Office基準
    Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "条件付き書式_タイプ"
        ' Args indexes follow this order: 0 is the range, 1 the format index, 2 the expected type
        ' and 3 the sheet number.
        m_ArgmentsPattern判定 = "ByVal 範囲 As String, ByVal 条件付き書式番号 As Integer, ByVal タイプ As Interger, Optional ByVal シート番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Args As ArrayList
            Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            Return App.Worksheets(Integer.Parse(Args(3))).Range(Args(0)).FormatConditions(Integer.Parse(Args(1))).Type = Args(2)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Args As ArrayList
            Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' The found Type is reported instead of a match result, so a mismatch shows the actual
            ' value.
            Return Get判定検査(Argments, App.Worksheets(Integer.Parse(Args(3))).Range(Args(0)).FormatConditions(Integer.Parse(Args(1))).Type)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Microsoft.Office.Interop.Excel.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

End Class
End Namespace
