' Checks the fill colour of one conditional format on a worksheet range. Arguments are parsed into
' the range, condition index, expected colour and sheet number (default 1), at indexes 0 to 3. 判定
' compares the Interior.Color of the selected FormatCondition with the expected value. 判定検査
' reports the colour read, or the error message, through Get判定検査.
Namespace Excel基準
Public Class 条件付き書式_塗りつぶしの色 : Inherits Office基準
    '■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■
    ''コンストラクタメソッド
    '■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "条件付き書式_塗りつぶしの色"
        m_ArgmentsPattern判定 = "ByVal 範囲 As String, ByVal 条件付き書式番号 As Integer, ByVal 色 As Interger, Optional ByVal シート番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub


    '■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■
    ''検査処理-判定
    '■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' For example, parsed values "C3", 1, 255, 1 read
            ' Worksheets(1).Range("C3").FormatConditions(1).Interior.Color and return True only
            ' when it equals 255. Any lookup error returns False.
            Return App.Worksheets(Integer.Parse(引数(3))).Range(引数(0)).FormatConditions(Integer.Parse(引数(1))).Interior.Color = 引数(2)
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, App.Worksheets(Integer.Parse(引数(3))).Range(引数(0)).FormatConditions(Integer.Parse(引数(1))).Interior.Color)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    '■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■
    ''内部同位プロパティ
    '■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■
    Protected ReadOnly Property App() As Microsoft.Office.Interop.Excel.Application
        Get
            ' App is read from the shared Office構造 on every access, so each check sees whichever
            ' Excel instance that structure holds at the time of the call.
            Return m_Office構造.App
        End Get
    End Property
End Class
End Namespace
