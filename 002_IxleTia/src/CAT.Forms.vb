Imports System.Threading.Tasks

''' <summary>CAT/CAL分析フォームの共通部分：一覧（ListView）と状態表示、ページ単位のダウンロード</summary>
Public Class CATツールフォーム
    Inherits Form

    ''' <summary>
    ''' Filled only through 一覧に表示, which rebuilds the columns from the row type on every call.
    ''' </summary>
    Protected WithEvents lv一覧 As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .GridLines = True}
    Protected lbl状態 As New Label With {.Dock = DockStyle.Bottom, .Height = 20}

    Public Sub New(ByVal タイトル As String)
        Text = タイトル
        Size = New Size(1000, 600)
        StartPosition = FormStartPosition.CenterScreen
        Controls.Add(lv一覧)
        Controls.Add(lbl状態)
    End Sub

    ''' <summary>オブジェクトの公開プロパティを列にして一覧に表示する</summary>
    Protected Sub 一覧に表示(Of T)(ByVal 行 As IEnumerable(Of T))
        ' Indexed properties are skipped because GetValue is called with no index arguments.
        ' ExtensionData is dropped so data-contract types show only their data members. Columns
        ' follow GetProperties order.
        Dim props = GetType(T).GetProperties.Where(Function(p) p.Name <> "ExtensionData" AndAlso p.GetIndexParameters.Length = 0).ToArray
        ListViewに表示(lv一覧, props.Select(Function(p) p.Name).ToArray, 行.Select(Function(x) props.Select(Function(p) p.GetValue(x)).ToArray))
        ' The status line shows the row count once the list is filled, e.g. 件数：250.
        lbl状態.Text = "件数：" & lv一覧.Items.Count
    End Sub

    ''' <summary>Take件ずつ、返る件数がTake未満になるまでダウンロードする（通信エラーは再試行）</summary>
    Protected Shared Async Function ページ単位で取得(Of T)(ByVal 取得 As Func(Of ServiceClientRun, Integer, Integer, Task(Of T()))) As Task(Of T())
        ' Pages of 100 are appended in order, and a page shorter than 100 ends the loop. 250 logs
        ' come from calls at offsets 0, 100 and 200, the last returning 50. Exactly 200 logs also
        ' take three calls, the third returning none.
        Dim result As New List(Of T)
        Dim sr As New ServiceClientRun
        Dim n = 0
        Do
            ' A ServiceClientRunException leaves n unchanged, so the same page is requested again
            ' with no limit on retries.
            Try
                Dim c = Await 取得(sr, n, 100)
                result.AddRange(c)
                If c.Length < 100 Then Exit Do
                n += 100
            Catch ex As ServiceClientRunException
            End Try
        Loop
        Return result.ToArray
    End Function

    ''' <summary>期間を指定させる（キャンセルは Nothing）</summary>
    Protected Shared Function 期間を指定する() As 期間指定
        ' The dialog itself is returned so the caller can read 開始日 and 終了日, which only the OK
        ' click sets.
        Dim d = New 期間指定
        Return If(d.ShowDialog = DialogResult.OK, d, Nothing)
    End Function

    Protected Shared Function ローカルファイルパス(ByVal ファイル名 As String) As String
        ' Each tool keeps its cached downloads in the CATLog folder under AdminData, the same
        ' folder that holds the simulation settings file.
        Dim フォルダ = Dalrorio.GetPath(DalrorioPath.AdminData, "") + "\CATLog"
        Dalrorio.GetDirectory(フォルダ)
        Return フォルダ + "\" + ファイル名
    End Function
End Class

''' <summary>開始日と終了日を指定する</summary>
Public Class 期間指定
    Inherits Form
    ''' <summary>
    ''' The defaults span from one month ago up to today.
    ''' </summary>
    Private dtp開始日 As New DateTimePicker With {.Location = New Point(70, 12), .Format = DateTimePickerFormat.Short, .Value = Today.AddMonths(-1)}
    Private dtp終了日 As New DateTimePicker With {.Location = New Point(70, 42), .Format = DateTimePickerFormat.Short, .Value = Today}
    ''' <summary>
    ''' Stays Nothing unless OK is clicked; callers read .Value only after ShowDialog returned OK.
    ''' </summary>
    Public Property 開始日 As Date?
    Public Property 終了日 As Date?

    Public Sub New()
        Text = "期間指定"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(300, 110)
        Dim ok = New Button With {.Text = "OK", .Location = New Point(110, 75), .DialogResult = DialogResult.OK}
        Dim cancel = New Button With {.Text = "キャンセル", .Location = New Point(195, 75), .DialogResult = DialogResult.Cancel}
        Controls.AddRange({New Label With {.Text = "開始日", .Location = New Point(12, 15), .AutoSize = True}, dtp開始日,
                           New Label With {.Text = "終了日", .Location = New Point(12, 45), .AutoSize = True}, dtp終了日, ok, cancel})
        AcceptButton = ok
        CancelButton = cancel
        ' The button's DialogResult closes the form, and this handler first stores both chosen
        ' days with the time part removed.
        AddHandler ok.Click, Sub()
                                 開始日 = dtp開始日.Value.Date
                                 終了日 = dtp終了日.Value.Date
                             End Sub
    End Sub
