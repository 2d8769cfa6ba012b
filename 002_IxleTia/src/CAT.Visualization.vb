Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>CAT可視化ツールの操作：能力値・成長性のヒストグラム、グラフの設定・コピー・保存・印刷、データの一覧・CSV・開く・保存、統計量</summary>
Partial Public Class CAT可視化ツール

    ''' <summary>いま描いているグラフのデータ（階級ごとの人数）</summary>
    Public Property グラフデータ As DataTable
    ''' <summary>直前に開いた・保存したグラフのファイル</summary>
    Private m_グラフファイル As String
    ''' <summary>直前に開いた一覧（テストはこれを読む）</summary>
    Public Property 直前の分析結果 As CAT分析結果

    ''' <summary>
    ''' True when the ability graph is chosen; otherwise the growth graph is drawn.
    ''' </summary>
    Private ReadOnly Property 能力値グラフ As Boolean
        Get
            Return rb能力値.Checked
        End Get
    End Property

    Private ReadOnly Property 現在のManager As ヒストグラムManager
        Get
            ' Picks the manager for the graph type now selected; class settings and statistics go
            ' through it.
            Return If(能力値グラフ, manager能力値, manager成長性)
        End Get
    End Property

#Region "グラフ"
    ''' <summary>
    ''' 選んだOffice区分のログを利用者ごとに試験順に並べ、能力値（最初・最後・最高の偏差値）または
    ''' 成長性（最初と最後・最初と最高の差）のヒストグラムを描く。1度しか試験していない利用者は指定したときだけ。
    ''' </summary>
    Public Sub グラフ描画()
        ' Only the checkboxes that belong to the chosen graph type are enabled.
        ck最初.Enabled = 能力値グラフ : ck最後.Enabled = 能力値グラフ : ck最高.Enabled = 能力値グラフ
        ck最初最後差.Enabled = Not 能力値グラフ : ck最初最高差.Enabled = Not 能力値グラフ
        Dim Office区分 = CommonCode.グループボックス選択項目取得(gpOffice区分)
        ' Keeps only logs whose Office区分 equals the name returned for the selected button in
        ' gpOffice区分. Each user's scores are sorted by start time, and a missing 偏差値 is read as 0.
        ' Users with one test are kept only when the checkbox is on. For example, scores 48, 55
        ' and 51 give first 48, last 51, best 55, growth 3 and best-minus-first 7.
        Dim 利用者c = ログc.Where(Function(x) x.Office区分 = Office区分).GroupBy(Function(x) x.利用者識別子文字列).
            Select(Function(g) g.OrderBy(Function(x) x.試験開始時間).Select(Function(x) x.偏差値.GetValueOrDefault).ToArray).
            Where(Function(v) v.Length > 1 OrElse ck1度しか試験を実施していない利用者を含める.Checked).ToArray
        Dim 系列 As New List(Of ヒストグラムデータ)
        ' Adds one series for each checked box, named by the box text and holding one value per
        ' user.
        Dim 加える = Sub(ck As CheckBox, f As Func(Of Double(), Double))
                      If ck.Checked Then 系列.Add(New ヒストグラムデータ With {.データ名 = ck.Text, .データ = 利用者c.Select(f).ToArray})
                  End Sub
        If 能力値グラフ Then
            加える(ck最初, Function(v) v.First) : 加える(ck最後, Function(v) v.Last) : 加える(ck最高, Function(v) v.Max)
            ' A new manager is created on every draw, replacing the previous one together with any
            ' class settings made on it.
            manager能力値 = New ヒストグラムManager(0)
        Else
            加える(ck最初最後差, Function(v) v.Last - v.First) : 加える(ck最初最高差, Function(v) v.Max - v.First)
            manager成長性 = New ヒストグラムManager(0)
        End If
        ChartMain.Series.Clear()
        ' With no checked series or no users, the chart stays empty and グラフデータ becomes Nothing,
        ' which the menu handlers report as no graph.
        If 系列.Count = 0 OrElse 利用者c.Length = 0 Then グラフデータ = Nothing : Exit Sub
        現在のManager.データ_バインド("偏差値", 系列.ToArray)
        グラフデータを描く(現在のManager.GetDataTable)
    End Sub

    ''' <summary>
    ''' Column 0 of dt is the X value of each row, and every later column becomes one column series.
    ''' </summary>
    Private Sub グラフデータを描く(ByVal dt As DataTable)
        グラフデータ = dt
        ChartMain.Series.Clear()
        If dt Is Nothing Then Exit Sub
        For i = 1 To dt.Columns.Count - 1
            Dim s = ChartMain.Series.Add(dt.Columns(i).ColumnName)
            s.ChartType = SeriesChartType.Column
            For Each r As DataRow In dt.Rows
                s.Points.AddXY(r(0), r(i))
            Next
        Next
        Dim m = 現在のManager?.グラフ階級Manager
        If m IsNot Nothing Then
            ' The X axis is widened by one class width on each side: width 5 with range 30 to 70
            ' shows 25 to 75. A table opened from a file uses whatever range the current manager
            ' holds.
            ChartMain.ChartAreas(0).AxisX.Minimum = m.最小値 - m.階級幅
            ChartMain.ChartAreas(0).AxisX.Maximum = m.最大値 + m.階級幅
        End If
    End Sub

    Private Sub グラフの条件_CheckedChanged(sender As Object, e As EventArgs) Handles rb能力値.CheckedChanged, rb成長性.CheckedChanged, ck最初.CheckedChanged, ck最後.CheckedChanged, ck最高.CheckedChanged,
        ck最初最後差.CheckedChanged, ck最初最高差.CheckedChanged, ck1度しか試験を実施していない利用者を含める.CheckedChanged, Word.CheckedChanged, Excel.CheckedChanged, PowerPoint.CheckedChanged
        ' Redraws on any condition change, but not before logs exist or for a radio button being
        ' unchecked.
        If CAT可視化ツールModel.CATログc Is Nothing OrElse (TypeOf sender Is RadioButton AndAlso Not DirectCast(sender, RadioButton).Checked) Then Exit Sub
        グラフ描画()
    End Sub

    ''' <summary>階級幅・最小値・最大値を指定する（既定値：データから決める）</summary>
    Private Sub llblグラフの設定_Click(sender As Object, e As EventArgs) Handles llblグラフの設定.Click
        Dim m = 現在のManager?.グラフ階級Manager
        If m Is Nothing Then MsgBox("グラフがありません") : Exit Sub
        Dim d = New CATグラフ設定
        ' The dialog starts with the current class width, minimum and maximum.
        d.txt階級幅.Text = m.階級幅 : d.txt最小値.Text = m.最小値 : d.txt最大値.Text = m.最大値
        ' OK applies the typed values, Yes restores the defaults and redraws, and any other result
        ' changes nothing.
        Select Case d.ShowDialog(Me)
            Case DialogResult.OK
                グラフの設定を適用(CDbl(d.txt階級幅.Text), CDbl(d.txt最小値.Text), CDbl(d.txt最大値.Text))
            Case DialogResult.Yes
                m.既定値にする()
                グラフデータを描く(現在のManager.GetDataTable)
        End Select
    End Sub

    ''' <summary>
    ''' Needs a current manager with a class manager, since neither is checked for Nothing here.
    ''' </summary>
    Public Sub グラフの設定を適用(ByVal 階級幅 As Double, ByVal 最小値 As Double, ByVal 最大値 As Double)
        Dim m = 現在のManager.グラフ階級Manager
        m.階級幅 = 階級幅 : m.最小値 = 最小値 : m.最大値 = 最大値
        グラフデータを描く(現在のManager.GetDataTable)
        ' The link label shows the settings text after they are applied.
        llblグラフの設定.Text = m.グラフの設定文字列
    End Sub

    Private Sub btnグラフツール_Click(sender As Object, e As EventArgs) Handles btnグラフツール.Click
        ' Opens the menu just below the button.
        contextグラフツール.Show(btnグラフツール, New Point(0, btnグラフツール.Height))
    End Sub

    Private Sub menuグラフをクリップボードにコピー_Click(sender As Object, e As EventArgs) Handles menuグラフをクリップボードにコピー.Click
        ' The chart is rendered into memory as a bitmap and placed on the clipboard as an image.
        Using ms As New MemoryStream
            ChartMain.SaveImage(ms, ChartImageFormat.Bmp)
            Clipboard.SetImage(New Bitmap(ms))
        End Using
    End Sub

    Private Sub menuグラフをファイルに保存_Click(sender As Object, e As EventArgs) Handles menuグラフをファイルに保存.Click
        Dim d As New SaveFileDialog With {.Filter = "PNG(*.png)|*.png", .FileName = "CAT可視化ツール.png", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}
        If d.ShowDialog(Me) = DialogResult.OK Then ChartMain.SaveImage(d.FileName, ChartImageFormat.Png)
    End Sub

    Private Sub menuグラフを印刷_Click(sender As Object, e As EventArgs) Handles menuグラフを印刷.Click
        ' True shows the print dialog first.
        ChartMain.Printing.Print(True)
    End Sub

    Private Sub menuグラフデータを表示_Click(sender As Object, e As EventArgs) Handles menuグラフデータを表示.Click
        ' Column names become headers, and each DataRow's ItemArray becomes one row.
        If グラフデータ Is Nothing Then MsgBox("グラフがありません") : Exit Sub
        一覧を表示("グラフデータ", グラフデータ.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray, グラフデータ.Rows.Cast(Of DataRow).Select(Function(r) r.ItemArray))
    End Sub

    Private Sub menuグラフデータをCSV出力_Click(sender As Object, e As EventArgs) Handles menuグラフデータをCSV出力.Click
        If グラフデータ Is Nothing Then MsgBox("グラフがありません") : Exit Sub
        Dim f = CommonCode.CSV出力先を取得("CATグラフデータ")
        ' An empty result from the destination prompt skips writing.
        If f <> "" Then CommonCode.DataTableToCSV(グラフデータ, f)
    End Sub

    ''' <summary>グラフの系列ごとの件数・最小値・最大値・中央値・平均値・標準偏差</summary>
    Private Sub menu統計量表示_Click(sender As Object, e As EventArgs) Handles menu統計量表示.Click
        ' Series with no values show an empty statistic instead of calling 統計量文字列.
        Dim y = 現在のManager?.Yデータc
        If y Is Nothing Then MsgBox("グラフがありません") : Exit Sub
        一覧を表示("統計量", {"系列", "件数", "統計量"}, y.Select(Function(x) New Object() {x.データ名, x.データ.Length, If(x.データ.Length = 0, "", x.統計量文字列)}))
    End Sub

    Private Function グラフのファイル名() As String
        ' Replaces the final extension; for example, CATVisualization.コース選択.K01.xml becomes
        ' CATVisualization.コース選択.K01.Graph.xml.
        Return Path.ChangeExtension(ローカルファイルパス, ".Graph.xml")
    End Function

    Private Sub menu開くg_Click(sender As Object, e As EventArgs) Handles menu開くg.Click
        Dim d As New OpenFileDialog With {.Filter = "グラフ(*.Graph.xml)|*.Graph.xml", .InitialDirectory = Path.GetDirectoryName(ローカルファイルパス)}
        If d.ShowDialog(Me) = DialogResult.OK Then グラフを開く(d.FileName)
    End Sub

    Public Sub グラフを開く(ByVal ファイル As String)
        Dim dt As New DataTable
        ' グラフを保存 writes the schema inline, so ReadXml can rebuild the columns and their types in
        ' this empty table.
        dt.ReadXml(ファイル)
        グラフデータを描く(dt)
        ' Remembered so the overwrite command writes back to the opened file.
        m_グラフファイル = ファイル
    End Sub

    Private Sub menu名前を付けて保存g_Click(sender As Object, e As EventArgs) Handles menu名前を付けて保存g.Click
        Dim d As New SaveFileDialog With {.Filter = "グラフ(*.Graph.xml)|*.Graph.xml", .InitialDirectory = Path.GetDirectoryName(ローカルファイルパス), .FileName = Path.GetFileName(グラフのファイル名)}
        If d.ShowDialog(Me) = DialogResult.OK Then グラフを保存(d.FileName)
    End Sub

    ''' <summary>
    ''' Overwrites the last opened or saved graph file, or the default graph name when there is none
    ''' yet.
    ''' </summary>
    Private Sub menu上書き保存g_Click(sender As Object, e As EventArgs) Handles menu上書き保存g.Click
        グラフを保存(If(m_グラフファイル, グラフのファイル名))
    End Sub

    ''' <summary>
    ''' DataTable.WriteXml needs a TableName, so one is set before writing with the schema. The file
    ''' is then remembered for later overwrites.
    ''' </summary>
    Public Sub グラフを保存(ByVal ファイル As String)
        If グラフデータ Is Nothing Then MsgBox("グラフがありません") : Exit Sub
        グラフデータ.TableName = "グラフデータ"
        グラフデータ.WriteXml(ファイル, XmlWriteMode.WriteSchema)
        m_グラフファイル = ファイル
    End Sub
