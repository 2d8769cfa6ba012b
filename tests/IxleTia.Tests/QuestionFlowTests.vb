Imports IxleTia

''' <summary>
''' Rules under the question screen: the result of judging decides how the mastery moves
''' (C to B, B to A as 正解アップSpecial, nothing past A), and the run counts from 1 with a question
''' left unanswered counted as skipped.
''' </summary>
<Collection("ProductFolder")>
Public Class QuestionFlowTests

    ''' <summary>Three questions without sub-questions (so every judging is right).</summary>
    Private Shared Function Run() As 問題c
        Dim k As New 科目("QF1")
        k.DalrorioCloudQuestionData = New DalrorioCloudService.QuestionData With {
            .問題 = {1, 2, 3}.Select(Function(i) New DalrorioCloudService.問題 With {.科目ID = "QF1", .問題ID = i, .表示順 = i}).ToArray,
            .設問 = {}, .設問判定 = {}, .設問基準 = {}, .設問設定 = {}, .学習分野 = {}, .関連問題 = {}, .評価スキル = {}}
        Dim dir = Path.Combine(Path.GetTempPath(), "qf" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
        k.習熟度c.データバインド(dir, "QF1.MasterLevel.xml")
        Dalrorio.科目c.RemoveAll(Function(x) x.科目ID = "QF1")
        Dalrorio.科目c.Add(k)
        Dalrorio.科目c.SetCurrent("QF1")
        k.問題c.Build(学習モード区分.標準モード)
        k.学習.学習開始(-1)
        Return k.問題c
    End Function

    <Fact>
    Public Sub RightAnswersRaiseTheMasteryUpToA()
        Dim q = Run().現在の問題
        Dim seen As New List(Of 判定後処理区分)
        For i = 1 To 3
            q.判定()
            seen.Add(q.判定後処理区分)
            If q.判定後処理区分 <> 判定後処理区分.正解 Then q.習熟度アップ()
        Next
        Assert.True(q.正誤)
        Assert.Equal({判定後処理区分.正解アップ, 判定後処理区分.正解アップSpecial, 判定後処理区分.正解}, seen.ToArray)
        Assert.Equal("A", q.習熟度)
    End Sub

    <Fact>
    Public Sub TheRunCountsFromOneAndAQuestionLeftUnansweredIsSkipped()
        Dim c = Run()
        c.最初の問題の設定()
        Assert.Equal(1, c.現在の問題.出題順)
        c.現在の問題.判定()
        c.現在の出題順 = 2 : c.更新した問題の設定()
        c.現在の出題順 = 3 : c.更新した問題の設定()
        Assert.Equal(1, c.スキップ数)
        Assert.Equal({問題状態区分.解答済, 問題状態区分.スキップ中, 問題状態区分.未解答}, c.Select(Function(x) x.問題状態).ToArray)
    End Sub

End Class
