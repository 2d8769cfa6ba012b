Imports IxleTia

''' <summary>
''' M4: a question is shown in its Office program (App構造ビルド copies the exercise file from Resource
''' to 既定のフォルダ and opens it there) and judged through 問題.判定 → 設問基準 → Office基準Factory.
''' Office is the stand-in (stubs/Office); Access starts MSACCESS.EXE from it.
''' </summary>
<Collection("ProductFolder")>
Public Class OfficeJudgingTests

    Private Shared Function 出題(区分 As アプリケーション区分, ファイル As String, 基準ID As String, 引数 As String) As 問題
        Dim res = Dalrorio.GetPath(DalrorioPath.Resource, "")
        Directory.CreateDirectory(res)
        File.WriteAllText(res & "\" & ファイル, "")
        Dim k As New 科目("OJ1")
        k.DalrorioCloudQuestionData = New DalrorioCloudService.QuestionData With {
            .問題 = {New DalrorioCloudService.問題 With {.科目ID = "OJ1", .問題ID = 1, .アプリケーション区分 = 区分, .ファイル名 = ファイル}},
            .設問 = {New DalrorioCloudService.設問 With {.科目ID = "OJ1", .問題ID = 1, .設問ID = 1}},
            .設問判定 = {New DalrorioCloudService.設問判定 With {.科目ID = "OJ1", .問題ID = 1, .設問ID = 1, .設問判定ID = 1}},
            .設問基準 = {New DalrorioCloudService.設問基準 With {.科目ID = "OJ1", .問題ID = 1, .設問ID = 1, .設問判定ID = 1, .設問基準ID = 1, .Office基準ID = 基準ID, .Argments判定 = 引数}},
            .設問設定 = {}, .学習分野 = {}, .関連問題 = {}, .評価スキル = {}}
        Dim dir = Path.Combine(Path.GetTempPath(), "oj" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
        k.習熟度c.データバインド(dir, "OJ1.MasterLevel.xml")
        Dalrorio.科目c.RemoveAll(Function(x) x.科目ID = "OJ1")
        Dalrorio.科目c.Add(k)
        Dalrorio.科目c.SetCurrent("OJ1")
        k.問題c.Build(学習モード区分.標準モード)
        k.学習.学習開始(-1)
        Dalrorio.App構造.App構造ビルド(問題の設定区分.最初の問題の設定)
        Return k.問題c.現在の問題
    End Function

    <Theory>
    <InlineData(アプリケーション区分.Word, "q.docx", "段落_文字列_Like", "1,*合格*")>
    <InlineData(アプリケーション区分.Excel, "q.xlsx", "セル_数式", "A1,=1+1")>
    <InlineData(アプリケーション区分.PowerPoint, "q.pptx", "スライド_数", "1")>
    <InlineData(アプリケーション区分.Access, "q.accdb", "データベース_名前", "q.accdb")>
    Public Sub OfficeQuestionIsShownAndJudged(区分 As アプリケーション区分, ファイル As String, 基準ID As String, 引数 As String)
        Dim d = New DirectoryInfo(AppContext.BaseDirectory)
        Do Until d Is Nothing OrElse Directory.Exists(Path.Combine(d.FullName, "stubs", "Office"))
            d = d.Parent
        Loop
        If d IsNot Nothing Then Environment.SetEnvironmentVariable("PATH", Path.Combine(d.FullName, "stubs", "Office") & ":" & Environment.GetEnvironmentVariable("PATH"))
        Dim q = 出題(区分, ファイル, 基準ID, 引数)
        Try
            Assert.True(File.Exists(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") & "\" & ファイル))
            Dim App As Object = Dalrorio.App構造.Office構造.App
            If 区分 <> アプリケーション区分.Access Then
                q.判定()
                Assert.False(q.正誤)
                Assert.Equal(判定後処理区分.不正解, q.判定後処理区分)
            End If
            Select Case 区分
                Case アプリケーション区分.Word : App.ActiveDocument.Content.Text = "合格です"
                Case アプリケーション区分.Excel : App.Worksheets(1).Range("A1").Formula = "=1+1"
                Case アプリケーション区分.PowerPoint : App.ActivePresentation.Slides.Add(1, 1)
            End Select
            q.判定()
            Assert.True(q.正誤)
        Finally
            Dalrorio.App構造.App操作.終了()
        End Try
    End Sub

    <Fact>
    Public Sub ChecksAreMadeByClassNameOrByTheirIDAndListedFromTheListClass()
        Dim w As New Word構造
        Assert.IsType(Of Word基準.図形Shapes_数)(w.Office基準Factory("図形Shapes_数"))
        Assert.IsType(Of Word基準.XML全文判定_文字列スペース区切り_Like)(w.Office基準Factory("XML判定_文字列スペース区切り_Like"))
        Assert.Null(w.Office基準Factory("無い基準"))
        Assert.Contains("図形Shapes_数", w.Office基準リスト.Cast(Of String))
        Assert.Equal({"画像", "フォルダ"}, New Excel構造().Office設定リスト.Cast(Of String)) ' Excel設定リスト's 上書き保存 has no class
        Assert.IsType(Of PowerPoint設定.Excel起動)(New PowerPoint構造().Office設定Factory("Excel起動"))
    End Sub

End Class
