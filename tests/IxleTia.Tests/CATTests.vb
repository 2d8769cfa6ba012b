Imports IxleTia

''' <summary>
''' CAT exam: 学習.試験開始 picks the most informative item at θ = 0, each answer moves θ and
''' the next item, and the exam ends at 項目数. The survey for a 大学生協 (Lanvitro) user.
''' </summary>
<Collection("ProductFolder")>
Public Class CATTests

    ''' <summary>A CAT subject of three Word items: 1 (b -2, a 1), 2 (b 0, a 2), 3 (b 1, a 1).</summary>
    Private Shared Sub CATSubject()
        Dim k As New 科目("CT1")
        k.DalrorioCloudQuestionData = New DalrorioCloudService.QuestionData With {
            .問題 = {1, 2, 3}.Select(Function(i) New DalrorioCloudService.問題 With {.科目ID = "CT1", .問題ID = i, .表示順 = i}).ToArray,
            .設問 = {}, .設問判定 = {}, .設問基準 = {}, .設問設定 = {}, .学習分野 = {}, .関連問題 = {}, .評価スキル = {}}
        Dim b = {-2.0, 0.0, 1.0}, a = {1.0, 2.0, 1.0}
        k.アイテムc = {0, 1, 2}.Select(Function(i) New DalrorioCloudService.アイテム With {.科目ID = "CT1", .問題ID = i + 1, .Office区分 = "Word", .難易度 = b(i), .識別力 = a(i)}).ToArray
        Dalrorio.科目マスターc.RemoveAll(Function(x) x.科目ID = "CT1")
        Dalrorio.科目マスターc.Add(New 科目マスター With {.科目ID = "CT1", .科目名 = "CAT", .CAT = True})
        Dalrorio.科目c.RemoveAll(Function(x) x.科目ID = "CT1")
        Dalrorio.科目c.Add(k)
        Dalrorio.科目c.SetCurrent("CT1")
        CATManager.CAT環境設定 = New psService.CAT環境設定 With {.D = 1.0, .終了方法_項目数 = True, .項目数 = 2, .直前能力継承有効 = False}
    End Sub

    <Fact>
    Public Sub TheExamFollowsTheAnswersAndEndsAtTheItemCount()
        CATSubject()
        Dalrorio.CATManager.Office区分 = "Word" ' 継続 starts the Office区分 it holds
        Dalrorio.学習.試験開始(True).Wait()
        Dim m = Dalrorio.CATManager
        Assert.Equal(学習モード区分.CATモード, Dalrorio.学習.学習モード)
        Assert.Equal("Word", m.Office区分)
        Assert.Equal(2, Dalrorio.問題c.現在の問題.問題ID)

        m.解答を記録する(True)
        Assert.True(m.θ > 0)
        Assert.True(m.次のアイテムを出題する())
        Assert.Equal(3, Dalrorio.問題c.現在の問題.問題ID)

        m.解答を記録する(False)
        Assert.False(m.次のアイテムを出題する())
        Assert.Equal({1.0, 0.0}, m.recordResponse.items.Select(Function(x) x.Value).ToArray)
        Assert.Equal(2, m.詳細ログc.Count)
        Assert.False(m.次のOffice区分がある)
    End Sub

    ''' <summary>P = 1 / (1 + e^(-D a (θ - b))) gives θ = b - ln(1/P - 1) / (D a): for P 0.8, a 2, D 1 and b 0, ln 4 / 2.</summary>
    <Fact>
    Public Sub TheAbilityForTheTargetRateIsDividedByTheDiscrimination()
        Dim m As New CALManager With {.CAT環境設定 = New psService.CAT環境設定 With {.D = 1.0, .目標正答確率 = 0.8, .目標正答確率指定有効 = False}}
        Assert.Equal(Math.Log(4) / 2, m.目標正答確率能力値(0, 2), 6)
    End Sub

    <Fact>
    Public Sub ALanvitroUserGetsTheUnivcoopSurvey()
        Assert.IsType(Of Questionary_Univcoop3)(QuestionaryManager.GetQuestionaryByスクールアンケート区分("Lanvitro"))
        Assert.Throws(Of Exception)(Function() QuestionaryManager.GetQuestionaryByスクールアンケート区分("Other"))
    End Sub

End Class
