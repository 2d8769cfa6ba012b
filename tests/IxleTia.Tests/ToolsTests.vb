Imports System.Windows.Forms
Imports IxleTia

''' <summary>
''' Authoring: the judgement builder adds criteria under the next ID and deletes the selected one from the
''' saved question data. Window presets: the defaults while none are stored, a new preset kept in the registry.
''' </summary>
<Collection("ProductFolder")>
Public Class ToolsTests

    <Fact>
    Public Sub TheJudgementBuilderAddsAndDeletesCriteria()
        Dim k As New 科目("TB1")
        k.DalrorioCloudQuestionData = New DalrorioCloudService.QuestionData With {
            .問題 = {New DalrorioCloudService.問題 With {.科目ID = "TB1", .問題ID = 1, .表示順 = 1}},
            .設問 = {New DalrorioCloudService.設問 With {.科目ID = "TB1", .問題ID = 1, .設問ID = 1}},
            .設問判定 = {New DalrorioCloudService.設問判定 With {.科目ID = "TB1", .問題ID = 1, .設問ID = 1, .設問判定ID = 1}},
            .設問基準 = {}, .設問設定 = {}, .学習分野 = {}, .関連問題 = {}, .評価スキル = {}}
        Dalrorio.科目c.RemoveAll(Function(x) x.科目ID = "TB1")
        Dalrorio.科目c.Add(k)
        Dalrorio.科目c.SetCurrent("TB1")
        k.問題c.Build(学習モード区分.標準モード)
        Dalrorio.App構造.Office構造 = New Word構造()
        Directory.CreateDirectory(Dalrorio.GetPath(DalrorioPath.QuestionData)) ' an installed program has it

        Using f As New 設問判定Builder(New Object() {1, 1, 1})
            f.Show()
            Dim btn = Function(name As String) CType(f.Controls.Find(name, True)(0), Button)
            Dim lv = CType(f.Controls.Find("list設問基準", True)(0), ListView)
            btn("btn設問基準新規").PerformClick()
            btn("btn設問基準新規").PerformClick()
            Assert.Equal({"1", "2"}, lv.Items.Cast(Of ListViewItem).Select(Function(x) x.Text).ToArray)

            lv.Items(0).Selected = True
            btn("btn設問基準削除").PerformClick()
            Assert.Equal({"2"}, lv.Items.Cast(Of ListViewItem).Select(Function(x) x.Text).ToArray)
        End Using
        Dim saved = CommonCode.DataContract非シリアル化(Of DalrorioCloudService.QuestionData)(Dalrorio.GetPath(DalrorioPath.QuestionData) & "\TB1.QuestionData.xml")
        Assert.Equal({2}, saved.設問基準.Select(Function(x) x.設問基準ID).ToArray)
    End Sub

    <Fact>
    Public Sub WindowPresetsStartFromTheDefaultsAndKeepANewOne()
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "Zuiji", "")
        Try
            Dim c As New ウィンドウc
            c.データバインド()
            Assert.Equal("デモ", c.Item(0).Name)
            Assert.Equal(5, c.Count)

            c.新規("テスト")
            Dim d As New ウィンドウc
            d.データバインド()
            Assert.Equal(6, d.Count)
            Assert.Equal(New Drawing.Size(800, 600), d.FindByName("テスト").Size)
        Finally
            Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "Zuiji", "")
        End Try
    End Sub

    <Fact>
    Public Sub AWindowPresetNamedWithASpaceStillLoads()
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "Zuiji", "")
        Try
            Dim c As New ウィンドウc
            c.データバインド()
            c.新規("デモ 3")
            Dim d As New ウィンドウc
            d.データバインド()
            Assert.Equal(6, d.Count)
            Assert.Equal(New Drawing.Size(800, 600), d.Item(5).Size)
        Finally
            Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "Zuiji", "")
        End Try
    End Sub

    ''' <summary>
    ''' 学習問題ログ2, opened as the start menu opens it, shows every control of its bottom row, CSV出力 too,
    ''' although they wrap to a second row; a tool whose row fits keeps the one-row height.
    ''' </summary>
    <Fact>
    Public Sub TheBottomRowOfAListToolShowsEveryControl()
        Dim hidden As List(Of String) = Nothing
        Using menu As New frm_スタートメニュー(False)
            Answering(Sub() Handler(menu, "menu研究開発_学習問題ログ2_Click"),
                      Sub(f)
                          Dim p = Member(Of FlowLayoutPanel)(f, "pnButtons")
                          hidden = p.Controls.Cast(Of Control).Where(Function(c) Not p.ClientRectangle.Contains(c.Bounds)).Select(Function(c) c.GetType.Name & " " & c.Text).ToList
                          f.Close()
                      End Sub)
        End Using
        Assert.Equal(New String() {}, hidden)
        Using f As New psクーポン管理
            f.Show()
            Assert.Equal(36, Member(Of FlowLayoutPanel)(f, "pnButtons").Height)
        End Using
    End Sub

End Class