End Class

''' <summary>CAT試験の開始確認（科目、Office区分、試験時間、問題数）。OKで試験を始める。</summary>
Public Class frm_CAT試験開始
    Inherits Form
    Private lbl説明 As New Label With {.Location = New Point(12, 12), .Size = New Size(420, 120)}

    Public Sub New()
        Text = "CAT試験開始"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(450, 180)
        Dim btnGO = New Button With {.Text = "試験開始", .Location = New Point(250, 140), .Size = New Size(90, 28)}
        Dim btnCancel = New Button With {.Text = "キャンセル", .Location = New Point(345, 140), .Size = New Size(90, 28), .DialogResult = DialogResult.Cancel}
        Controls.AddRange({lbl説明, btnGO, btnCancel})
        CancelButton = btnCancel
        AddHandler btnGO.Click, Async Sub()
                                    ' Disabled before the await so a second click cannot start the
                                    ' exam twice. DialogResult is set, and the dialog closes, only
                                    ' after 試験開始 finishes.
                                    btnGO.Enabled = False
                                    Await Dalrorio.学習.試験開始(False)
                                    DialogResult = DialogResult.OK
                                End Sub
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        Icon = Dalrorio.DalrorioIcon
        lbl説明.Text = Dalrorio.科目.科目マスター.科目名 & vbCrLf & vbCrLf &
            "コンピュータ適応型テスト（CAT）です。解答に応じて次の問題が選ばれます。" & vbCrLf & "試験を開始しますか？"
        MyBase.OnLoad(e)
    End Sub
End Class

''' <summary>試験の開始確認（科目、試験時間、問題数）。OKで試験モードの学習を始める。</summary>
Public Class frm_試験開始
    Inherits Form
    Private lbl説明 As New Label With {.Location = New Point(12, 12), .Size = New Size(420, 120)}

    Public Sub New()
        Text = "試験開始"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(450, 180)
        Dim btnGO = New Button With {.Text = "試験開始", .Location = New Point(250, 140), .Size = New Size(90, 28)}
        Dim btnCancel = New Button With {.Text = "キャンセル", .Location = New Point(345, 140), .Size = New Size(90, 28), .DialogResult = DialogResult.Cancel}
        Controls.AddRange({lbl説明, btnGO, btnCancel})
        CancelButton = btnCancel
        ' Same start sequence as frm_CAT試験開始: the button stays disabled until 試験開始 completes, then
        ' OK closes the dialog.
        AddHandler btnGO.Click, Async Sub()
                                    btnGO.Enabled = False
                                    Await Dalrorio.学習.試験開始(False)
                                    DialogResult = DialogResult.OK
                                End Sub
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        Icon = Dalrorio.DalrorioIcon
        Dim m = Dalrorio.科目.科目マスター
        ' The question count includes only questions not marked 出題しない.
        lbl説明.Text = m.科目名 & vbCrLf & vbCrLf &
            CommonCode.GetResourceString("r161118162031186", "IxleTia.LocalizeResourceString") & "：" & m.試験時間_分 & " " & CommonCode.GetResourceString("r161118162043663", "IxleTia.LocalizeResourceString") & vbCrLf &
            CommonCode.GetResourceString("r161115175033726", "IxleTia.LocalizeResourceString") & "：" & Dalrorio.科目.問題ALLc.Where(Function(x) Not x.出題しない).Count
        MyBase.OnLoad(e)
    End Sub
End Class

