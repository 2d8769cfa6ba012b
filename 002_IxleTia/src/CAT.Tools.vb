Imports System.IO
Imports System.Threading.Tasks

''' <summary>CATログ分析ツールが扱うログ（ローカルファイル AdminData\CATLog に保存する）</summary>
Public Class CATログModel
    ''' <summary>
    ''' Used to build the local file name in ローカルファイル名, so each subject gets its own saved log file
    ''' for each invoker.
    ''' </summary>
    Public Property 科目ID As String
    ''' <summary>
    ''' Keys are course IDs. Nothing means no course restriction, which 対象利用者か treats as letting
    ''' every user through. The value read back from a local file is discarded in Load and replaced
    ''' with the one already set.
    ''' </summary>
    Public Property コースc As Dictionary(Of Integer, String)
    Public Property スクールc As Dictionary(Of String, String)
    Public Property 集計単位1 As String
    Public Property 集計単位2 As String
    ''' <summary>
    ''' Nothing means no log has been loaded; lvCATログ_バインド then shows lblリストメッセージ.
    ''' </summary>
    Public Property CATログc As psService.CATログ()
    Public Property CATログc_フィルタ適用 As psService.CATログ()
    Public Property 利用者c As Dictionary(Of Integer, String)
    ''' <summary>
    ''' 開始日 and 終了日 are only shown here, as yy/MM/dd in the download-period label.
    ''' </summary>
    Public Property 開始日 As Date
    Public Property 終了日 As Date
    Public Property ダウンロード時刻 As Date
End Class

