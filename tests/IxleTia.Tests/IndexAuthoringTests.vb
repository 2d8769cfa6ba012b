Imports System.Reflection
Imports System.Windows.Forms
Imports IxleTia
Imports IxleTia.DalrorioCloudService

''' <summary>
''' The index screen's staff menus (question authoring, QuestionData up to and down from the
''' cloud-service replacement, the direct link StartUp reads, the judgment inspection and its result file)
''' and the start menu's QuestionData import, through the forms' own handlers.
''' </summary>
<Collection("ProductFolder")>
Public Class IndexAuthoringTests
    Implements IDisposable

    ''' <summary>The categories are read once from the master these tests lay out: later tests read their own.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Flags includes Static and the target is Nothing, which is how reflection sets a Shared
        ' field; xUnit disposes the instance after each test, so the field is cleared after every
        ' test in this class.
        GetType(Dalrorio).GetField("m_科目カテゴリc", Flags).SetValue(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The program folder, where the .ini files below are written and removed; other classes in the
    ''' "ProductFolder" collection write here too, which is why these tests do not run alongside
    ''' them.
    ''' </summary>
    Private Shared ReadOnly Folder As String = Dalrorio.GetPath(DalrorioPath.ProductFolder)
    ''' <summary>
    ''' Unlike FormDriver's Flags, this one adds Static, which is needed for the Shared members
    ''' reached below (m_認証c, m_科目カテゴリc, 最後に起動, StartUp.Main); inside this class it takes the place
    ''' of the module's constant.
    ''' </summary>
    Private Const Flags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>
    ''' Every question passed in is stamped with id, which changes the caller's objects, and every
    ''' other table gets an empty array rather than Nothing; Data(id) with no questions gives a
    ''' subject whose 問題 is empty.
    ''' </summary>
    Private Shared Function Data(id As String, ParamArray q As DalrorioCloudService.問題()) As QuestionData
        For Each x In q
            x.科目ID = id
        Next
        Return New QuestionData With {.問題 = q, .設問 = {}, .設問判定 = {}, .設問基準 = {}, .設問設定 = {}, .学習分野 = {},
            .問題スライド = {}, .問題エリア = {}, .関連問題 = {}, .評価スキル = {}, .評価タスク = {}}
    End Function

    Private Shared Function QuestionDataFile(id As String) As String
        ' The file LayOut writes and the tests read back to see what a handler saved:
        ' "<id>.QuestionData.xml" in the QuestionData folder.
        Return Dalrorio.GetPath(DalrorioPath.QuestionData) & "\" & id & ".QuestionData.xml"
    End Function

    ''' <summary>The subjects installed (Subjects.ini, master), their question data saved and bound as the start menu binds them.</summary>
    Private Shared Sub LayOut(認証 As Boolean, ParamArray subjects As QuestionData())
        ' Each subject's ID is taken from its first question, so a QuestionData with no questions
        ' cannot be laid out (First throws).
        Dim ids = subjects.Select(Function(s) s.問題.First.科目ID).ToArray
        Directory.CreateDirectory(Dalrorio.GetPath(DalrorioPath.QuestionData))
        ' Subjects.ini lists each ID with no クラウド element, so the tests' subjects are all treated
        ' as installed.
        File.WriteAllText(Path.Combine(Folder, "Subjects.ini"), "<DataSetSubjects>" & String.Concat(ids.Select(Function(i) "<科目tbl><科目ID>" & i & "</科目ID></科目tbl>")) & "</DataSetSubjects>")
        ' One product lists all the IDs, joined with commas, and each subject master is named
        ' "Authoring <id>", the name the learning contents output writes in its first cell.
        File.WriteAllText(Path.Combine(Folder, "SetupSettings.ini"), "<DataSetSetupSettings><製品マスター><製品ID>1</製品ID><製品名>Pack</製品名><科目ID>" & String.Join(",", ids) & "</科目ID></製品マスター>" &
            String.Concat(ids.Select(Function(i) "<科目マスター><科目ID>" & i & "</科目ID><科目名>Authoring " & i & "</科目名></科目マスター>")) & "</DataSetSetupSettings>")
        For Each s In subjects
            ' The question data is saved before anything below binds, so binding reads these
            ' files.
            CommonCode.DataContractシリアル化(s, QuestionDataFile(s.問題.First.科目ID))
        Next
        ' Act.ini is removed before the optional Activate, so what an earlier test wrote there is
        ' not read; with 認証 only the first subject is activated.
        File.Delete(Path.Combine(Folder, "Act.ini"))
        If 認証 Then Dalrorio.AdminActionManager.Activate(ids(0), "ABCDE12345")
        ' Setting the Shared m_認証c to Nothing after Act.ini changes keeps the program from holding
        ' what it had before this layout.
        GetType(Dalrorio).GetField("m_認証c", Flags).SetValue(Nothing, Nothing)
        ' The master is bound only after both .ini files are written; binding earlier would read
        ' the previous test's files.
        Dalrorio.科目マスターc.バインド()
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Dalrorio, "NotDisplayWellcomeDalrorio", True)
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Dalrorio, "NotDisplayHowToLearn", True)
        Dalrorio.ナレロー二重起動チェックを無効にする = True
        ' With no other answer given, each message box 科目バインド opens is answered with its first
        ' button, so binding never waits on a dialog.
        Answering(Sub() Dalrorio.科目バインド()) ' an activation's serial lookup is refused (the licence check stays)
    End Sub

    ''' <summary>The index screen of the (single) subject laid out, its question 問題ID selected when given.</summary>
    Private Shared Function Index(qd As QuestionData, Optional 問題ID As Integer = 0, Optional 認証 As Boolean = False) As frm_Index
        ' Lays out one subject, then selects it with 科目初期設定 before the index screen is built from
        ' it.
        LayOut(認証, qd)
        Dalrorio.科目初期設定(qd.問題.First.科目ID)
        Dim f As New frm_Index With {.問題より遷移 = True}
        f.Show()
        ' Every item is set, not only the match, so any earlier selection is cleared; with the
        ' default 問題ID of 0 no item matches and nothing is selected.
        For Each lvi As ListViewItem In Member(Of ListView)(f, "myListView").Items
            lvi.Selected = (lvi.Text = CStr(問題ID))
        Next
        Return f
    End Function

    ''' <summary>
    ''' The loop pumps messages while it waits, so forms and timers on this thread keep running;
    ''' after 60 seconds it stops and the Assert fails the test instead of hanging.
    ''' </summary>
    Private Shared Sub Until(done As Func(Of Boolean))
        Dim limit = Now.AddSeconds(60)
        While Not done() AndAlso Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.True(done())
    End Sub

    ''' <summary>Runs the action answering what opens: a message box (its text kept) with its first button, any other form with other.</summary>
    Private Shared Function Answering(action As Action, Optional other As Action(Of Form) = Nothing) As List(Of String)
        Dim shown As New List(Of String)
        ' Forms already open before the action are put in seen, so only windows the action opens
        ' are answered.
        Dim seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ' ToArray copies the list first, because clicking a button can
                               ' close a form and change Application.OpenForms while it is walked.
                               For Each f In Application.OpenForms.Cast(Of Form).ToArray
                                   ' A form that is not yet visible is skipped without being added
                                   ' to seen, so it is answered on a later tick once shown;
                                   ' WaitingForm is never answered.
                                   If seen.Contains(f) OrElse Not f.Visible OrElse TypeOf f Is WaitingForm Then Continue For
                                   seen.Add(f)
                                   If f.GetType.Name = "MessageBoxForm" Then
                                       shown.Add(Member(Of String)(f, "msgbox_text"))
                                       Member(Of Button())(f, "buttons")(0).PerformClick()
                                   ElseIf other IsNot Nothing Then
                                       other(f)
                                   End If
                               Next
                           End Sub
        t.Start()
        ' The timer runs on the UI thread, so it ticks only while the action pumps messages (a
        ' modal dialog or Until); Finally stops it even when the action throws.
        Try
            action()
        Finally
            t.Stop()
        End Try
        Return shown
    End Function

    ''' <summary>Mono's input box given the text, or its file dialog given the path, and accepted.</summary>
    Private Shared Sub Enter(f As Form, text As String)
        ' The null-conditional gives Nothing when the form has no owner field, so such a form
        ' fails the FileDialog test.
        Dim d = f.GetType.GetField("owner", Flags)?.GetValue(f)
        If TypeOf d Is FileDialog Then
            CType(GetType(FileDialog).GetField("fileNameComboBox", Flags).GetValue(d), ComboBox).Text = text
            CType(GetType(FileDialog).GetField("openSaveButton", Flags).GetValue(d), Button).PerformClick()
        ElseIf f.GetType Is GetType(Form) Then
            f.Controls.OfType(Of TextBox).First.Text = text
            f.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
        End If
    End Sub

    <Fact>
    Public Sub AQuestionIsCreatedWithItsSubQuestionThroughTheBuilderAndSavedInQuestionData()
        ' A fresh ID per test keeps subject IDs and QuestionData files from clashing with other
        ' tests and earlier runs.
        Dim id = "IA" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Using f = Index(Data(id, New DalrorioCloudService.問題 With {.問題ID = 1, .表示順 = 1}))
            Handler(f, "menu問題作成問題ID指定しない_Click")
            Dim builder = Application.OpenForms.OfType(Of 問題Builder).Single
            Handler(builder, "btn設問新規_Click")
            ' The file is read only after the builder closes; the assertions show that question 2
            ' was added after question 1, with 表示順 2 and sub-question 2.1.
            builder.Close()
            Dim saved = CommonCode.DataContract非シリアル化(Of QuestionData)(QuestionDataFile(id))
            Assert.Equal({1, 2}, saved.問題.Select(Function(x) x.問題ID).ToArray)
            Assert.Equal(2, saved.問題(1).表示順)
            Assert.Equal({"2.1"}, saved.設問.Select(Function(x) x.問題ID & "." & x.設問ID).ToArray)
            Assert.Contains("2", Member(Of ListView)(f, "myListView").Items.Cast(Of ListViewItem).Select(Function(x) x.Text))
        End Using
    End Sub

    <Fact>
    Public Sub AnIDAlreadyTakenOrNoQuestionSelectedIsRefused()
        Dim id = "IR" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Using f = Index(Data(id, New DalrorioCloudService.問題 With {.問題ID = 1}))
            ' Entering 1, an ID question 1 already has, is refused with the message, and the file
            ' still holds only that question.
            Assert.Equal({"この問題IDの問題はすでにあります：1"}, Answering(Sub() Handler(f, "menu問題作成問題ID指定する_Click"), Sub(d) Enter(d, "1")))
            ' Index was called without a 問題ID, so nothing is selected and the menu asks for a
            ' selection.
            Assert.Equal({"問題を選択してください。"}, Answering(Sub() Handler(f, "menu問題学習内容_Click")))
            Assert.Single(CommonCode.DataContract非シリアル化(Of QuestionData)(QuestionDataFile(id)).問題)
        End Using
    End Sub

    <Fact>
    Public Sub AQuestionLeftOutOfTheRunIsSetAgainFromTheListOfThoseLeftOut()
        Dim id = "IO" & Guid.NewGuid.ToString("N").Substring(0, 6)
        ' Question 2 is selected, so it is the one set as not asked.
        Using f = Index(Data(id, New DalrorioCloudService.問題 With {.問題ID = 1}, New DalrorioCloudService.問題 With {.問題ID = 2}), 2)
            Handler(f, "menu問題出題しない_Click")
            Assert.True(CommonCode.DataContract非シリアル化(Of QuestionData)(QuestionDataFile(id)).問題(1).出題しない)
            ' Both the subject's question list and the index list view drop question 2 once it is
            ' left out.
            Assert.Equal({1}, Dalrorio.問題c.Select(Function(x) x.問題ID).ToArray)
            Assert.Equal({"1"}, Member(Of ListView)(f, "myListView").Items.Cast(Of ListViewItem).Select(Function(x) x.Text).ToArray)
            Answering(Sub() Handler(f, "menu問題出題する_Click"), Sub(d)
                                                                  ' The selecter lists only the questions left out;
                                                                  ' picking its one item and calling OK directly sets
                                                                  ' question 2 back.
                                                                  Dim l = CType(d, リストSelecter).listリスト
                                                                  Assert.Equal({"2"}, l.Items.Cast(Of ListViewItem).Select(Function(x) x.Text).ToArray)
                                                                  l.Items(0).Selected = True
                                                                  CType(d, リストSelecter).OK_Button_Click(Nothing, EventArgs.Empty)
                                                              End Sub)
            Assert.False(CommonCode.DataContract非シリアル化(Of QuestionData)(QuestionDataFile(id)).問題(1).出題しない)
            Assert.Equal({1, 2}, Dalrorio.問題c.Select(Function(x) x.問題ID).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub QuestionDataUploadedToTheCloudComesBackOnADownload()
        Dim id = "IU" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim qd = Data(id, New DalrorioCloudService.問題 With {.問題ID = 1, .学習内容 = "Upload"})
        qd.設問 = {New DalrorioCloudService.設問 With {.科目ID = id, .問題ID = 1, .設問ID = 1}}
        Using f = Index(qd)
            Answering(Sub()
                          Handler(f, "menuQuestionDataをアップロード_Click")
                          ' Polls the cloud service until exactly one QuestionData update for this
                          ' ID exists, so the download below finds what was just uploaded; the
                          ' psアップデート情報入力 dialog is answered with its OK button.
                          Until(Function() DalrorioCloud.Service.Getアップデート("dalrorio", "YOUR_PASSWORD", UpdateType.QuestionData, id, Nothing).Length = 1)
                      End Sub, Sub(d) If TypeOf d Is psアップデート情報入力 Then d.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick())
            ' A program folder without it: no file, no questions bound.
            File.Delete(QuestionDataFile(id))
            ' With the file deleted and the subject given an empty QuestionData, what comes back
            ' can only be from the cloud.
            Dalrorio.科目.DalrorioCloudQuestionData = Data(id)
            Assert.Equal({"この科目の問題データをクラウドの問題データで置き換えます"}, Answering(Sub() Handler(f, "menuQuestionDataをダウンロード_Click")))
            Dim back = CommonCode.DataContract非シリアル化(Of QuestionData)(QuestionDataFile(id))
            Assert.Equal("Upload", back.問題.Single.学習内容)
            Assert.Equal(1, back.設問.Single.設問ID)
            Assert.Single(Dalrorio.問題ALLc)
        End Using
    End Sub

    <Fact>
    Public Sub TheDirectLinkOutputStartsTheProgramOnTheQuestion()
        Dim id = "ID" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim link As String = Nothing
        ' Question 2 is an Excel question, selected, and the first subject is activated before the
        ' link is output.
        Using f = Index(Data(id, New DalrorioCloudService.問題 With {.問題ID = 1}, New DalrorioCloudService.問題 With {.問題ID = 2, .アプリケーション区分 = アプリケーション区分.Excel}), 2, True)
            ' テキストDisplay holds the link and is closed; any other form opened is taken as an input
            ' box and given the address.
            Answering(Sub() Handler(f, "menuダイレクトリンク出力_Click"), Sub(d)
                                                                           If TypeOf d Is テキストDisplay Then
                                                                               link = Member(Of TextBox)(d, "txtテキスト").Text
                                                                               d.Close()
                                                                           Else
                                                                               Enter(d, "https://www.example.jp")
                                                                           End If
                                                                       End Sub)
        End Using
        Assert.StartsWith("narerodirectlink:", link)
        Dim shown As String = Nothing
        ' Main gets the link as its only argument, as a command line would; when the question
        ' screen opens, the subject, the questions bound and the current question are recorded.
        Answering(Sub() GetType(Dalrorio).Assembly.GetType("IxleTia.StartUp").GetMethod("Main", Flags).Invoke(Nothing, {New String() {link}}),
                  Sub(d)
                      If TypeOf d Is frm_問題 Then
                          shown = Dalrorio.科目.科目ID & "." & String.Join(",", Dalrorio.問題c.Select(Function(q) q.問題ID)) & "." & Dalrorio.問題c.現在の問題.問題ID
                          ' Set before Close so that closing the question screen ends the run that
                          ' Main started and the call returns.
                          CType(d, frm_問題).次の画面遷移区分 = 画面遷移区分.ナレロー終了
                          d.Close()
                      End If
                  End Sub)
        ' The Shared flag is put back so later tests do not start on a question directly.
        Dalrorio.ダイレクト問題表示 = False
        ' "<id>.2.2" means the subject from the link, a question list of question 2 alone, and
        ' question 2 as the current question.
        Assert.Equal(id & ".2.2", shown)
    End Sub

    <Fact>
    Public Sub TheRightAnswerInspectionWritesTheQuestionsJudgedWrongToItsResultFile()
        Dim id = "IJ" & Guid.NewGuid.ToString("N").Substring(0, 6)
        ' Question 1 has a file and one criterion, a cell formula on A1; question 2 has no
        ' sub-question, so it has nothing to judge.
        Dim qd = Data(id, New DalrorioCloudService.問題 With {.問題ID = 1, .アプリケーション区分 = アプリケーション区分.Excel, .ファイル名 = id & ".1.xlsx"},
                          New DalrorioCloudService.問題 With {.問題ID = 2, .アプリケーション区分 = アプリケーション区分.Excel})
        qd.設問 = {New DalrorioCloudService.設問 With {.科目ID = id, .問題ID = 1, .設問ID = 1}}
        qd.設問判定 = {New DalrorioCloudService.設問判定 With {.科目ID = id, .問題ID = 1, .設問ID = 1, .設問判定ID = 1}}
        qd.設問基準 = {New DalrorioCloudService.設問基準 With {.科目ID = id, .問題ID = 1, .設問ID = 1, .設問判定ID = 1, .設問基準ID = 1, .Office基準ID = "セル_数式", .Argments判定 = "A1,=1+1"}}
        ' An empty workbook is written in both Resource and ResourceCorrect under question 1's
        ' file name.
        For Each p In {DalrorioPath.Resource, DalrorioPath.ResourceCorrect}
            Directory.CreateDirectory(Dalrorio.GetPath(p))
            File.WriteAllText(Dalrorio.GetPath(p) & "\" & id & ".1.xlsx", "")
        Next
        File.WriteAllText(Path.Combine(Folder, "JudgmentInspectionValid.ini"), "")
        ' 出力先 is written with backslashes; they are turned into slashes so GetDirectoryName finds
        ' the folder on a runtime whose separator is "/".
        Directory.CreateDirectory(Path.GetDirectoryName(JudgmentInspectionManager.出力先.Replace("\", "/")))
        ' Removed so the first output below has no result to show.
        File.Delete(JudgmentInspectionManager.出力先)
        Dim copy = Path.Combine(Path.GetTempPath(), id & ".txt")
        Try
            Using f = Index(qd)
                Assert.Equal({"判定検査の結果がありません"}, Answering(Sub() Handler(f, "menu判定検査_検査結果出力_Click")))
                Handler(f, "menu判定検査_正解_Click")
                ' Choosing the right-answer inspection ends the index screen with OK and sets the
                ' inspection mode that frm_問題 runs in.
                Assert.Equal(DialogResult.OK, f.DialogResult)
                Assert.Equal(判定検査モード区分.正解検査, Dalrorio.学習.判定検査モード区分)
            End Using
            Using q As New frm_問題
                ' If the inspection never finishes, the timer closes the screen after 60 seconds
                ' so ShowDialog cannot block the run.
                Dim stop_ As New Timer With {.Interval = 60000}
                AddHandler stop_.Tick, Sub() q.Close()
                stop_.Start()
                q.ShowDialog() ' judges each question and goes back to the menu after the last
                stop_.Stop()
            End Using
            Dim result = File.ReadAllText(JudgmentInspectionManager.出力先)
            ' The result names question 1, then the criterion with its arguments in parentheses;
            ' question 2 is not listed.
            Assert.Contains(id & ".1" & vbCrLf & "セル_数式(A1,=1+1)：", result)
            Assert.DoesNotContain(id & ".2", result)
            Using f = Index(qd)
                ' The file dialog is given the copy's path, and the copy must match the result
                ' file exactly.
                Answering(Sub() Handler(f, "menu判定検査_検査結果出力_Click"), Sub(d) Enter(d, copy))
            End Using
            Assert.Equal(result, File.ReadAllText(copy))
        Finally
            File.Delete(Path.Combine(Folder, "JudgmentInspectionValid.ini"))
            File.Delete(copy)
        End Try
    End Sub

    <Fact>
    Public Sub TheLearningContentsOutputFillsAnExcelWorkbookAndShowsIt()
        Dim id = "IL" & Guid.NewGuid.ToString("N").Substring(0, 6)
        ' Question 2 is not asked, so the sheet's fourth row stays empty.
        Using f = Index(Data(id, New DalrorioCloudService.問題 With {.問題ID = 1, .学習内容 = "Content", .問題文 = "Text"}, New DalrorioCloudService.問題 With {.問題ID = 2, .出題しない = True}))
            Handler(f, "menu学習内容を出力_Click")
        End Using
        Assert.Empty(Application.OpenForms.OfType(Of WaitingForm))
        Dim excel = CType(GetType(Microsoft.Office.Interop.Excel.Application).GetField("最後に起動", Flags).GetValue(Nothing), Microsoft.Office.Interop.Excel.Application)
        Assert.True(excel.Visible)
        Dim cells = CType(excel.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet).Cells
        ' Row 1 holds the subject name from LayOut; row 3 holds question 1's ID, 学習内容 and 問題文.
        Assert.Equal({"Authoring " & id, "1", "Content", "Text", ""}, {cells(1, 1), cells(3, 1), cells(3, 2), cells(3, 3), cells(4, 1)}.Select(Function(c) CStr(c.Text)))
    End Sub

    <Fact>
    Public Sub TheGuidePrintWritesTheWordDocumentChosen()
        Dim id = "IG" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim file = Path.Combine(Path.GetTempPath(), id & ".docx")
        Directory.CreateDirectory(Dalrorio.GetPath(DalrorioPath.Guide))
        ' The guide file is named "<id>.1.x.解説1.docx" in the Guide folder, so question 1 has a
        ' guide to print.
        IO.File.WriteAllText(Dalrorio.GetPath(DalrorioPath.Guide) & "\" & id & ".1.x.解説1.docx", "")
        Using f = Index(Data(id, New DalrorioCloudService.問題 With {.問題ID = 1, .学習内容 = "Content"}))
            ' The print settings dialog is accepted with its OK button; the file dialog that
            ' follows is given the temp path.
            Assert.Equal({"解説の出力が完了しました。"}, Answering(Sub() Handler(f, "menu解説の印刷_Click"), Sub(d) If TypeOf d Is 解説印刷の設定 Then Member(Of Button)(d, "OK").PerformClick() Else Enter(d, file)))
        End Using
        Assert.True(IO.File.Exists(file))
        IO.File.Delete(file)
    End Sub

    ''' <summary>Lays out target (question 1) and source (questions 1 and 問題2), imports source's QuestionData into target
    ''' through the start menu's インポート, and reads target's QuestionData back.</summary>
    Private Function ImportedQuestionData(target As String, source As String, 問題2 As DalrorioCloudService.問題) As QuestionData
        ' Both subjects are laid out together, with no activation; the target has only question 1.
        LayOut(False, Data(target, New DalrorioCloudService.問題 With {.問題ID = 1}),
                      Data(source, New DalrorioCloudService.問題 With {.問題ID = 1}, 問題2))
        Using menu As New frm_スタートメニュー(False)
            menu.Show()
            ' The target must be selected in the start menu before the import handler runs.
            Member(Of ListView)(menu, "myListView").Items.Cast(Of ListViewItem).First(Function(x) x.Text = target).Selected = True
            Answering(Sub() Handler(menu, "menu科目_インポート_QuestionData_Click"), Sub(d)
                                                                                      Dim l = CType(d, リストSelecter).listリスト
                                                                                      ' The source is picked only when nothing in the list
                                                                                      ' is selected yet.
                                                                                      If Not l.Items.Cast(Of ListViewItem).Any(Function(x) x.Selected) Then l.Items.Cast(Of ListViewItem).First(Function(x) x.Text = source).Selected = True
                                                                                      CType(d, リストSelecter).OK_Button_Click(Nothing, EventArgs.Empty)
                                                                                  End Sub)
        End Using
        Return CommonCode.DataContract非シリアル化(Of QuestionData)(QuestionDataFile(target))
    End Function

    <Fact>
    Public Sub TheStartMenuImportsTheQuestionDataOfAnotherSubject()
        Dim target = "IT" & Guid.NewGuid.ToString("N").Substring(0, 6), source = "IS" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim imported = ImportedQuestionData(target, source, New DalrorioCloudService.問題 With {.問題ID = 2, .ファイル名 = source & ".2.xlsx"})
        ' Question 1 of the target is kept, not doubled; the imported question 2 takes the
        ' target's ID.
        Assert.Equal({target & ".1", target & ".2"}, imported.問題.Select(Function(x) x.科目ID & "." & x.問題ID).ToArray)
        ' The file name's source prefix is replaced with the target's: "<source>.2.xlsx" becomes
        ' "<target>.2.xlsx".
        Assert.Equal(target & ".2.xlsx", imported.問題(1).ファイル名)
        ' The bound subject sees both questions after the import, not only the file.
        Assert.Equal(2, Dalrorio.科目c.FindBy科目ID(target).問題ALLc.Count)
    End Sub

    <Fact>
    Public Sub TheStartMenuImportsQuestionDataWhoseTextsDoNotNameTheSourceSubject()
        Dim target = "IT" & Guid.NewGuid.ToString("N").Substring(0, 6), source = "IS" & Guid.NewGuid.ToString("N").Substring(0, 6)
        ' Question 2 here has no file name, so nothing in it names the source subject, and it is
        ' still imported under the target's ID.
        Dim imported = ImportedQuestionData(target, source, New DalrorioCloudService.問題 With {.問題ID = 2})
        Assert.Equal({target & ".1", target & ".2"}, imported.問題.Select(Function(x) x.科目ID & "." & x.問題ID).ToArray)
    End Sub

End Class