''' <summary>CATログを Office区分（と集計単位）ごとに集計する（件数、平均・最高・最低偏差値）</summary>
Public Class CATサマリーツール
    Inherits CATツールフォーム
    Private ReadOnly m_Invoker As CATManager.Invoker区分
    Private ReadOnly m_ログ表示方法 As CATManager.ログ表示方法区分
    Private ReadOnly m_科目ID As String
    Private ReadOnly m_スクール As Dictionary(Of String, String)
    Private ReadOnly m_集計単位 As String

    Public Sub New(ByVal Invoker As CATManager.Invoker区分, ByVal ログ表示方法 As CATManager.ログ表示方法区分, ByVal 科目ID As String, ByVal スクール As Dictionary(Of String, String), ByVal 集計単位 As String)
        MyBase.New("CATサマリーツール")
        m_Invoker = Invoker : m_ログ表示方法 = ログ表示方法 : m_科目ID = 科目ID : m_スクール = スクール : m_集計単位 = 集計単位
    End Sub

    Private ReadOnly Property ファイル As String
        Get
            ' The cache file name depends on the invoker and the subject, so each combination
            ' keeps its own last download.
            Return ローカルファイルパス(CATツール共通.ローカルファイル名("CATSummary", m_Invoker, m_科目ID))
        End Get
    End Property

    Protected Overrides Async Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        Dim logs As psService.CATログ()
        ' The saved file is reused only in 前回のログを表示 mode and only if it exists. Otherwise a period
        ' is asked for and the logs are downloaded again.
        If m_ログ表示方法 = CATManager.ログ表示方法区分.前回のログを表示 AndAlso IO.File.Exists(ファイル) Then
            logs = CommonCode.DataContract非シリアル化(Of psService.CATログ())(ファイル)
        Else
            Dim d = 期間を指定する()
            ' Cancelling the period dialog closes the tool without downloading anything.
            If d Is Nothing Then Close() : Return
            ' The end moves to midnight after the chosen end day, so logs from any time on that
            ' day fall before it. Picking the same day for start and end gives a 24-hour window.
            Dim 開始 = d.開始日.Value, 終了 = d.終了日.Value.AddDays(1)
            ' With no school, every log of the subject is fetched. A school without 集計単位 fetches
            ' logs for the first school key. With 集計単位, the same school is narrowed by that unit
            ' through a lambda that receives the service id and password.
            If m_スクール Is Nothing Then
                logs = Await ページ単位で取得(Function(sr, n, t) sr.RunFunc6Async(Of String, Integer(), Date, Date, Integer, Integer, psService.CATログ())(AddressOf psApp.Service.GetCATログForCAT可視化ツールAsync, m_科目ID, Nothing, 開始, 終了, n, t, "CATログをダウンロードしています"))
            ElseIf String.IsNullOrEmpty(m_集計単位) Then
                logs = Await ページ単位で取得(Function(sr, n, t) sr.RunFunc6Async(Of String, String, Date, Date, Integer, Integer, psService.CATログ())(AddressOf psApp.Service.GetCATログForサマリーByスクールIDAsync, m_科目ID, m_スクール.First.Key, 開始, 終了, n, t, "CATログをダウンロードしています"))
            Else
                logs = Await ページ単位で取得(Function(sr, n, t) sr.RunFuncAsync(Of psService.CATログ())(Function(id, pw) psApp.Service.GetCATログForサマリーBy集計単位Async(id, pw, m_科目ID, m_スクール.First.Key, m_集計単位, 開始, 終了, n, t), "CATログをダウンロードしています"))
            End If
            ' The fresh download replaces the cache. In the summary below, 平均偏差値 counts a missing
            ' 偏差値 as 0, while Max and Min over the nullable values leave missing ones out.
            CommonCode.DataContractシリアル化(logs, ファイル)
        End If
        一覧に表示(logs.GroupBy(Function(x) New With {Key x.Office区分, Key x.集計単位1, Key x.集計単位2}).OrderBy(Function(g) g.Key.Office区分).Select(Function(g) New With {
            g.Key.Office区分, g.Key.集計単位1, g.Key.集計単位2, .件数 = g.Count,
            .平均偏差値 = 小数点以下文字列表現(g.Average(Function(x) If(x.偏差値, 0)), 2), .最高偏差値 = g.Max(Function(x) x.偏差値), .最低偏差値 = g.Min(Function(x) x.偏差値)}).ToArray)
    End Sub
End Class

''' <summary>CAL科目の習熟度を利用者ごとに見る（コースの利用者と、直前CATの偏差値）</summary>
Public Class CAL習熟度分析ツール
    Inherits CATツールフォーム
    Private ReadOnly m_Invoker As CATManager.Invoker区分
    Private ReadOnly m_ログ表示方法 As CATManager.ログ表示方法区分
    Public Property CAL習熟度分析ツールModel As CAL習熟度分析ツールModel

    Public Sub New(ByVal Invoker As CATManager.Invoker区分, ByVal ログ表示方法 As CATManager.ログ表示方法区分, ByVal 科目ID As String, ByVal 科目ID_CAL As String(), ByVal コース As Dictionary(Of Integer, String), ByVal スクール As KeyValuePair(Of String, String))
        MyBase.New("CAL習熟度分析ツール")
        m_Invoker = Invoker : m_ログ表示方法 = ログ表示方法
        ' The model holds both the inputs and the downloaded data, so all of it is cached and
        ' reloaded as one file.
        CAL習熟度分析ツールModel = New CAL習熟度分析ツールModel With {.科目ID_CAT = 科目ID, .科目ID_CAL = 科目ID_CAL, .コースc = コース, .スクール = スクール}
    End Sub

    Private ReadOnly Property ファイル As String
        Get
            Return ローカルファイルパス(CATツール共通.ローカルファイル名("CALMastery", m_Invoker, CAL習熟度分析ツールModel.科目ID_CAT))
        End Get
    End Property

    Protected Overrides Async Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        Dim m = CAL習熟度分析ツールModel
        If m_ログ表示方法 = CATManager.ログ表示方法区分.前回のログを表示 AndAlso IO.File.Exists(ファイル) Then
            ' A cached model replaces the one built in the constructor, so its course, school and
            ' subjects come from the file, not from the arguments.
            m = CommonCode.DataContract非シリアル化(Of CAL習熟度分析ツールModel)(ファイル)
            CAL習熟度分析ツールModel = m
        Else
            Dim sr As New ServiceClientRun
            ' Only the first course in コースc is downloaded.
            Dim コースID = m.コースc.Keys.First
            Do
                ' Logs and users are fetched inside one Try, so a failure in the second call
                ' repeats both until they both succeed.
                Try
                    m.CATログc = Await sr.RunFunc2Async(Of Integer, String(), psService.CATログ())(AddressOf psApp.Service.GetCATログByコースID_科目IDAsync, コースID, {m.科目ID_CAT}, "CATログをダウンロードしています")
                    Dim u = Await sr.RunFunc1Async(Of Integer, psService.利用者())(AddressOf psApp.Service.GetUsersByCourseIDAsync, コースID, "利用者をダウンロードしています")
                    m.利用者_CALc = u.Select(Function(x) New 利用者_CAL With {.利用者ID = x.利用者ID, .利用者ログインID = x.利用者ログインID, .利用者名 = x.利用者名}).ToArray
                    Exit Do
                Catch ex As ServiceClientRunException
                End Try
            Loop
            ' Records when the cached model was built; it is saved with the data.
            m.ダウンロード時刻 = Now
            CommonCode.DataContractシリアル化(m, ファイル)
        End If
        一覧に表示(m.利用者_CALc.Select(Function(u)
                                       ' Sorting by 試験開始時間 makes Last the most recent CAT. A user
                                       ' with no logs shows 0 and blank cells, and a missing 偏差値
                                       ' shows as 0.
                                       Dim logs = m.CATログc.Where(Function(x) x.利用者ID = u.利用者ID).OrderBy(Function(x) x.試験開始時間).ToArray
                                       Return New With {u.利用者ID, u.利用者ログインID, u.利用者名, .CAT回数 = logs.Length,
                                           .直前CAT偏差値 = If(logs.Length = 0, "", 小数点以下文字列表現(If(logs.Last.偏差値, 0), 2)),
                                           .直前CAT実施日 = If(logs.Length = 0, "", CStr(logs.Last.試験開始時間?.ToLocalTime))}
                                   End Function).ToArray)
    End Sub