''' <summary>CAT可視化ツールが扱うログ（ローカルファイル AdminData\CATLog に保存する）</summary>
Public Class CAT可視化ツールModel
    ''' <summary>
    ''' Compared with the open model's 科目ID in データを開く; a file with a different value is refused.
    ''' </summary>
    Public Property 科目ID As String
    Public Property コースc As Dictionary(Of Integer, String)
    Public Property スクールc As Dictionary(Of String, String)
    Public Property 集計単位1 As String
    Public Property 集計単位2 As String
    ''' <summary>
    ''' Nothing until logs are loaded; the list and graph handlers return early while it is Nothing.
    ''' </summary>
    Public Property CATログc As psService.CATログ()
    Public Property 開始日 As Date
    ''' <summary>
    ''' Inclusive end day: the download passes the day after this value as its end bound.
    ''' </summary>
    Public Property 終了日 As Date
    ''' <summary>
    ''' Set to DateTime.UtcNow when a download finishes.
    ''' </summary>
    Public Property ダウンロード時刻 As Date
End Class

''' <summary>CATツール共通：ListView に列と行を入れる</summary>
Friend Module CATツール共通
    ''' <summary>
    ''' Fills lv from column names and row arrays. The first element of each row becomes the item
    ''' text and the rest become subitems, so every row needs at least one element. Nothing cells
    ''' show as empty strings.
    ''' </summary>
    Friend Sub ListViewに表示(ByVal lv As ListView, ByVal 列() As String, ByVal 行 As IEnumerable(Of Object()))
        ' BeginUpdate and EndUpdate bracket the refill so the control redraws once rather than
        ' once per item.
        lv.BeginUpdate()
        lv.Items.Clear()
        ' Headers are rebuilt only when the column count differs, so a caller switching to another
        ' column set of the same length keeps the old header text. The build methods clear Columns
        ' first to force a rebuild.
        If lv.Columns.Count <> 列.Length Then
            lv.Columns.Clear()
            For Each c In 列
                ' Each column uses its name as both key and header, with a fixed width of 80.
                lv.Columns.Add(c, c, 80)
            Next
        End If
        For Each r In 行
            Dim item = New ListViewItem(CStr(If(r(0), "")))
            For i = 1 To r.Length - 1
                item.SubItems.Add(CStr(If(r(i), "")))
            Next
            lv.Items.Add(item)
        Next
        lv.EndUpdate()
    End Sub

    ''' <summary>
    ''' Joins the tool name, the enum member name of Invoker and the subject ID. For example,
    ''' CATLogAnalysis, コース選択 and K01 give CATLogAnalysis.コース選択.K01.xml.
    ''' </summary>
    Friend Function ローカルファイル名(ByVal ツール名 As String, ByVal Invoker As CATManager.Invoker区分, ByVal 科目ID As String) As String
        Return ツール名 & "." & Invoker.ToString & "." & 科目ID & ".xml"
    End Function
End Module

Partial Public Class CATログ分析ツール

    Public Property CATログModel As CATログModel
    Public Property ログ表示方法 As CATManager.ログ表示方法区分
    Public ReadOnly Property Invoker As CATManager.Invoker区分
        Get
            Return m_Invoker
        End Get
    End Property
    Public ReadOnly Property ローカルファイル名 As String
        Get
            Return CATツール共通.ローカルファイル名("CATLogAnalysis", Invoker, CATログModel.科目ID)
        End Get
    End Property
    ''' <summary>フィルタ適用などでログが変わり、ローカルファイルへの保存が済んでいない</summary>
    Public Property ローカルファイルに保存が必要 As Boolean

    ''' <summary>
    ''' Path and model are read before Task.Run, so the background serialization writes the values
    ''' current at the call. The flag is cleared only after the write finishes, and it stays set if
    ''' the write throws.
    ''' </summary>
    Public Async Function ローカルファイルに保存() As Task
        Dim path = ローカルファイルパス
        Dim m = CATログModel
        Await Task.Run(Sub() CommonCode.DataContractシリアル化(m, path))
        ローカルファイルに保存が必要 = False
    End Function

    ''' <summary>コース選択から開いたときは、利用者のうち対象コースに属する人だけ</summary>
    Private Function 対象利用者か(ByVal u As psService.利用者) As Boolean
        ' With a course filter, users whose コースID is Nothing are excluded. For example, コースc
        ' holding keys 3 and 5 passes a user in course 5 and rejects one in course 7.
        Return CATログModel.コースc Is Nothing OrElse (u.コースID IsNot Nothing AndAlso CATログModel.コースc.ContainsKey(u.コースID.Value))
    End Function

    ''' <summary>
    ''' Filter conditions and their enabled state are loaded and the tool is initialized before any
    ''' log is loaded; the list is then bound once at the end.
    ''' </summary>
    Private Async Sub CATログ分析ツール_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Dalrorio.DalrorioIcon
        フィルタ条件を読み込み()
        フィルタが有効かどうかを読み込み()
        ツールを初期化()
        ' Only 最新のログを表示 downloads; every other value, including 表示しない, reads the local file.
        If ログ表示方法 = CATManager.ログ表示方法区分.最新のログを表示 Then
            Await 最新のCATログに更新()
        Else
            Dim m = CommonCode.DataContract非シリアル化(Of CATログModel)(ローカルファイルパス)
            ' Keeps the course set given by the caller rather than the one stored in the file.
            m.コースc = CATログModel.コースc
            CATログModel = m
        End If
        lvCATログ_バインド()
    End Sub

    Public Sub lvCATログ_バインド()
        Dim logs = 表示中のログ
        ' A Nothing log set binds as an empty list. 試験開始時間 is converted to local time and stays
        ' empty when it has no value.
        ListViewに表示(lvCATログ, {"CATログID", "科目ID", "Office区分", "スクールID", "利用者ID", "氏名", "学年", "試験開始時間", "試験実施時間_秒", "反応項目数", "正答数", "能力", "偏差値", "収束値", "試験終了区分", "対象外"},
            If(logs, {}).Select(Function(x) New Object() {x.CATログID, x.科目ID, x.Office区分, x.スクールID, x.利用者ID, x.氏名, x.学年, x.試験開始時間?.ToLocalTime, x.試験実施時間_秒, x.反応項目数, x.正答数, x.能力, x.偏差値, x.収束値, x.試験終了区分, x.対象外}))
        ' The count comes from the ListView after binding, so it matches the rows actually shown.
        lbl件数.Text = "件数：" & lvCATログ.Items.Count
        lblリストメッセージ.Visible = CATログModel.CATログc Is Nothing
        lblダウンロード時刻.Text = "ダウンロード時刻：" & Format(CATログModel.ダウンロード時刻, "yy/MM/dd HH:mm:ss")
        lblダウンロード期間.Text = "ダウンロード期間：" & Format(CATログModel.開始日, "yy/MM/dd") & "～" & Format(CATログModel.終了日, "yy/MM/dd")
    End Sub

    Private Sub btnフィルタ_適用_Click(sender As Object, e As EventArgs) Handles btnフィルタ_適用.Click
        フィルタを適用する()
    End Sub

    ''' <summary>
    ''' Both radio buttons raise this event on a switch; returning while Checked is False runs the
    ''' body once. The filter controls' enabled state is updated even with no logs, but saving and
    ''' rebinding need loaded logs.
    ''' </summary>
    Private Sub rbフィルタ_CheckedChanged(sender As Object, e As EventArgs) Handles rbフィルタ_有効.CheckedChanged, rbフィルタ_無効.CheckedChanged
        If Not DirectCast(sender, RadioButton).Checked Then Return
        フィルタ条件の有効無効()
        If CATログModel.CATログc Is Nothing Then Return
        フィルタが有効かどうかを保存()
        lvCATログ_バインド()
    End Sub

    Private Async Sub btn最新のCATログに更新_Click(sender As Object, e As EventArgs) Handles btn最新のCATログに更新.Click
        Await 最新のCATログに更新()
        ' Rebinds only after the refresh completes, so the list shows the new logs.
        lvCATログ_バインド()
    End Sub

    Private Async Sub menu上書き保存_Click(sender As Object, e As EventArgs) Handles menu上書き保存.Click
        Await ローカルファイルに保存()
    End Sub
End Class

Partial Public Class CAT可視化ツール
    Public Property CAT可視化ツールModel As CAT可視化ツールModel
    Public Property ログ表示方法 As CATManager.ログ表示方法区分

    ''' <summary>
    ''' Builds the AdminData\CATLog folder path and a name such as
    ''' CATVisualization.&lt;invoker&gt;.&lt;subject&gt;.xml. グラフのファイル名 and the file dialogs derive
    ''' their paths from it.
    ''' </summary>
    Public ReadOnly Property ローカルファイルパス As String
        Get
            Dim フォルダ = Dalrorio.GetPath(DalrorioPath.AdminData, "") + "\CATLog"
            Dalrorio.GetDirectory(フォルダ)
            Return フォルダ + "\" + CATツール共通.ローカルファイル名("CATVisualization", m_Invoker, CAT可視化ツールModel.科目ID)
        End Get
    End Property

    ''' <summary>gpデータ区分で選ばれているラジオボタンの名前</summary>
    Private ReadOnly Property データ区分 As String
        Get
            Return CommonCode.グループボックス選択項目取得(gpデータ区分)
        End Get
    End Property

    ''' <summary>最新：期間を指定して起動元に応じたログをダウンロードしてローカルファイルに保存。前回：ローカルファイル。</summary>
    Private Async Sub CAT可視化ツール_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Dalrorio.DalrorioIcon
        Dim m = CAT可視化ツールModel
        ' Previous-log mode replaces the model with the saved file but keeps the caller's コースc.
        If ログ表示方法 = CATManager.ログ表示方法区分.前回のログを表示 Then
            Dim saved = CommonCode.DataContract非シリアル化(Of CAT可視化ツールModel)(ローカルファイルパス)
            saved.コースc = m.コースc
            CAT可視化ツールModel = saved
        Else
            ' Any other mode asks for a period; cancelling the dialog closes the form without
            ' downloading.
            Dim d = New 期間指定
            If d.ShowDialog <> DialogResult.OK Then Close() : Return
            m.開始日 = d.開始日.Value : m.終了日 = d.終了日.Value
            ' The end bound is one day after 終了日, so the chosen end day is covered in full: an end
            ' day D sends D+1.
            Dim 開始 = m.開始日, 終了 = m.終了日.AddDays(1)
            Dim logs As New List(Of psService.CATログ)
            Dim sr As New ServiceClientRun
            ' n is the paging offset; each call asks for 100 logs starting at n.
            Dim n = 0
            Do
                Try
                    Dim c As psService.CATログ()
                    ' The service call depends on the invoker. School invokers send the first key
                    ' of スクールc. University coop invokers also send 集計単位1 and 2, with Nothing sent
                    ' as an empty string. The rest send the course IDs, or Nothing when no course
                    ' set is given.
                    Select Case m_Invoker
                        Case CATManager.Invoker区分.研究開発_スクール
                            c = Await sr.RunFunc6Async(Of String, String, Date, Date, Integer, Integer, psService.CATログ())(AddressOf psApp.Service.GetCATログForCAT可視化ツールByスクールIDAsync, m.科目ID, m.スクールc.First.Key, 開始, 終了, n, 100, "CATログをダウンロードしています")
                        Case CATManager.Invoker区分.大学生協_全国, CATManager.Invoker区分.大学生協_事業連合, CATManager.Invoker区分.大学生協_会員生協
                            c = Await sr.RunFunc8Async(Of String, String, String, String, Date, Date, Integer, Integer, psService.CATログ())(AddressOf psApp.Service.GetCATログForCAT可視化ツールBy集計単位Async, m.科目ID, m.スクールc.First.Key, If(m.集計単位1, ""), If(m.集計単位2, ""), 開始, 終了, n, 100, "CATログをダウンロードしています")
                        Case Else
                            c = Await sr.RunFunc6Async(Of String, Integer(), Date, Date, Integer, Integer, psService.CATログ())(AddressOf psApp.Service.GetCATログForCAT可視化ツールAsync, m.科目ID, If(m.コースc Is Nothing, Nothing, m.コースc.Keys.ToArray), 開始, 終了, n, 100, "CATログをダウンロードしています")
                    End Select
                    logs.AddRange(c)
                    ' A short page ends the loop: 250 logs arrive as 100, 100 and 50 at offsets 0,
                    ' 100 and 200, while exactly 200 logs need a third call that returns 0. A
                    ' ServiceClientRunException skips this check and repeats the same offset.
                    If c.Length < 100 Then Exit Do
                    n += 100
                Catch ex As ServiceClientRunException
                End Try
            Loop
            ' The downloaded logs are written to the local file at once, so previous-log mode can
            ' reopen them.
            m.CATログc = logs.ToArray
            m.ダウンロード時刻 = DateTime.UtcNow
            CommonCode.DataContractシリアル化(m, ローカルファイルパス)
        End If
        ' Build, then bind, then draw: the build step clears the columns that the bind step
        ' refills.
        lvデータ_ビルド()
        lvデータ_バインド()
        グラフ描画()
    End Sub

    Private Sub rbデータ区分_CheckedChanged(sender As Object, e As EventArgs) Handles rbすべてのデータ.CheckedChanged, rb利用者データ.CheckedChanged, rb学部データ.CheckedChanged
        ' Ignores the event from the button being unchecked, and does nothing before logs are
        ' loaded.
        If Not DirectCast(sender, RadioButton).Checked OrElse CAT可視化ツールModel.CATログc Is Nothing Then Return
        lvデータ_ビルド()
        lvデータ_バインド()
    End Sub

    Private ReadOnly Property ログc As psService.CATログ()
        Get
            ' Returns an empty array when no logs are loaded, so the LINQ queries below need no
            ' null check.
            Return If(CAT可視化ツールModel.CATログc, {})
        End Get
    End Property

    Private Sub lvデータ_すべてのデータ_ビルド()
        ' Clearing the columns makes ListViewに表示 rebuild the headers, since the count then differs
        ' from the new column list.
        lvデータ.Columns.Clear()
    End Sub
    Private Sub lvデータ_すべてのデータ_バインド()
        ListViewに表示(lvデータ, {"CATログID", "Office区分", "スクールID", "利用者ID", "氏名", "試験開始時間", "能力", "偏差値", "反応項目数", "正答数"},
            ログc.Select(Function(x) New Object() {x.CATログID, x.Office区分, x.スクールID, x.利用者ID, x.氏名, x.試験開始時間?.ToLocalTime, x.能力, x.偏差値, x.反応項目数, x.正答数}))
    End Sub

    Private Sub lvデータ_利用者データ_ビルド()
        lvデータ.Columns.Clear()
    End Sub
    ''' <summary>利用者ごと：試験回数、最初と最後の偏差値、成長（最後－最初）</summary>
    Private Sub lvデータ_利用者データ_バインド()
        ' Groups by user identifier and Office区分 and orders each group by start time. For example,
        ' scores 45, 52 and 58 give count 3, first 45, last 58 and growth 13. Growth is empty when
        ' either end score has no value.
        ListViewに表示(lvデータ, {"利用者", "Office区分", "試験回数", "最初の偏差値", "最後の偏差値", "成長"},
            ログc.GroupBy(Function(x) New With {Key x.利用者識別子文字列, Key x.Office区分}).Select(Function(g)
                Dim o = g.OrderBy(Function(x) x.試験開始時間).ToArray
                Return New Object() {g.Key.利用者識別子文字列, g.Key.Office区分, o.Length, o.First.偏差値, o.Last.偏差値, o.Last.偏差値 - o.First.偏差値}
            End Function))
    End Sub

    Private Sub lvデータ_学部データ_ビルド()
        lvデータ.Columns.Clear()
    End Sub
    ''' <summary>学部（アンケートの「学部」）ごと：件数と平均偏差値</summary>
    Private Sub lvデータ_学部データ_バインド()
        ' 学部 comes from the survey dictionary and is empty when absent. A missing 偏差値 counts as 0
        ' in the average, so 50, 60 and a missing value average about 36.67 rather than 55; the
        ' average is passed with 2 to the formatter.
        ListViewに表示(lvデータ, {"学部", "Office区分", "件数", "平均偏差値"},
            ログc.GroupBy(Function(x) New With {Key .学部 = GetItemFromDictionary(x.アンケートDic, "学部", ""), Key x.Office区分}).Select(Function(g) New Object() {g.Key.学部, g.Key.Office区分, g.Count, 小数点以下文字列表現(g.Average(Function(x) If(x.偏差値, 0)), 2)}))
    End Sub
End Class
