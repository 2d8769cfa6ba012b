Imports System.Reflection
Imports System.Windows.Forms
Imports IxleTia

''' <summary>
''' The install package's questions (tests/ValraDex.Tests/Package) studied as a learner does:
''' the index screen's 学習開始, then frm_問題 with its own handlers. 次へ judges the Office stand-in's
''' document (right after a change through its object model, wrong untouched), mastery moves, the next
''' question opens its exercise file. The run's moves, the detached panel, the keys, timed judging,
''' the review run, and the simulation's slides and areas. Needs the cloud-service replacement (binding).
''' </summary>
<Collection("ProductFolder")>
Public Class QuestionPracticeTests

    Private Shared ReadOnly Folder As String = Dalrorio.GetPath(DalrorioPath.ProductFolder)

    ''' <summary>The repository (stubs/Office goes on PATH for Access, as the README says).</summary>
    Private Shared Function Repo() As String
        Dim d = New DirectoryInfo(AppContext.BaseDirectory)
        Do Until Directory.Exists(Path.Combine(d.FullName, "stubs", "Office"))
            d = d.Parent
        Loop
        Return d.FullName
    End Function

    ''' <summary>The question screen shown; its Load shows the first question once messages run.</summary>
    Private Shared Function 問題画面(科目ID As String) As frm_問題
        Dim f = 学習開始(科目ID)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Installs the package's subject and starts study from the index screen.</summary>
    Private Shared Function 学習開始(科目ID As String) As frm_問題
        インストール(科目ID)
        Using index As New frm_Index
            index.Show()
            Handler(index, "btn学習開始_Click")
            Assert.Equal(DialogResult.OK, index.DialogResult)
        End Using
        Return New frm_問題
    End Function

    ''' <summary>Installs the package's subject here as ValraDex lays it out and binds it.</summary>
    Private Shared Sub インストール(科目ID As String)
        Dim pkg = Path.Combine(Repo(), "tests", "ValraDex.Tests", "Package")
        Environment.SetEnvironmentVariable("PATH", Path.Combine(Repo(), "stubs", "Office") & ":" & Environment.GetEnvironmentVariable("PATH"))
        File.Copy(Path.Combine(pkg, "SetupSettings.ini"), Path.Combine(Folder, "SetupSettings.ini"), True)
        File.WriteAllText(Path.Combine(Folder, "Subjects.ini"), "<DataSetSubjects><科目tbl><科目ID>" & 科目ID & "</科目ID></科目tbl></DataSetSubjects>")
        Directory.CreateDirectory(Dalrorio.GetPath(DalrorioPath.QuestionData)) ' an installed program has it
        File.Copy(Path.Combine(pkg, 科目ID & ".QuestionData.xml"), Dalrorio.GetPath(DalrorioPath.QuestionData) & "\" & 科目ID & ".QuestionData.xml", True)
        CommonCode.Zipファイル展開(Path.Combine(pkg, "CommonData.zip"), Dalrorio.GetPath(DalrorioPath.CommonData), True) ' the feedback sounds
        For Each z In {"Resource", "Simulation"}
            If File.Exists(Path.Combine(pkg, 科目ID & "." & z & ".zip")) Then CommonCode.Zipファイル展開ByUTF8(Path.Combine(pkg, 科目ID & "." & z & ".zip"), Folder & "\" & z, True)
        Next
        Dalrorio.科目マスターc.バインド()
        Dalrorio.科目バインド(科目ID)
        Dalrorio.科目初期設定(科目ID)
        Dim dir = Path.Combine(Path.GetTempPath(), "qp" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
        Dalrorio.科目.習熟度c.データバインド(dir, 科目ID & ".MasterLevel.xml")
        Dalrorio.科目.ふせんc.データバインド(dir, 科目ID & ".Flag.xml")
        Dalrorio.科目.コメントc.データバインド(dir, 科目ID & ".Comment.xml")
        Dalrorio.科目.LearningRecord.データバインド(dir, "LearningRecord.xml")
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Dalrorio, "NotDisplayHowToLearn", True)
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Dalrorio, "NotDisplayWellcomeDalrorio", True)
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Dalrorio, "ButtonFloating", False)
    End Sub

    Private Shared Function Field(target As Object, name As String) As Object
        Return target.GetType.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(target)
    End Function

    Private Shared Function 既定のフォルダ(ファイル As String) As String
        Return Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") & "\" & ファイル
    End Function

    ''' <summary>
    ''' Question 1 answered through the stand-in's object model: 次へ judges it right, the mastery
    ''' rises and question 2 opens with its exercise file. Back on question 1 (a fresh copy), 次へ
    ''' judges the untouched file wrong and the mastery falls back.
    ''' </summary>
    <Theory>
    <InlineData("S04")>
    <InlineData("S03")>
    <InlineData("S05")>
    <InlineData("S06")>
    Public Sub PackageQuestionIsJudgedFromTheStandInThroughNext(科目ID As String)
        Dim f = 問題画面(科目ID)
        Try
            Dim q = Dalrorio.問題c.現在の問題
            Assert.True(File.Exists(既定のフォルダ(q.ファイル名)))
            Dim App As Object = Dalrorio.App構造.Office構造.App
            Select Case q.アプリケーション区分
                Case アプリケーション区分.Word : App.ActiveDocument.Content.Text = "ナレローで学ぶ"
                Case アプリケーション区分.Excel : App.Worksheets(1).Range("A1").Formula = "=SUM(B1:B2)"
                Case アプリケーション区分.PowerPoint : App.ActivePresentation.Slides.Add(1, 1)
                Case アプリケーション区分.Access
                    Dim db = App.CurrentDb, t = db.CreateTableDef("会員")
                    t.Fields.Append(t.CreateField("氏名", 10))
                    db.TableDefs.Append(t)
            End Select
            f.次へ_Click(Nothing, EventArgs.Empty)
            Assert.True(q.正誤)
            Assert.Equal("B", q.習熟度)
            Assert.Equal(2, Dalrorio.問題c.現在の出題順)
            Assert.True(File.Exists(既定のフォルダ(Dalrorio.問題c.現在の問題.ファイル名)))

            f.前_Click(Nothing, EventArgs.Empty)
            f.次へ_Click(Nothing, EventArgs.Empty)
            Assert.False(q.正誤)
            Assert.Equal(判定後処理区分.不正解_ダウン, q.判定後処理区分)
            Assert.Equal("C", q.習熟度)
            Assert.Same(q, Dalrorio.問題c.現在の問題)
        Finally
            閉じる(f)
        End Try
    End Sub

    ''' <summary>
    ''' Excel question 2 through the screen's own controls: 次 and the detached panel's buttons move,
    ''' its sheet (its setting made the 提出 folder) is judged by the Ctrl+Alt shortcut and, with timed
    ''' judging on, by the timer; 終了's review menu leaves for a review run of the question answered wrong.
    ''' </summary>
    <Fact>
    Public Sub MovingThroughTheRunWithPanelKeysTimerAndReview()
        Dim f = 問題画面("S03")
        Try
            f.次_Click(Nothing, EventArgs.Empty)
            Dim q = Dalrorio.問題c.現在の問題
            Assert.Equal(2, q.問題ID)
            Assert.True(Directory.Exists(既定のフォルダ("提出")))

            Handler(f, "menu操作ボタンを切り離す_Click")
            Dim panel As Form = Field(f, "切り離しボタン")
            Assert.False(Member(f, "ボタンパネル").Visible)
            Handler(panel, "前_Click")
            Assert.Equal(1, Dalrorio.問題c.現在の出題順)
            Handler(panel, "次_Click")

            Dalrorio.ショートカットキー有効 = True
            Handler(f, "frm_問題_KeyDown", New KeyEventArgs(Keys.Control Or Keys.Alt Or CType(Dalrorio.ショートカットキー_判定, Keys)))
            Assert.False(q.正誤)
            Assert.Equal("シートの名前" & vbCrLf & "保存先のフォルダ", q.判定コメント)

            Dim App As Object = Dalrorio.App構造.Office構造.App
            App.Worksheets(1).Name = "売上"
            App.ActiveWorkbook.Path = 既定のフォルダ("提出")
            Member(f, "menu判定機能拡張_有効").Checked = True
            Handler(f, "menu判定機能拡張_Click")
            f.judgmentInterval = 1
            Handler(f, "Timer1_Tick")
            Assert.True(q.正誤)
            Assert.Equal(1, Dalrorio.問題c.現在の出題順)

            Handler(f, "menu復習_Click")
            Assert.Equal(画面遷移区分.問題, f.次の画面遷移区分)
            Assert.Equal(学習モード区分.復習モード, Dalrorio.学習.学習モード)
            Assert.Equal({q}, Dalrorio.問題c.ToArray)
            Dim kept As New LearningRecord(Dalrorio.科目)
            kept.データバインド(Dalrorio.科目.LearningRecord.LearningRecordデータ.XMLDirectoryName, "LearningRecord.xml")
            Assert.Equal(2, kept.問題数)
        Finally
            Dalrorio.ショートカットキー有効 = False
            Dalrorio.判定機能拡張_有効 = False
            閉じる(f)
        End Try
    End Sub

    ''' <summary>
    ''' A logged-in user's run sends its questions as 学習問題ログ (premium replacement): question 1 right,
    ''' question 2 wrong and its explanation seen. 復習 ends the run; the review run of question 2 starts its counts
    ''' over, so its end sends them no second time. The R&amp;D tool's 解説数0・判定数1 lists question 1.
    ''' </summary>
    <Fact>
    Public Sub StudyRunOfALoggedInUserSendsItsQuestionLogs()
        Dim sc As New ServiceClientRun, r As frm_問題 = Nothing
        psApp.スクール = New psService.スクール With {.スクールID = "11009037", .利用者による認証取消不可 = False}
        psApp.利用者 = sc.RunFunc1(Of psService.利用者(), psService.利用者())(AddressOf psApp.Service.AddUsersReturn,
            {New psService.利用者 With {.スクールID = "11009037", .利用者ログインID = "q" & Now.Ticks}})(0)
        psApp.ログイン区分 = ログイン区分.利用者
        psApp.プレミアムシステム有効 = True
        Dim f = 問題画面("S04")
        Try
            Dim q1 = Dalrorio.問題c.現在の問題
            Dalrorio.App構造.Office構造.App.ActiveDocument.Content.Text = "ナレローで学ぶ"
            f.次へ_Click(Nothing, EventArgs.Empty)
            Dim q2 = Dalrorio.問題c.現在の問題
            f.次へ_Click(Nothing, EventArgs.Empty)
            f.解説_Click(Nothing, EventArgs.Empty)
            Handler(f, "menu復習_Click")
            r = New frm_問題
            r.Show()
            Application.DoEvents()
            r.終了_Click(Nothing, EventArgs.Empty)
            Dim logs = sc.RunFunc2(Of Integer(), String(), psService.学習問題ログ())(AddressOf psApp.Service.Get学習問題ログByコース利用者ID_科目ID, {psApp.利用者.利用者ID}, {"S04"})
            Assert.Equal({q1.問題ID & " 1 0 0", q2.問題ID & " 0 1 1"}, logs.Select(Function(x) x.問題ID & " " & x.正答数 & " " & x.誤答数 & " " & x.解説数).OrderBy(Function(x) x))
            Using t As New ps研究開発_学習問題ログ_条件2
                t.Show()
                Member(Of TextBox)(t, "txt科目ID").Text = "S04"
                Member(Of TextBox)(t, "txtスクールID").Text = "11009037"
                Member(Of FlowLayoutPanel)(t, "pnButtons").Controls.OfType(Of Button).First(Function(b) b.Text = "取得").PerformClick()
                Assert.Equal({CStr(q1.問題ID)}, Member(Of ListView)(t, "lv").Items.Cast(Of ListViewItem).Where(Function(x) x.Text = CStr(psApp.利用者.利用者ID)).Select(Function(x) x.SubItems(2).Text))
            End Using
        Finally
            psApp.ログイン区分 = ログイン区分.未ログイン
            psApp.プレミアムシステム有効 = False
            r?.Dispose()
            閉じる(f)
        End Try
    End Sub

    ''' <summary>
    ''' The simulation of the question screen's first display, shown as the program shows it (ShowDialog), is not among
    ''' the windows the modal loop disables: its slide takes the clicks.
    ''' </summary>
    <Fact>
    Public Sub FirstSimulationOfTheModalQuestionScreenTakesClicks()
        Dim f = 学習開始("S02")
        Dim 有効 As Boolean? = Nothing, 前 = Dalrorio.App構造.Simulation構造?.Simulation基準
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim sim = Dalrorio.App構造.Simulation構造?.Simulation基準
                               If sim Is Nothing OrElse sim Is 前 OrElse Not sim.Visible Then Exit Sub
                               t.Stop()
                               有効 = CBool(GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI").GetMethod("IsEnabled", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, {sim.Handle}))
                               Dalrorio.App構造.App操作.終了()
                               f.Close()
                           End Sub
        t.Start()
        f.ShowDialog()
        f.Dispose()
        Assert.True(有効)
    End Sub

    ''' <summary>
    ''' The Windows subject's simulation: its first slide shows the package's picture; 次へ before the
    ''' steps names the one missing and sets the simulation again; presses on the areas move through the
    ''' slides and 次へ judges it right.
    ''' </summary>
    <Fact>
    Public Sub SimulationSlidesMoveOnTheirAreasAndAreJudged()
        Dim f = 問題画面("S02")
        Try
            Dim q = Dalrorio.問題c.現在の問題
            f.次へ_Click(Nothing, EventArgs.Empty)
            Assert.Equal("Windows10の終了", q.判定コメント)
            Dim sim = Dalrorio.App構造.Simulation構造.Simulation基準
            Dim pic As PictureBox = sim.Controls.Find("MainPictureBox", True).Single()
            Assert.NotNull(pic.Image)
            For Each p In {New Drawing.Point(20, 590), New Drawing.Point(20, 540), New Drawing.Point(100, 480)}
                Dim e As New MouseEventArgs(MouseButtons.Left, 1, CInt(p.X * Dalrorio.App倍率), CInt(p.Y * Dalrorio.App倍率), 0)
                GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pic, {e})
            Next
            Assert.Equal(3, sim.ステージ.スライドc.Currentスライド.スライドID)
            f.次へ_Click(Nothing, EventArgs.Empty)
            Assert.True(q.正誤)
        Finally
            閉じる(f)
        End Try
    End Sub

    ''' <summary>
    ''' S03's question 2 without its exercise file in Resource and with a first task file that is not there either:
    ''' both failed copies are in the error log, and the task file after them is still laid out.
    ''' </summary>
    <Fact>
    Public Sub FilesThatCannotBeLaidOutAreLoggedAndTheOthersStillLaidOut()
        Dim f = 問題画面("S03")
        Dim 開始 = Now.AddSeconds(-1)
        Try
            File.Delete(Dalrorio.GetPath(DalrorioPath.Resource, "") & "\S03.2.xlsx")
            Dalrorio.問題c.Single(Function(x) x.出題順 = 2).課題ファイル名 = "無い.xlsx,S03.1.xlsx"
            f.次_Click(Nothing, EventArgs.Empty)
            Dim logs = Directory.GetFiles(Dalrorio.GetPath(DalrorioPath.ErrorLog)).Where(Function(x) File.GetLastWriteTime(x) >= 開始).Select(Function(x) File.ReadAllText(x))
            Assert.Contains(logs, Function(x) x.Contains("S03.2.xlsx"))
            Assert.Contains(logs, Function(x) x.Contains("無い.xlsx"))
            Assert.True(File.Exists(既定のフォルダ("S03.1.xlsx")))
        Finally
            閉じる(f)
        End Try
    End Sub

    ''' <summary>A simulation this program does not have: the question screen, hidden while the question is set up, is shown again.</summary>
    <Fact>
    Public Sub TheQuestionScreenIsShownAgainWhenItsApplicationCannotBeBuilt()
        Dim f = 学習開始("S02")
        Dalrorio.問題c.現在の問題.Simulation基準ID = "Windows10.無い"
        Try
            f.Show()
            Application.DoEvents()
            Assert.True(f.Visible)
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub

    ''' <summary>Excel question 1 of S03 made right through the stand-in's object model.</summary>
    Private Shared Sub S03の問題1を解く()
        Dim App As Object = Dalrorio.App構造.Office構造.App
        App.Worksheets(1).Range("A1").Formula = "=SUM(B1:B2)"
    End Sub

    ''' <summary>
    ''' S03 as an exam (not CAT) of a logged-in user, started as frm_試験開始 starts it: question 1 right, 次へ on the
    ''' untouched question 2 ends the exam, which leaves its 試験ログ on the premium service for the user's course.
    ''' </summary>
    <Fact>
    Public Sub AnExamLeavesItsLogOnThePremiumService()
        Dim f = 学習開始("S03")
        Dim sc As New ServiceClientRun
        Dim c = sc.RunFunc1(Of psService.コース, psService.コース)(AddressOf psApp.Service.AddCourseReturn, New psService.コース With {.スクールID = "11009001", .コース名 = "試験"})
        psApp.利用者 = sc.RunFunc1(Of psService.利用者(), psService.利用者())(AddressOf psApp.Service.AddUsersReturn, {New psService.利用者 With {.スクールID = "11009001", .利用者ログインID = "e" & Now.Ticks, .コースID = c.コースID}})(0)
        psApp.プレミアムシステム有効 = True : psApp.ログイン区分 = ログイン区分.利用者
        Dalrorio.科目マスター.試験 = True : Dalrorio.科目マスター.試験時間_分 = 30
        Try
            Dalrorio.学習.試験開始(False).Wait()
            f.Show()
            Application.DoEvents()
            S03の問題1を解く()
            f.次へ_Click(Nothing, EventArgs.Empty)
            f.次へ_Click(Nothing, EventArgs.Empty)
        Finally
            psApp.初期設定_未ログイン()
            Dalrorio.科目マスター.試験 = False
            閉じる(f)
        End Try
        Dim log = sc.RunFunc1(Of Integer, psService.試験ログ())(AddressOf psApp.Service.Get試験ログByコースID, c.コースID).Single
        Assert.Equal({CStr(psApp.利用者.利用者ID), "S03", "2", "1", "試験時間内", "30"}, {CStr(log.利用者ID), log.科目ID, CStr(log.問題数), CStr(log.正答数), log.試験終了区分, CStr(log.試験時間_分)})
        Assert.Equal({"正解", "不正解"}, CommonCode.DataContract非シリアル化FromString(Of CAT詳細ログ())(log.試験詳細ログ).Select(Function(x) x.問題状態))
    End Sub

    ''' <summary>
    ''' The start-up skill check (StartUpSkillCheck.ini) on S03 as an exam, from the program's start: after the exam
    ''' the survey opens with the exam's 試験ログ (the first run counted) and 送信 stores the survey on the premium service.
    ''' </summary>
    <Fact>
    Public Sub TheSkillCheckExamOpensTheSurveyWithItsLog()
        インストール("S03")
        Dalrorio.科目マスター.試験 = True : Dalrorio.科目マスター.試験時間_分 = 10
        Dalrorio.科目c.Clear() ' as at the program's start, where the start menu binds the subjects
        Dalrorio.ダイレクト問題表示 = False ' a direct link's start earlier in this process leaves it set
        Dim ini = Path.Combine(Folder, "StartUpSkillCheck.ini")
        File.WriteAllText(ini, "S03,False")
        Dalrorio.スタートアップスキルチェック実施回数 = 0
        Dalrorio.ナレロー二重起動チェックを無効にする = True
        Dim 回答 As Action(Of Form) =
            Sub(d)
                Select Case d.GetType.Name
                    Case "スタートアップスキルチェックへようこそ" : d.DialogResult = DialogResult.Yes
                    Case "frm_試験開始" : d.Controls.OfType(Of Button).First(Function(b) b.Text = "試験開始").PerformClick()
                    Case "frm_問題"
                        S03の問題1を解く()
                        CType(d, frm_問題).次へ_Click(Nothing, EventArgs.Empty)
                        CType(d, frm_問題).次へ_Click(Nothing, EventArgs.Empty)
                        CType(d, frm_問題).次の画面遷移区分 = 画面遷移区分.ナレロー終了
                    Case "スタートアップスキルチェックアンケート"
                        Member(Of ComboBox)(d, "cmb学年").SelectedIndex = 2
                        Member(Of RadioButton)(d, "rb文系").Checked = True
                        Member(Of RadioButton)(d, "rb国公立").Checked = True
                        d.BeginInvoke(New Action(Sub() Member(Of Button)(d, "btn送信").PerformClick()))
                    Case Else : d.Close()
                End Select
            End Sub
        Dim shown As List(Of String)
        Try
            shown = Answering(Sub() GetType(Dalrorio).Assembly.GetType("IxleTia.StartUp").GetMethod("Main", BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(Nothing, {New String() {}}),
                              Enumerable.Repeat(回答, 6).ToArray)
        Finally
            File.Delete(ini)
        End Try
        Assert.Contains(shown, Function(x) x.EndsWith("アンケートへご協力いただきありがとうございました。"))
        Dim a = New ServiceClientRun().RunFunc(Of psService.スキルチェックアンケート())(AddressOf psApp.Service.Getスキルチェックアンケート).OrderBy(Function(x) x.スキルチェックアンケートID).Last
        Assert.Equal({"S03", "2", "1", "試験時間内", "1", "2年", "文系", "国公立"}, {a.科目ID, CStr(a.問題数), CStr(a.正答数), a.試験終了区分, CStr(a.試験実施回数), a.学年, a.文系理系, a.国立私立})
    End Sub

End Class