End Class

''' <summary>CALログを期間を指定して見る</summary>
Public Class CAL分析ツール
    Inherits CATツールフォーム
    Private ReadOnly m_スクール As Dictionary(Of String, String)
    Private ReadOnly m_ログ表示方法 As CATManager.ログ表示方法区分
    Private ReadOnly m_科目ID As String

    Public Sub New(ByVal 研究開発 As Boolean, ByVal スクール As Dictionary(Of String, String), ByVal ログ表示方法 As CATManager.ログ表示方法区分, ByVal 科目ID As String)
        MyBase.New("CAL分析ツール")
        m_スクール = スクール : m_ログ表示方法 = ログ表示方法 : m_科目ID = 科目ID
    End Sub

    Private ReadOnly Property ファイル As String
        Get
            ' Keyed only by subject, so downloads for different school choices share one file.
            Return ローカルファイルパス("CALAnalysis." & m_科目ID & ".xml")
        End Get
    End Property

    Protected Overrides Async Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        Dim logs As psService.CALログForCAL分析ツール()
        If m_ログ表示方法 = CATManager.ログ表示方法区分.前回のログを表示 AndAlso IO.File.Exists(ファイル) Then
            logs = CommonCode.DataContract非シリアル化(Of psService.CALログForCAL分析ツール())(ファイル)
        Else
            Dim d = 期間を指定する()
            If d Is Nothing Then Close() : Return
            ' With no school, Nothing is sent as the school IDs; otherwise every key of the
            ' dictionary is sent.
            Dim スクールID = If(m_スクール Is Nothing, Nothing, m_スクール.Keys.ToArray)
            ' As in the summary tool, the day after 終了日 is sent as the end.
            logs = Await ページ単位で取得(Function(sr, n, t) sr.RunFunc6Async(Of String, String(), Date, Date, Integer, Integer, psService.CALログForCAL分析ツール())(AddressOf psApp.Service.GetCALログForCAL分析ツールAsync, m_科目ID, スクールID, d.開始日.Value, d.終了日.Value.AddDays(1), n, t, "CALログをダウンロードしています"))
            CommonCode.DataContractシリアル化(logs, ファイル)
        End If
        一覧に表示(logs)
    End Sub
End Class

''' <summary>CAT科目（50001）のアイテムバンク：難易度・識別力と、能力値0での情報量</summary>
Public Class CATアイテム分析
    Inherits CATツールフォーム

    Public Sub New(ByVal 研究開発 As Boolean)
        MyBase.New("CATアイテム分析")
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        Dim items As DalrorioCloudService.アイテム() = Nothing
        Dim sr As New ServiceClientRun
        Do
            Try
                ' Always the bank of subject 50001, retried until it succeeds. The list then adds
                ' each item's information at ability 0, to four decimals.
                items = sr.RunFunc1(Of String(), DalrorioCloudService.アイテム())(AddressOf DalrorioCloud.Service.GetRangeアイテムBy科目ID, {"50001"}, "アイテムをダウンロードしています")
                Exit Do
            Catch ex As ServiceClientRunException
            End Try
        Loop
        一覧に表示(items.Select(Function(x) New With {x.問題ID, x.Office区分, x.難易度, x.識別力, x.問題制限時間, x.除外, .情報量_θ0 = 小数点以下文字列表現(x.GetInfo(0), 4)}).ToArray)
    End Sub
End Class

''' <summary>今回の利用者のCALログ</summary>
Public Class CALログ表示
    Inherits CATツールフォーム

    Public Sub New()
        MyBase.New("CALログ")
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        ' CALログc may be Nothing, and then an empty list is shown.
        MyBase.OnLoad(e)
        一覧に表示(If(Dalrorio.CALManager.CALログc, {}))
    End Sub
End Class

''' <summary>スタートアップスキルチェックのアンケート結果</summary>
Public Class スタートアップスキルチェックアンケート結果
    Inherits CATツールフォーム

    Public Sub New()
        MyBase.New("スタートアップスキルチェックアンケート結果")
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        Dim r As psService.スキルチェックアンケート() = Nothing
        Dim sr As New ServiceClientRun
        Do
            Try
                ' Retried with no limit until the service call returns.
                r = sr.RunFunc(Of psService.スキルチェックアンケート())(AddressOf psApp.Service.Getスキルチェックアンケート, "アンケートをダウンロードしています")
                Exit Do
            Catch ex As ServiceClientRunException
            End Try
        Loop
        一覧に表示(r)
    End Sub
End Class
