Imports System.Reflection
Imports System.Windows.Forms
Imports IxleTia
Imports IxleTia.psService

''' <summary>
''' The end of a CAT exam sends its CAT log and goes on to the next Office区分;
''' CATログ分析ツール, CAT可視化ツール and ps研究開発_アイテムバンク through their own handlers on logs and
''' items the tests lay out (local files, the premium and cloud replacements that services.sh starts);
''' the start menu's skill-check reset. Forms with charts need stubs/DataVisualization beside the tests.
''' </summary>
<Collection("ProductFolder")>
Public Class CATToolsTests

    ''' <summary>A control of the form (the designer's Friend members).</summary>
    Private Shared Function C(target As Object, name As String) As Object
        ' Looks the name up as a property with both NonPublic and Public flags, so the designer's
        ' Friend controls are reachable. The result is Object, so callers reach Items, Checked or
        ' Series through late binding. An unknown name makes GetProperty return Nothing, and
        ' GetValue then throws.
        Return target.GetType.GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(target)
    End Function

    ''' <summary>
    ''' Waits on the UI thread and pumps messages, so timers, Paint handlers and continuations
    ''' posted to this thread run in the meantime. It polls every 20 ms for up to 60 seconds.
    ''' </summary>
    Private Shared Sub Until(ByVal done As Func(Of Boolean))
        Dim t = Now.AddSeconds(60)
        While Not done() AndAlso Now < t
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        ' done() is checked once more after the loop, so a wait that runs out fails the test
        ' instead of going on silently.
        Assert.True(done())
    End Sub

    ''' <summary>Answers (OK/はい) the next message box and keeps its text.</summary>
    Private Shared Function MessageBoxes() As List(Of String)
        ' The list is returned empty and filled later by the timer. Callers therefore call this
        ' before the code that shows the box and read the list after it.
        Dim shown As New List(Of String)
        ' This is a Windows Forms timer (it has Tick and Interval), so its ticks run on the UI
        ' thread while a message loop pumps, such as the modal loop of the box.
        Dim t As New Timer With {.Interval = 200}
        ' Message boxes are found by type name among the open forms.
        AddHandler t.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Name.Contains("MessageBox")).ToList.ForEach(Sub(f)
                                                                                                                        ' Prefers the private msgbox_text field and falls
                                                                                                                        ' back to the form's caption when the field does not
                                                                                                                        ' exist; ?. turns a missing field into Nothing.
                                                                                                                        shown.Add(CStr(If(f.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)?.GetValue(f), f.Text)))
                                                                                                                        ' The timer stops in the first tick that finds a
                                                                                                                        ' box. Every box open in that tick is answered, but
                                                                                                                        ' a later box is left open.
                                                                                                                        t.Stop()
                                                                                                                        ' Setting DialogResult and closing ends the box's
                                                                                                                        ' ShowDialog, with the result OK.
                                                                                                                        f.DialogResult = DialogResult.OK
                                                                                                                        f.Close()
                                                                                                                    End Sub)
        t.Start()
        Return shown
    End Function

    ''' <summary>A log of a user (利用者ID) with answers (問題ID, 正誤, θ after it).</summary>
    Private Shared Function Log(id As Integer, 科目ID As String, user As Integer, office As String, 偏差値 As Double, start As Date, ParamArray answers As Object()()) As CATログ
        ' Each answer is {問題ID, right?, θ}. NO counts from 1, and 収束値 is 1/(i+2), so three answers
        ' give 0.5, 0.333 and 0.25. info, 識別力 and 難易度 are the same fixed values for every answer.
        Dim d = answers.Select(Function(a, i) New CAT詳細ログ With {.NO = i + 1, .問題ID = CInt(a(0)), .response = If(CBool(a(1)), 1, 0), .theta = CDbl(a(2)), .info = 0.25, .収束値 = 1 / (i + 2), .Office区分 = office, .識別力 = 1, .難易度 = 0}).ToArray
        ' 能力 follows from 偏差値 as (偏差値 - 50) / 10, so 60 gives 1.0 and 40 gives -1.0. 反応項目数 is the
        ' number of answers.
        Return New CATログ With {.CATログID = id, .科目ID = 科目ID, .Office区分 = office, .利用者識別区分 = "PremiumSystem", .スクールID = "11001001", .利用者ID = user,
            .偏差値 = 偏差値, .能力 = (偏差値 - 50) / 10, .試験開始時間 = start, .試験終了区分 = "試験時間内", .反応項目数 = d.Length, .CAT詳細ログ = CommonCode.DataContractシリアル化ToString(d),
            .アンケートDic = New Dictionary(Of String, String) From {{"学年", "2年"}, {"苦手意識_Office", If(user = 1, "ある", "ない")}}}
    End Function

    <Fact>
    Public Sub TheEndOfACATExamSendsItsLogAndGoesOnToTheNextOfficeArea()
        ' A fresh 科目ID per run keeps logs stored by earlier runs out of the server query below.
        Dim id = "CE" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim k As New 科目(id)
        k.DalrorioCloudQuestionData = New DalrorioCloudService.QuestionData With {
            .問題 = {1, 2}.Select(Function(i) New DalrorioCloudService.問題 With {.科目ID = id, .問題ID = i, .表示順 = i}).ToArray,
            .設問 = {}, .設問判定 = {}, .設問基準 = {}, .設問設定 = {}, .学習分野 = {}, .関連問題 = {}, .評価スキル = {}}
        ' One Word item and one Excel item: once the Word part ends, the exam still has Excel to
        ' continue with.
        k.アイテムc = {New DalrorioCloudService.アイテム With {.科目ID = id, .問題ID = 1, .Office区分 = "Word", .難易度 = 0, .識別力 = 1},
                       New DalrorioCloudService.アイテム With {.科目ID = id, .問題ID = 2, .Office区分 = "Excel", .難易度 = 0, .識別力 = 1}}
        Dalrorio.科目マスターc.Add(New 科目マスター With {.科目ID = id, .科目名 = "CAT", .CAT = True})
        Dalrorio.科目c.Add(k)
        Dalrorio.科目c.SetCurrent(id)
        Dim w As New 科目("W" & id) ' a subject studied here: its learning record goes with the CAT log
        ' The learning record is bound to a temp file and given 習熟度A = 1, the value the last
        ' assertion looks for in the stored log.
        w.LearningRecord.データバインド(Path.GetTempPath(), id & ".LearningRecord.xml") : w.LearningRecord.習熟度A = 1
        Dalrorio.科目マスターc.Add(New 科目マスター With {.科目ID = w.科目ID, .科目名 = "Word"}) : Dalrorio.科目c.Add(w)
        ' With 項目数 = 1, one answer ends the Word part, so 次のアイテムを出題する returns False right after
        ' it.
        CATManager.CAT環境設定 = New psService.CAT環境設定 With {.D = 1.0, .終了方法_項目数 = True, .項目数 = 1, .直前能力継承有効 = False}
        Dalrorio.CATManager.Office区分 = "Word" ' 継続 starts the Office区分 it holds
        Dalrorio.学習.試験開始(True).Wait()
        Dalrorio.CATManager.解答を記録する(True)
        Assert.False(Dalrorio.CATManager.次のアイテムを出題する())

        Using f As New frm_問題
            ' The private handler is invoked by reflection with False as its only argument.
            f.GetType.GetMethod("メインメニューへ戻る", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {False})
            ' The transition to 試験継続 comes only after the log has been sent, so the checks below
            ' can read the server.
            Until(Function() f.次の画面遷移区分 = 画面遷移区分.試験継続)
            Assert.Equal("Excel", Dalrorio.CATManager.Office区分) ' the one frm_CAT試験継続 shows and starts
            Assert.Equal(id, Dalrorio.CATManager.CATログ.科目ID)
        End Using
        Dim stored = psApp.Service.GetCATログForCAT可視化ツール("dalrorio", "YOUR_PASSWORD", id, Nothing, Today.AddDays(-1), Today.AddDays(2), 0, 100)
        ' Only the Word log is stored, because Excel has not been answered yet.
        Assert.Equal({"Word"}, stored.Select(Function(x) x.Office区分))
        ' 正答数 is 1, from the single right answer.
        Assert.Equal(1, stored(0).正答数)
        Assert.Contains(CommonCode.DataContract非シリアル化FromString(Of CATLearningRecord())(stored(0).CATLearningRecords), Function(r) r.科目ID = w.科目ID AndAlso r.習熟度A = 1)
    End Sub

    ''' <summary>The previous log (local file): list, details of a selected log, 対象外, analyses; the filter refuses without logs.</summary>
    <Fact>
    Public Sub TheLogAnalysisToolWorksOnTheLogsOfItsLocalFile()
        Dim id = "LA" & Guid.NewGuid.ToString("N").Substring(0, 6)
        ' Three logs: user 1 answered in Word and in Excel, and user 2 in Word. Logs 1 and 2 hold
        ' two answers each, and log 3 holds one.
        Dim m As New CATログModel With {.科目ID = id, .開始日 = Today, .終了日 = Today, .CATログc = {
            Log(1, id, 1, "Word", 60, Now.AddDays(-2), {1, True, 0.5}, {2, True, 1.0}),
            Log(2, id, 2, "Word", 40, Now.AddDays(-1), {1, False, -0.5}, {3, True, -0.2}),
            Log(3, id, 1, "Excel", 55, Now, {4, True, 0.6})}}
        ' The fresh id has no local file yet, so this form holds no logs and its filter shows the
        ' refusal message.
        Using empty As New CATログ分析ツール(CATManager.Invoker区分.研究開発, CATManager.ログ表示方法区分.最新のログを表示, id, Nothing, Nothing, Nothing, Nothing)
            Dim shown = MessageBoxes()
            empty.フィルタを適用する()
            Assert.Contains("CATログがないためフィルタを適用できません", shown)
        End Using
        ' This form is only used for its ローカルファイルパス. The model is written there, and the next
        ' form, opened with 前回のログを表示, reads it back.
        Using f As New CATログ分析ツール(CATManager.Invoker区分.研究開発, CATManager.ログ表示方法区分.最新のログを表示, id, Nothing, Nothing, Nothing, Nothing)
            CommonCode.DataContractシリアル化(m, f.ローカルファイルパス)
        End Using
        Using f As New CATログ分析ツール(CATManager.Invoker区分.研究開発, CATManager.ログ表示方法区分.前回のログを表示, id, Nothing, Nothing, Nothing, Nothing)
            f.Show()
            Until(Function() C(f, "lvCATログ").Items.Count = 3)
            C(f, "TabControl1").SelectedIndex = 1 ' the θ graph
            Dim drawn = ""
            ' The Paint handler records the names of the chart's series, so the wait below can see
            ' which log the chart was drawn for.
            AddHandler CType(C(f, "Chart1"), Control).Paint, Sub() drawn = String.Join(",", CType(C(f, "Chart1").Series, IEnumerable).Cast(Of Object).Select(Function(x) CStr(x.Name)))
            C(f, "lvCATログ").Items(1).Selected = True
            Until(Function() drawn = C(f, "lvCATログ").Items(1).Text)
            ' The first row is deselected first, so only one log is selected when the chart is
            ' drawn again.
            C(f, "lvCATログ").Items(1).Selected = False
            C(f, "lvCATログ").Items(0).Selected = True
            Until(Function() drawn = C(f, "lvCATログ").Items(0).Text) ' repainted with the log selected next
            Assert.Equal(2, C(f, "lvCAT詳細ログ").Items.Count)
            Assert.Equal(2, C(f, "Chart1").Series(0).Points.Count)
            ' Item 0 is the selected log, and the assertion shows it is log 1. Marking it 対象外 also
            ' flags the local file as needing a save.
            Handler(f, "menu対象外_Click")
            Assert.True(f.CATログModel.CATログc.First(Function(x) x.CATログID = 1).対象外)
            Assert.True(f.ローカルファイルに保存が必要)

            ' The Word radio button limits the analyses to the Word logs.
            CType(C(f, "gpOffice区分"), GroupBox).Controls.OfType(Of RadioButton).First(Function(x) x.Name = "Word").Checked = True
            Handler(f, "menuアイテム分析_Click")
            ' The keys are the 問題IDs met in the Word logs, which are 1, 2 and 3. Log 3 is Excel
            ' and its item 4 is absent.
            Dim items = f.直前の分析結果.一覧.Items.Cast(Of ListViewItem).ToDictionary(Function(x) x.Text, Function(x) x.SubItems(5).Text)
            Assert.Equal({"1", "2", "3"}, items.Keys.ToArray)
            Assert.Equal("0.5000", items("1"))
            Handler(f, "menu終了条件分析_Click")
            Assert.Equal(2, f.直前の分析結果.一覧.Items.Count)
            ' With 上位表示 set to 1 person, rebinding leaves a single row.
            C(f, "ck上位表示").Checked = True
            C(f, "txt上位表示_人数").Text = "1"
            f.lvCATログ_バインド()
            Assert.Equal("1", C(f, "lvCATログ").Items(0).Text)
            Assert.Equal(1, C(f, "lvCATログ").Items.Count)
        End Using
    End Sub

    ''' <summary>Ranking of the premium replacement's logs by 偏差値, for the Office区分 chosen.</summary>
    <Fact>
    Public Sub TheLatestRankingComesFromTheLogsOnTheServer()
        Dim id = "RK" & Guid.NewGuid.ToString("N").Substring(0, 6)
        ' Each log is stored on the server with CATログID 0.
        For Each x In {Log(0, id, 1, "Word", 45, Now, {1, True, 0}), Log(0, id, 2, "Word", 65, Now, {1, True, 0}), Log(0, id, 3, "Excel", 70, Now, {1, True, 0})}
            psApp.Service.AddCATログ("dalrorio", "YOUR_PASSWORD", x)
        Next
        Using f As New CATログ分析ツール(CATManager.Invoker区分.研究開発, CATManager.ログ表示方法区分.最新のログを表示, id, Nothing, Nothing, Nothing, Nothing)
            Handler(f, "btn最新のランキング_Click")
            ' The ranking arrives later, so the test waits for the result.
            Until(Function() f.直前の分析結果 IsNot Nothing)
            ' Ranks follow 偏差値 from the highest down: 65 (user 2) first, then 45 (user 1). The
            ' Excel log at 70 is left out.
            Assert.Equal({"1:65.00", "2:45.00"}, f.直前の分析結果.一覧.Items.Cast(Of ListViewItem).Select(Function(x) x.SubItems(1).Text & ":" & x.SubItems(3).Text))
        End Using
    End Sub

    ''' <summary>Growth per user (first to last 偏差値) as a histogram, its settings, saved and opened again.</summary>
    <Fact>
    Public Sub TheVisualizationToolDrawsTheGrowthOfEachUser()
        Dim id = "VI" & Guid.NewGuid.ToString("N").Substring(0, 6)
        ' User 1 goes from 40 to 55, a growth of 15. User 2 stays at 50, a growth of 0. User 3 has
        ' a single log of 70.
        Dim m As New CAT可視化ツールModel With {.科目ID = id, .開始日 = Today, .終了日 = Today, .CATログc = {
            Log(1, id, 1, "Word", 40, Now.AddDays(-2)), Log(2, id, 1, "Word", 55, Now), Log(3, id, 2, "Word", 50, Now.AddDays(-2)), Log(4, id, 2, "Word", 50, Now), Log(5, id, 3, "Word", 70, Now)}}
        Using f As New CAT可視化ツール(CATManager.Invoker区分.研究開発, CATManager.ログ表示方法区分.最新のログを表示, id, Nothing, Nothing, Nothing, Nothing)
            CommonCode.DataContractシリアル化(m, f.ローカルファイルパス)
        End Using
        Using f As New CAT可視化ツール(CATManager.Invoker区分.研究開発, CATManager.ログ表示方法区分.前回のログを表示, id, Nothing, Nothing, Nothing, Nothing)
            f.Show()
            Until(Function() f.グラフデータ IsNot Nothing)
            Assert.Equal(2, CInt(f.グラフデータ.Compute("SUM([最初])", "")))
            ' Choosing 成長性 rebuilds グラフデータ as a histogram of each user's differences.
            C(f, "rb成長性").Checked = True
            Assert.Equal({"偏差値", "最初と最後の差", "最初と最高の差"}, f.グラフデータ.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
            f.グラフの設定を適用(5, 0, 15)
            ' Only the bins with a count are kept: user 2 falls in bin 0 and user 1 in bin 15.
            Dim rows = f.グラフデータ.Rows.Cast(Of DataRow).Where(Function(r) CInt(r(1)) > 0).Select(Function(r) CDbl(r(0)) & "=" & CInt(r(1)))
            Assert.Equal({"0=1", "15=1"}, rows)
            Dim file = Path.Combine(Path.GetTempPath(), id & ".Graph.xml")
            f.グラフを保存(file)
            ' Switching to 能力値 before opening the file shows that the file brings back the saved
            ' three-column growth table.
            C(f, "rb能力値").Checked = True
            f.グラフを開く(file)
            Assert.Equal(3, f.グラフデータ.Columns.Count)
            Handler(f, "menu統計量表示_Click")
            Assert.Equal({"最初", "最後", "最高"}, f.直前の分析結果.一覧.Items.Cast(Of ListViewItem).Select(Function(x) x.Text))
        End Using
    End Sub

    ''' <summary>The item bank of the cloud replacement: items listed, one excluded on the server, a simulation of answers always right.</summary>
    <Fact>
    Public Sub TheItemBankExcludesAnItemAndSimulatesAnExam()
        Using f = アイテムバンク()
            ' The bank holds the four items from アイテムバンク().
            Assert.Equal(4, C(f, "lvアイテム").Items.Count)
            ' Item 4, with 難易度 2, is selected for exclusion.
            C(f, "lvアイテム").Items(3).Selected = True
            Handler(f, "menu除外_Click")
            ' Downloading again shows the exclusion as stored on the server. Column 6 is 除外.
            f.アイテムをダウンロード()
            Assert.Equal({"False", "False", "False", "True"}, CType(C(f, "lvアイテム"), ListView).Items.Cast(Of ListViewItem).Select(Function(x) x.SubItems(6).Text))

            ' A count that is not a number is refused with a message.
            C(f, "txt人数").Text = "x"
            Dim shown = MessageBoxes()
            Handler(f, "btnシミュレーション実行_Click")
            Assert.Contains("人数が不適切です", shown)
            C(f, "txt人数").Text = "2"
            C(f, "rb常に正答").Checked = True
            Handler(f, "btnシミュレーション実行_Click")
            Dim run = f.シミュレーション結果
            ' Two simulated examinees each take 3 items: the 4 items less the excluded one.
            Assert.Equal(2, run.Count)
            Assert.Equal({3, 3}, run.Select(Function(x) x.Count))
            ' Every answer is right, so each step raises θ above the one before.
            Assert.True(run(0).Zip(run(0).Skip(1), Function(a, b) b.theta > a.theta).All(Function(x) x))
            Assert.DoesNotContain(4, run(0).Select(Function(x) x.問題ID))
            Assert.Equal(2, C(f, "lvシミュレーションサマリ").Items.Count)
        End Using
    End Sub

    ''' <summary>A new CAT subject with four Word items (問題ID 1-4, 難易度 -1..2) on the cloud replacement, its item bank chosen in the form.</summary>
    Private Shared Function アイテムバンク() As ps研究開発_アイテムバンク
        Dim id = "IB" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim sr As New ServiceClientRun
        sr.RunFunc1(Of DalrorioCloudService.アイテム(), DalrorioCloudService.アイテム())(AddressOf DalrorioCloud.Service.AddRangeアイテム,
            {-1.0, 0.0, 1.0, 2.0}.Select(Function(b, i) New DalrorioCloudService.アイテム With {.科目ID = id, .問題ID = i + 1, .Office区分 = "Word", .難易度 = b, .識別力 = 1}).ToArray)
        Dalrorio.科目マスターc.Add(New 科目マスター With {.科目ID = id, .科目名 = "CAT", .CAT = True})
        Dim f As New ps研究開発_アイテムバンク
        ' The form is shown before its bank list is used.
        f.Show()
        ' Selecting the bank row whose text is the new id loads that bank's items.
        CType(C(f, "lvアイテムバンク"), ListView).Items.Cast(Of ListViewItem).First(Function(x) x.Text = id).Selected = True
        Return f
    End Function

    ''' <summary>A CSV file (Shift_JIS, as the tools write them) of the given lines in a folder of its own.</summary>
    Private Shared Function CSV(ParamArray lines As String()) As String
        ' Each file gets a new GUID folder of its own, so tests never share an input file.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath, Guid.NewGuid.ToString("N"), "in.csv")
        ' WriteAllLines does not create folders, so the folder is made first.
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(file))
        IO.File.WriteAllLines(file, lines, Text.Encoding.GetEncoding("Shift_JIS"))
        Return file
    End Function

    <Fact>
    Public Sub TheItemBankToolButtonOpensTheItemMenu()
        Using f = アイテムバンク()
            Handler(f, "btnツール_Click")
            ' The tool button opens the item context menu.
            Assert.True(CType(C(f, "contextアイテム"), ContextMenuStrip).Visible)
        End Using
    End Sub

    ''' <summary>Without a chosen bank the list is not written; with one, the listed items go to the CSV file chosen.</summary>
    <Fact>
    Public Sub TheItemBankWritesItsItemListToCSV()
        Using f As New ps研究開発_アイテムバンク
            f.Show()
            ' No bank is selected yet, so the export is refused with this message.
            Assert.Contains("Dalrorio|アイテムバンクを選択してください", Answering(Sub() Handler(f, "menuCSVファイルに出力_Click")))
        End Using
        ' CSV() with no lines only makes a new folder. The output path is in.out.csv in that
        ' folder, which does not exist yet.
        Dim file = IO.Path.ChangeExtension(CSV(), ".out.csv")
        Using f = アイテムバンク()
            Answering(Sub() Handler(f, "menuCSVファイルに出力_Click"), FileName(file))
        End Using
        Dim lines = IO.File.ReadAllLines(file, Text.Encoding.GetEncoding("Shift_JIS"))
        ' 除外 is the seventh column, index 6, the same one the list shows.
        Assert.Equal("問題ID,Office区分,学習内容,識別力,難易度,問題制限時間,除外", lines(0))
        ' The rows follow 問題ID order.
        Assert.Equal({"1", "2", "3", "4"}, lines.Skip(1).Select(Function(x) x.Split(","c)(0)))
    End Sub

    ''' <summary>Each row's source subject and question go to the bank's item; a 問題ID the bank lacks is not added.</summary>
    <Fact>
    Public Sub TheItemBankImportsTheSourceQuestionIDs()
        Using f = アイテムバンク()
            ' Row 99 names a 問題ID the bank lacks, so nothing is added for it.
            Answering(Sub() Handler(f, "menu参照元問題IDをインポート_Click"), FileName(CSV("問題ID,参照元の科目ID,参照元の問題ID", "1,S04,7", "3,S03,2", "99,S04,9")))
            f.アイテムをダウンロード()
            Dim items = CType(Member(f, "m_アイテムバンク"), DalrorioCloudService.アイテム()).OrderBy(Function(x) x.問題ID).ToArray
            ' Items 2 and 4 have no row, so both of their source fields stay empty.
            Assert.Equal({"S04:7", ":", "S03:2", ":"}, items.Select(Function(x) x.参照元の科目ID & ":" & x.参照元の問題ID))
        End Using
    End Sub

    ''' <summary>Each row's time limit goes to the bank's item; a time that is not a number leaves the item without one.</summary>
    <Fact>
    Public Sub TheItemBankUploadsTheQuestionTimeLimits()
        Using f = アイテムバンク()
            ' 問題ID 2 appears twice. The later row, whose time is not a number, leaves item 2
            ' without a limit even though 90 came first. Item 3 has no row.
            Answering(Sub() Handler(f, "menu問題制限時間アップロード_Click"), FileName(CSV("問題ID,問題制限時間", "1,60", "2,90", "2,x", "4,120")))
            f.アイテムをダウンロード()
            ' Column 5 is 問題制限時間, as in the CSV header.
            Assert.Equal({"60", "", "", "120"}, CType(C(f, "lvアイテム"), ListView).Items.Cast(Of ListViewItem).Select(Function(x) x.SubItems(5).Text))
        End Using
    End Sub

    <Fact>
    Public Sub TheSkillCheckResultIsDeletedFromTheStartMenu()
        Dim file = Dalrorio.GetPath(DalrorioPath.AdminData) & "\TestResultSummryItem.xml"
        ' All three values differ from what the reset leaves, so each change can be seen.
        Dalrorio.スタートアップスキルチェックサマリー = {}
        Dalrorio.スタートアップスキルチェック実施回数 = 2
        Dalrorio.スタートアップスキルチェック表示しない = True
        Using form As New frm_スタートメニュー(False)
            ' Answers the reset's confirmation box with OK.
            MessageBoxes()
            Handler(form, "menuスタートアップスキルアップ結果を削除_Click")
        End Using
        ' The summary is set to Nothing, and the count and the do-not-show flag return to 0 and
        ' False.
        Assert.Null(Dalrorio.スタートアップスキルチェックサマリー)
        Assert.Equal(0, Dalrorio.スタートアップスキルチェック実施回数)
        Assert.False(Dalrorio.スタートアップスキルチェック表示しない)
    End Sub

End Class
