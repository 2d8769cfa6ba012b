' Builds a log analysis form whose settings are kept in a CATログModel, and shows the selected
' course names when a link is clicked.
Imports System.IO
Imports IxleTia.CATManager
Partial Public Class CATログ分析ツール
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal Invoker As Invoker区分, ByVal _ログ表示方法 As ログ表示方法区分, ByVal 科目ID As String, ByVal コース As Dictionary(Of Integer, String), ByVal スクール As Dictionary(Of String, String), ByVal 集計単位1 As String, ByVal 集計単位2 As String)
        CATログModel = New CATログModel With {.科目ID = 科目ID, .コースc = コース, .スクールc = スクール, .集計単位1 = 集計単位1, .集計単位2 = 集計単位2}
        m_Invoker = Invoker
        ログ表示方法 = _ログ表示方法
        ' Runs before InitializeComponent, so a request for the previous log falls back to the
        ' latest log when no file is found at ローカルファイルパス.
        If ログ表示方法 = ログ表示方法区分.前回のログを表示 AndAlso Not File.Exists(ローカルファイルパス) Then
            MsgBox("前回のログがありませんので、最新のログを表示します")
            ログ表示方法 = ログ表示方法区分.最新のログを表示
        End If
        InitializeComponent()
    End Sub

    Private Sub llbl複数コース名_Click(sender As Object, e As EventArgs) Handles llbl複数コース名.Click
        ' Passes only the dictionary values, so the integer keys are dropped.
        MsgBox(CommonCode.複数コース名(CATログModel.コースc.Select(Function(x) x.Value).ToArray))
    End Sub

End Class
