' Sets up a viewer form for downloaded log data and fills its list view. The constructor stores
' the filter settings in a model and picks the log source. The build and bind routines choose
' which data view to fill from the name of the selected radio button.
Imports IxleTia.CommonCode
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO

Partial Public Class CAT可視化ツール
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The log display mode is settled before InitializeComponent runs, so form setup already sees
    ''' the fallback to the latest log.
    ''' </summary>
    Sub New(ByVal Invoker As CATManager.Invoker区分, ByVal _ログ表示方法 As CATManager.ログ表示方法区分, ByVal 科目ID As String, ByVal コース As Dictionary(Of Integer, String), ByVal スクール As Dictionary(Of String, String), ByVal 集計単位1 As String, ByVal 集計単位2 As String)
        Me.CAT可視化ツールModel = New CAT可視化ツールModel With {.科目ID = 科目ID, _
                                                                  .コースc = コース, _
                                                                  .スクールc = スクール, _
                                                                  .集計単位1 = 集計単位1, _
                                                                  .集計単位2 = 集計単位2}

        m_Invoker = Invoker
        ログ表示方法 = _ログ表示方法

        'ローカルからログを読み込む場合、読み込むファイルが存在しなければ、最新のログを表示として起動
        If ログ表示方法 = CATManager.ログ表示方法区分.前回のログを表示 AndAlso File.Exists(ローカルファイルパス) = False Then
            MsgBox("前回のログがありませんので、最新のログを表示します")
            ログ表示方法 = CATManager.ログ表示方法区分.最新のログを表示
        End If

        InitializeComponent()

    End Sub

    Private Sub llbl複数コース名_Click(sender As Object, e As EventArgs) Handles llbl複数コース名.Click
        ' Only the course names (the dictionary values) are passed, in the dictionary's
        ' enumeration order.
        MsgBox(複数コース名(CAT可視化ツールModel.コースc.Select(Function(x) x.Value).ToArray))
    End Sub

    Private Sub lvデータ_ビルド()
        ' データ区分 holds a radio button's name; any other value builds nothing.
        Select Case データ区分
            Case "rbすべてのデータ"
                lvデータ_すべてのデータ_ビルド()
            Case "rb利用者データ"
                lvデータ_利用者データ_ビルド()
            Case "rb学部データ"
                lvデータ_学部データ_ビルド()
        End Select
    End Sub
    Private Sub lvデータ_バインド()
        Select Case データ区分
            Case "rbすべてのデータ"
                lvデータ_すべてのデータ_バインド()
            Case "rb利用者データ"
                lvデータ_利用者データ_バインド()
            Case "rb学部データ"
                lvデータ_学部データ_バインド()
        End Select

        ' The labels are refreshed even when no case matched, so the count then reflects the
        ' list's existing items.
        lblダウンロード時刻.Text = "ダウンロート時刻：" & Format(CAT可視化ツールModel.ダウンロード時刻.ToLocalTime, "yy/MM/dd HH:mm:ss")
        lblダウンロード期間.Text = "ダウンロード期間：" & Format(CAT可視化ツールModel.開始日, "yy/MM/dd") & "～" & Format(CAT可視化ツールModel.終了日, "yy/MM/dd")
        lbl件数.Text = "件数：" & lvデータ.Items.Count
    End Sub


End Class
