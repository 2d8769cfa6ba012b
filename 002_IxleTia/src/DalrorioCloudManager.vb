''' <summary>
''' Downloads item and question data for a list of cloud subjects, keeps the merged question data,
''' and lets callers pull subsets of it out by subject or by problem ID. クラウド科目c must be set first,
''' because the three ID properties derive their subject and problem lists from it, and ダウンロード reads
''' those lists. ダウンロード fetches items and whole-subject question data with one call each, then
''' fetches the listed problems of each remaining subject and appends them to 統合QuestionData. The
''' results are stored on the instance reached through Dalrorio.DalrorioCloudManager. The two
''' extraction functions read this instance's 統合QuestionData, so they expect it to be filled
''' already.
''' </summary>
Public Class DalrorioCloudManager

    Public Property 統合QuestionData As DalrorioCloudService.QuestionData
    Public Property 統合アイテムc As DalrorioCloudService.アイテム()
    Public Property クラウド科目c As クラウド科目()

    Public Sub ダウンロード()

        Dim src As New ServiceClientRun

        ' A ServiceClientRunException restarts the whole sequence from the item download, and this
        ' repeats for as long as such exceptions occur. On a retry, the assignment to
        ' 統合QuestionData replaces it, so problem data merged before the failure is dropped rather
        ' than appended twice. Any other exception is rethrown.
        While True

            Try

                ' Each status message is shown and repainted before its download call, so the
                ' waiting form names the step that is running.
                WaitingForm.Instance.msg.Text = CommonCode.GetResourceString("r161119172358631", "IxleTia.LocalizeResourceString") & "：" & "ItemBank"
                WaitingForm.Instance.Refresh()
                Dalrorio.DalrorioCloudManager.統合アイテムc = src.RunFunc1(Of String(), DalrorioCloudService.アイテム())(AddressOf DalrorioCloud.Service.GetRangeアイテムBy科目ID, Dalrorio.DalrorioCloudManager.アイテムをダウンロードする科目ID, "")
                WaitingForm.Instance.msg.Text = CommonCode.GetResourceString("r161119172358631", "IxleTia.LocalizeResourceString") & "：" & CommonCode.GetResourceString("r180412165131464", "IxleTia.LocalizeResourceString")
                WaitingForm.Instance.Refresh()
                Dalrorio.DalrorioCloudManager.統合QuestionData = src.RunFunc1(Of String(), DalrorioCloudService.QuestionData)(AddressOf DalrorioCloud.Service.GetRangeQuestionData, Dalrorio.DalrorioCloudManager.QuestionDataをダウンロードする科目ID, "")
                For Each kvp In Dalrorio.DalrorioCloudManager.QuestionDataをダウンロードする問題ID

                    Dim 科目 = Dalrorio.科目マスターc.FindBy科目ID(kvp.Key)

                    WaitingForm.Instance.msg.Text = CommonCode.GetResourceString("r161119172358631", "IxleTia.LocalizeResourceString") & "：" & vbCrLf & 科目.科目名
                    WaitingForm.Instance.Refresh()

                    ' Only subjects not in the whole-subject download reach this loop, because the
                    ' 問題ID property skips them, so these rows do not repeat rows already held.
                    Dim src_tmp = src.RunFunc2(Of String, Integer(), DalrorioCloudService.QuestionData)(AddressOf DalrorioCloud.Service.GetRangeQuestionDataBy問題ID, kvp.Key, kvp.Value, "")

                    ' The fetched rows are appended to the merged data without any duplicate
                    ' check.
                    With Dalrorio.DalrorioCloudManager

                        'ここでQuestionDataのマージが必要
                        QuestionDataを結合(.統合QuestionData, src_tmp)

                    End With

                Next

                Exit While

            Catch ex As ServiceClientRunException
                Continue While
            Catch ex As Exception
                Throw ex
            End Try

        End While

    End Sub

    ''' <summary>
    ''' CAT and CAL subjects each contribute their own item subject ID, and custom subjects
    ''' contribute none. For example, two CAT subjects that both give "A", plus one custom subject,
    ''' produce {"A"}.
    ''' </summary>
    Public ReadOnly Property アイテムをダウンロードする科目ID As String()
        Get

            Dim src As New List(Of String)

            For Each c In クラウド科目c
                Select Case c.クラウド科目区分
                    Case クラウド科目区分.クラウドCAT科目
                        src.Add(DirectCast(c, クラウドCAT科目).アイテムをダウンロードする科目ID)
                    Case クラウド科目区分.クラウドCAL科目
                        src.Add(DirectCast(c, クラウドCAL科目).アイテムをダウンロードする科目ID)
                    Case クラウド科目区分.クラウドカスタム科目
                End Select
            Next

            Return src.Distinct.ToArray

        End Get
    End Property

    ''' <summary>
    ''' Each cloud subject's whole-subject IDs are flattened into one list, and Distinct drops
    ''' repeats across subjects.
    ''' </summary>
    Public ReadOnly Property QuestionDataをダウンロードする科目ID As String()
        Get

            Dim src As New List(Of String)

            For Each c In クラウド科目c
                src.AddRange(c.QuestionDataをダウンロードする科目ID)
            Next

            Return src.Distinct.ToArray

        End Get
    End Property

    ''' <summary>
    ''' The first loop collects (subject, problem) pairs from custom subjects only. The second loop
    ''' groups these by subject and drops subjects already downloaded whole. For example, pairs
    ''' (S1,3), (S1,5), (S1,3) and (S2,7), with S2 in the whole-subject list, give [(S1,{3,5})].
    ''' </summary>
    Public ReadOnly Property QuestionDataをダウンロードする問題ID As KeyValuePair(Of String, Integer())()
        Get

            '第１ループ
            Dim src As New List(Of KeyValuePair(Of String, Integer))

            For Each c In クラウド科目c
                If c.クラウド科目区分 = クラウド科目区分.クラウドカスタム科目 Then
                    src.AddRange(DirectCast(c, クラウドカスタム科目).QuestionDataをダウンロードする問題ID)
                End If
            Next

            '第２ループ
            Dim dst As New List(Of KeyValuePair(Of String, Integer()))

            For Each 科目ID In src.Select(Function(x) x.Key).Distinct
                ' The property getter is evaluated again on every iteration, so the subject list
                ' is rebuilt each time through the loop.
                If Not QuestionDataをダウンロードする科目ID.Contains(科目ID) Then
                    Dim where As IEnumerable(Of KeyValuePair(Of String, Integer)) = src.Where(Function(x) x.Key = 科目ID)
                    Dim problemid = where.Select(Function(x) x.Value).ToArray

                    dst.Add(New KeyValuePair(Of String, Integer())(科目ID, problemid.Distinct.ToArray))
                End If
            Next

            Return dst.ToArray

        End Get
    End Property

    ''' <summary>
    ''' Each table keeps the rows whose subject ID is in the given list, and 関連問題 is matched on its
    ''' source subject ID. The result holds new arrays that refer to the same row objects.
    ''' </summary>
    Public Function 統合QuestionDataから抽出(クラウド科目ID As String()) As DalrorioCloudService.QuestionData
        Dim dst As New DalrorioCloudService.QuestionData

        dst.問題 = 統合QuestionData.問題.Where(Function(x) クラウド科目ID.Contains(x.科目ID)).ToArray
        dst.問題スライド = 統合QuestionData.問題スライド.Where(Function(x) クラウド科目ID.Contains(x.科目ID)).ToArray
        dst.問題エリア = 統合QuestionData.問題エリア.Where(Function(x) クラウド科目ID.Contains(x.科目ID)).ToArray
        dst.設問 = 統合QuestionData.設問.Where(Function(x) クラウド科目ID.Contains(x.科目ID)).ToArray
        dst.設問判定 = 統合QuestionData.設問判定.Where(Function(x) クラウド科目ID.Contains(x.科目ID)).ToArray
        dst.設問基準 = 統合QuestionData.設問基準.Where(Function(x) クラウド科目ID.Contains(x.科目ID)).ToArray
        dst.設問設定 = 統合QuestionData.設問設定.Where(Function(x) クラウド科目ID.Contains(x.科目ID)).ToArray
        dst.学習分野 = 統合QuestionData.学習分野.Where(Function(x) クラウド科目ID.Contains(x.科目ID)).ToArray
        dst.評価スキル = 統合QuestionData.評価スキル.Where(Function(x) クラウド科目ID.Contains(x.科目ID)).ToArray
        dst.評価タスク = 統合QuestionData.評価タスク.Where(Function(x) クラウド科目ID.Contains(x.科目ID)).ToArray
        dst.関連問題 = 統合QuestionData.関連問題.Where(Function(x) クラウド科目ID.Contains(x.関連元の科目ID)).ToArray

        Return dst
    End Function

    ''' <summary>
    ''' Results are appended once for each input entry. 学習分野, 評価スキル and 評価タスク are matched by subject
    ''' alone, so a subject listed in two entries gets those rows twice.
    ''' </summary>
    Public Function 統合QuestionDataから抽出By問題ID(問題ID As KeyValuePair(Of String, Integer())()) As DalrorioCloudService.QuestionData
        Dim dst As New DalrorioCloudService.QuestionData

        For Each id In 問題ID
            CommonCode.配列の末尾に値を追加(dst.問題, 統合QuestionData.問題.Where(Function(x) x.科目ID = id.Key AndAlso id.Value.Contains(x.問題ID)).ToArray)
            CommonCode.配列の末尾に値を追加(dst.問題スライド, 統合QuestionData.問題スライド.Where(Function(x) x.科目ID = id.Key AndAlso id.Value.Contains(x.問題ID)).ToArray)
            CommonCode.配列の末尾に値を追加(dst.問題エリア, 統合QuestionData.問題エリア.Where(Function(x) x.科目ID = id.Key AndAlso id.Value.Contains(x.問題ID)).ToArray)
            CommonCode.配列の末尾に値を追加(dst.設問, 統合QuestionData.設問.Where(Function(x) x.科目ID = id.Key AndAlso id.Value.Contains(x.問題ID)).ToArray)
            CommonCode.配列の末尾に値を追加(dst.設問判定, 統合QuestionData.設問判定.Where(Function(x) x.科目ID = id.Key AndAlso id.Value.Contains(x.問題ID)).ToArray)
            CommonCode.配列の末尾に値を追加(dst.設問基準, 統合QuestionData.設問基準.Where(Function(x) x.科目ID = id.Key AndAlso id.Value.Contains(x.問題ID)).ToArray)
            CommonCode.配列の末尾に値を追加(dst.設問設定, 統合QuestionData.設問設定.Where(Function(x) x.科目ID = id.Key AndAlso id.Value.Contains(x.問題ID)).ToArray)
            CommonCode.配列の末尾に値を追加(dst.学習分野, 統合QuestionData.学習分野.Where(Function(x) x.科目ID = id.Key).ToArray)
            CommonCode.配列の末尾に値を追加(dst.評価スキル, 統合QuestionData.評価スキル.Where(Function(x) x.科目ID = id.Key).ToArray)
            CommonCode.配列の末尾に値を追加(dst.評価タスク, 統合QuestionData.評価タスク.Where(Function(x) x.科目ID = id.Key).ToArray)
            CommonCode.配列の末尾に値を追加(dst.関連問題, 統合QuestionData.関連問題.Where(Function(x) x.関連元の科目ID = id.Key AndAlso id.Value.Contains(x.関連元の問題ID)).ToArray)
        Next

        Return dst
    End Function

    ''' <summary>
    ''' Each of d2's eleven tables is appended to the end of the matching table in d1. Nothing is
    ''' deduplicated, so rows that appear in both end up twice in d1.
    ''' </summary>
    Public Shared Sub QuestionDataを結合(ByRef d1 As DalrorioCloudService.QuestionData, d2 As DalrorioCloudService.QuestionData)
        CommonCode.配列の末尾に値を追加(d1.問題, d2.問題)
        CommonCode.配列の末尾に値を追加(d1.問題スライド, d2.問題スライド)
        CommonCode.配列の末尾に値を追加(d1.問題エリア, d2.問題エリア)
        CommonCode.配列の末尾に値を追加(d1.設問, d2.設問)
        CommonCode.配列の末尾に値を追加(d1.設問判定, d2.設問判定)
        CommonCode.配列の末尾に値を追加(d1.設問基準, d2.設問基準)
        CommonCode.配列の末尾に値を追加(d1.設問設定, d2.設問設定)
        CommonCode.配列の末尾に値を追加(d1.学習分野, d2.学習分野)
        CommonCode.配列の末尾に値を追加(d1.評価スキル, d2.評価スキル)
        CommonCode.配列の末尾に値を追加(d1.評価タスク, d2.評価タスク)
        CommonCode.配列の末尾に値を追加(d1.関連問題, d2.関連問題)
    End Sub

End Class