#End Region

#Region "データ"
    Private Sub btnデータツール_Click(sender As Object, e As EventArgs) Handles btnデータツール.Click
        contextデータツール.Show(btnデータツール, New Point(0, btnデータツール.Height))
    End Sub

    Private Sub lvデータ_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lvデータ.ColumnClick
        ' The comparer is created once and reused; each header click sets its column and sorts
        ' again.
        If lvデータItemSorter Is Nothing Then lvデータItemSorter = New ListViewItemComparer : lvデータ.ListViewItemSorter = lvデータItemSorter
        lvデータItemSorter.Column = e.Column
        lvデータ.Sort()
    End Sub

    ''' <summary>
    ''' Rows are copied into an array before the window opens. The window is modeless, owned by this
    ''' form, and kept in 直前の分析結果.
    ''' </summary>
    Private Sub 一覧を表示(ByVal タイトル As String, ByVal 列() As String, ByVal 行 As IEnumerable(Of Object()))
        直前の分析結果 = New CAT分析結果(タイトル, 列, 行.ToArray)
        直前の分析結果.Show(Me)
    End Sub

    ''' <summary>ダウンロードしたログをすべての項目で表示する</summary>
    Private Sub menuデータ表示_Click(sender As Object, e As EventArgs) Handles menuデータ表示.Click
        一覧を表示("データ表示", {"CATログID", "科目ID", "Office区分", "利用者識別子", "氏名", "試験開始時間", "試験実施時間_秒", "試験終了区分", "反応項目数", "正答数", "開始能力", "能力", "偏差値", "収束値"},
            ログc.Select(Function(x) New Object() {x.CATログID, x.科目ID, x.Office区分, x.利用者識別子文字列, x.氏名, x.試験開始時間?.ToLocalTime, x.試験実施時間_秒, x.試験終了区分, x.反応項目数, x.正答数, x.開始能力, x.能力, x.偏差値, x.収束値}))
    End Sub

    Private Sub menuCSV出力_Click(sender As Object, e As EventArgs) Handles menuCSV出力.Click
        Dim f = CommonCode.CSV出力先を取得("CAT可視化ツール")
        ' Exports what lvデータ shows now, so the output depends on the selected data category.
        If f <> "" Then CommonCode.ExportCSVFromListViewItems(lvデータ, f)
    End Sub

    ''' <summary>
    ''' Shared by open and save: the dialog starts in the local log folder with the local file name,
    ''' and an empty string is returned when it is cancelled.
    ''' </summary>
    Private Function データのファイルダイアログ(ByVal d As FileDialog) As String
        d.InitialDirectory = Path.GetDirectoryName(ローカルファイルパス)
        d.Filter = "CATログ(*.xml)|*.xml"
        d.FileName = Path.GetFileName(ローカルファイルパス)
        Return If(d.ShowDialog(Me) = DialogResult.OK, d.FileName, "")
    End Function

    Private Sub menu開く_Click(sender As Object, e As EventArgs) Handles menu開く.Click
        Dim f = データのファイルダイアログ(New OpenFileDialog)
        If f <> "" Then データを開く(f)
    End Sub

    Public Sub データを開く(ByVal ファイル As String)
        ' A file for another subject is refused and the current model is kept. Unlike Load's
        ' previous-log path, the file's own コースc is used.
        Dim m = CommonCode.DataContract非シリアル化(Of CAT可視化ツールModel)(ファイル)
        If m.科目ID <> CAT可視化ツールModel.科目ID Then MsgBox("科目が違うCATログです") : Exit Sub
        CAT可視化ツールModel = m
        ' The list and the graph are rebuilt from the new model.
        lvデータ_ビルド()
        lvデータ_バインド()
        グラフ描画()
    End Sub

    Private Sub menu名前を付けて保存_Click(sender As Object, e As EventArgs) Handles menu名前を付けて保存.Click
        Dim f = データのファイルダイアログ(New SaveFileDialog)
        ' Saves the whole model, logs included, to the chosen file.
        If f <> "" Then CommonCode.DataContractシリアル化(CAT可視化ツールModel, f)
    End Sub

    Private Sub menu上書き保存_Click(sender As Object, e As EventArgs) Handles menu上書き保存.Click
        ' Writes to the same local file that Load reads in previous-log mode.
        CommonCode.DataContractシリアル化(CAT可視化ツールModel, ローカルファイルパス)
    End Sub
#End Region
End Class
