Imports System.Reflection
Imports System.Windows.Forms
Imports IxleTia

''' <summary>
''' The question screen's staff builder menus (frm_問題 → スタッフ専用) on the package's questions,
''' through the screen's own handlers: the resource builder's correct answer and the judging of it, an
''' explanation made, uploaded to the blob server and deleted there, a simulation's areas added and measured,
''' the XML judgment. Needs the blob server and the cloud-service replacement.
''' </summary>
<Collection("ProductFolder")>
Public Class QuestionBuilderTests

    ''' <summary>The question screen on the first question of a package subject (QuestionPracticeTests lays it out).</summary>
    Private Shared Function 問題画面(科目ID As String) As frm_問題
        Return GetType(QuestionPracticeTests).GetMethod("問題画面", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, {科目ID})
    End Function

    ''' <summary>
    ''' Answers every dialog that opens while the timer runs, as staff would: the list's item named
    ''' 選択 is chosen, an input box gets the clipboard, then OK. The text each showed is kept.
    ''' </summary>
    Private Shared Function 応答(shown As List(Of String), Optional 選択 As String = Nothing) As Timer
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick,
            Sub()
                For Each w In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList
                    shown.Add(w.Text & " " & String.Join(" ", w.GetType.GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) x.GetValue(w))))
                    For Each lv In w.Controls.Find("listリスト", True).Cast(Of ListView)
                        lv.Items.Cast(Of ListViewItem).First(Function(i) i.Text = 選択).Selected = True
                    Next
                    For Each tb In CommonCode.GetAllControls(w).OfType(Of TextBox).Where(Function(x) w.GetType Is GetType(Form)) ' InputBox
                        tb.Text = Clipboard.GetText()
                    Next
                    Dim ok = CommonCode.GetAllControls(w).OfType(Of Button).First(Function(b) b.Text = "OK")
                    ok.PerformClick()
                Next
            End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' PowerPoint question 2 (its setting hides the grid): the grid shown, 正解として保存 makes its correct
    ''' answer, 正解を開く opens it, リフレクション判定 shows its criterion met and 次へ judges it right.
    ''' </summary>
    <Fact>
    Public Sub CorrectAnswerIsSavedOpenedAndJudged()
        Dim shown As New List(Of String)
        Dim t = 応答(shown)
        Dim f = 問題画面("S05")
        Try
            f.次_Click(Nothing, EventArgs.Empty)
            Dim q = Dalrorio.問題c.現在の問題
            Dim 正解 = Dalrorio.GetPath(DalrorioPath.ResourceCorrect, "") & "\" & q.ファイル名
            If File.Exists(正解) Then File.Delete(正解)
            Dim App As Object = Dalrorio.App構造.Office構造.App
            App.DisplayGridLines = -1
            Handler(f, "menuリソースビルダ正解として保存_Click")
            Assert.True(File.Exists(正解))
            Assert.True(Member(f, "menuリソースビルダ正解を開く").Enabled)

            Handler(f, "menuリソースビルダ正解を開く_Click")
            Assert.Contains("ResourceCorrect", App.ActivePresentation.FullName)
            Handler(f, "menuリフレクション判定_Click")
            Assert.Contains("1-1-1 グリッド_表示(-1)：○" & vbCrLf & "正解", shown.Last)
            f.次へ_Click(Nothing, EventArgs.Empty)
            Assert.True(q.正誤)
        Finally
            t.Stop()
            閉じる(f)
        End Try
    End Sub

    ''' <summary>
    ''' A new explanation page (tab 解答) of Word question 1 goes up to the blob server without an update
    ''' (対象外) and is deleted there again; a second delete finds nothing and asks nothing more.
    ''' </summary>
    <Fact>
    Public Sub ExplanationIsUploadedThenDeletedInTheCloud()
        Dim shown As New List(Of String)
        Dim t = 応答(shown, "解答")
        Dim f = 問題画面("S04")
        Try
            For Each old In Directory.GetFiles(Directory.CreateDirectory(Dalrorio.GetPath(DalrorioPath.Guide, "")).FullName, "S04.1.*")
                File.Delete(old)
            Next
            Dim n = shown.Count
            Handler(f, "menu解説ビルダ新規作成_Click")
            Dim 解説 = Dalrorio.問題c.現在の問題.解説見出.Cast(Of String).Single()
            Assert.Equal("S04.1.1.解答.mht", Path.GetFileName(解説))

            Handler(f, "menu解説ビルダアップロード_対象外_Click")
            Assert.True(DalrorioCloud.BlobExists("guide", "S04.1.1.解答.mht"))
            Handler(f, "menu解説ビルダ削除クラウド_Click")
            Assert.False(DalrorioCloud.BlobExists("guide", "S04.1.1.解答.mht"))
            Assert.Equal(n + 3, shown.Count) ' the tab, the confirmation and the update information

            Handler(f, "menu解説ビルダ削除クラウド_Click")
            Assert.Equal(n + 4, shown.Count)
            Assert.Contains("クラウドに削除するファイルがありません", shown.Last)
        Finally
            t.Stop()
            閉じる(f)
        End Try
    End Sub

    ''' <summary>
    ''' The Windows 10 simulation without slide and area data: エリア測定 says there are none; 追加 adds the
    ''' simulation's slides and areas; a drag on the first slide measures the start button, and the slide
    ''' builder shows that slide and its エリア設定 gives the area that rectangle.
    ''' </summary>
    <Fact>
    Public Sub SimulationAreasAreAddedAndMeasured()
        Dim shown As New List(Of String)
        Dim t = 応答(shown)
        Dim f = 問題画面("S02")
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "Staff", "STAFF_KEY_PLACEHOLDER")
        Try
            Dim q = Dalrorio.問題c.現在の問題
            q.問題スライドc.RemoveAll()
            Dim n = shown.Count
            Handler(f, "menuシミュレーションビルダエリア測定_Click")
            Assert.Contains("この問題にはスライドがありません", shown.Last)
            Assert.Empty(f.OwnedForms.OfType(Of スライドBuilder))

            Handler(f, "menuシミュレーションビルダ追加_Click")
            Assert.Equal(4, Dalrorio.DalrorioCloudQuestionData.問題スライド.Count(Function(x) x.問題ID = 1))
            Assert.Equal({"スタートボタン", "電源", "シャットダウン"}, Dalrorio.DalrorioCloudQuestionData.問題エリア.Select(Function(x) x.問題エリアID))

            Dim pic As PictureBox = Dalrorio.App構造.Simulation構造.Simulation基準.Controls.Find("MainPictureBox", True).Single()
            For Each m In {"OnMouseDown", "OnMouseUp"}
                Dim p = If(m = "OnMouseDown", New Drawing.Point(0, 568), New Drawing.Point(48, 608))
                GetType(Control).GetMethod(m, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pic, {New MouseEventArgs(MouseButtons.Left, 1, CInt(p.X * Dalrorio.App倍率), CInt(p.Y * Dalrorio.App倍率), 0)})
            Next
            Handler(f, "menuシミュレーションビルダエリア測定_Click")
            Dim b = f.OwnedForms.OfType(Of スライドBuilder).Single()
            CType(Member(b, "listスライド"), ListView).Items(0).Selected = True
            Handler(b, "btnスライド表示_Click") ' the slide list is drawn again, its slide still chosen
            CType(Member(b, "listエリア"), ListView).Items(0).Selected = True
            Handler(b, "btnエリア設定_Click")
            Assert.Matches("^0,56[78],4[789],(39|40|41)$", q.問題スライドc.FindBy問題スライドID(0).問題エリアc.FindBy問題エリアID("スタートボタン").エリア) ' App倍率 rounds
        Finally
            t.Stop()
            Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "Staff", "")
            閉じる(f)
        End Try
    End Sub

    ''' <summary>
    ''' Word question 1 with an OOXML exercise file and a saved probe (//w:t of word/document.xml):
    ''' Xml判定検査 lists the file's parts and shows what the probe finds in the saved, unzipped file.
    ''' </summary>
    <Fact>
    Public Sub XmlJudgmentShowsWhatTheProbeFinds()
        Dim t = 応答(New List(Of String))
        Dim f = 問題画面("S04")
        Try
            Dim docx = Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") & "\S04.1.docx"
            File.Delete(docx)
            Using z As New Ionic.Zip.ZipFile
                z.AddEntry("word/document.xml", "<w:document xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main""><w:body><w:p><w:r><w:t>ナレローで学ぶ</w:t></w:r></w:p></w:body></w:document>")
                z.Save(docx)
            End Using
            Directory.CreateDirectory(Dalrorio.GetPath(DalrorioPath.Xml判定検査, ""))
            CommonCode.DataContractシリアル化(New Xml判定検査() {New Xml判定検査 With {.ID = "1", .XmlFile = Dalrorio.Xml判定_Directory & "\word\document.xml", .XPath = "//w:t", .Name = ""}},
                                             Dalrorio.GetPath(DalrorioPath.Xml判定検査, "") & "\S04.1.xml")
            Handler(f, "menuXml判定検査_Click")
            Dim b = f.OwnedForms.OfType(Of Xml判定検査Builder).Single()
            Assert.Contains("document.xml", CType(Member(b, "lvXmlFiles"), ListView).Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
            Dim probe = CType(Member(b, "lvXml判定検査"), ListView).Items(0)
            Assert.Equal({"ナレローで学ぶ", "1"}, {probe.SubItems(5).Text, probe.SubItems(6).Text})
        Finally
            t.Stop()
            閉じる(f)
        End Try
    End Sub

End Class
