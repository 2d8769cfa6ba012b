''' <summary>
''' Builds a custom subject out of questions taken from other subjects. カスタム問題c lists each picked
''' question with its source subject ID, source question ID, its own custom question ID and its
''' display order. The two download-ID properties reduce that list to distinct source subjects and
''' questions. 科目マスターFactory combines the matching psApp custom subject with the masters of the
''' source subjects. DalrorioCloudQuestionData copies each matching row from Parent.統合QuestionData
''' and re-keys it to this subject and the custom question ID.
''' </summary>
Public Class クラウドカスタム科目
    Inherits クラウド科目

    Public Sub New(_科目ID As String, _クラウド科目区分 As クラウド科目区分, _カスタム問題c As カスタム問題(), _Parent As DalrorioCloudManager)
        MyBase.New(_科目ID, _クラウド科目区分, _Parent)
        Me.カスタム問題c = _カスタム問題c
    End Sub

    Public ReadOnly Property カスタム科目 As psService.カスタム科目
        Get
            ' FirstOrDefault returns Nothing when psApp holds no custom subject with this ID.
            Return psApp.カスタム科目c.Where(Function(x) x.科目ID = 科目ID).FirstOrDefault
        End Get
    End Property

    Public Property カスタム問題c As カスタム問題()

    Public Overrides ReadOnly Property QuestionDataをダウンロードする科目ID As String()
        Get
            ' Sorted source subject IDs without repeats; this order fixes the 学習分野ID numbering in
            ' DalrorioCloudQuestionData.
            Return カスタム問題c.OrderBy(Function(x) x.科目ID).Select(Function(x) x.科目ID).Distinct.ToArray
        End Get
    End Property

    ''' <summary>
    ''' Yields (source subject ID, source question ID) pairs grouped by subject in sorted order, and
    ''' a question listed twice within one subject appears once; for example, picks (B,3), (A,1),
    ''' (A,1) give (A,1), (B,3).
    ''' </summary>
    Public ReadOnly Property QuestionDataをダウンロードする問題ID As KeyValuePair(Of String, Integer)()
        Get
            Dim _QuestionDataをダウンロードする問題ID = New List(Of KeyValuePair(Of String, Integer))
            For Each 科目ID As String In QuestionDataをダウンロードする科目ID
                For Each 問題ID In カスタム問題c.Where(Function(x) x.科目ID = 科目ID).Select(Function(x) x.問題ID).Distinct
                    _QuestionDataをダウンロードする問題ID.Add(New KeyValuePair(Of String, Integer)(科目ID, 問題ID))
                Next
            Next
            Return _QuestionDataをダウンロードする問題ID.ToArray
        End Get
    End Property

    Public Function 科目マスターFactory() As 科目マスター
        ' Expects a matching custom subject in psApp, since _カスタム科目 is used below without a check,
        ' and its 試験 and 試験時間_分 must have values because .Value is read.
        Dim _カスタム科目 = psApp.カスタム科目c.Where(Function(x) x.科目ID = 科目ID).FirstOrDefault
        Dim 科目マスター = New 科目マスター(科目ID, False)
        科目マスター.科目名 = _カスタム科目.科目名
        科目マスター.プレミアムシステム専用 = True
        科目マスター.試験 = _カスタム科目.試験.Value
        科目マスター.試験時間_分 = _カスタム科目.試験時間_分.Value
        科目マスター.ダミーを表示する = False
        科目マスター.ライセンス認証不要 = True
        科目マスター.カスタム科目 = True
        科目マスター.科目略称 = _カスタム科目.科目名.Substring(0, If(_カスタム科目.科目名.Length >= 4, 4, _カスタム科目.科目名.Length))
        ' Looks up the masters of each distinct source subject; below, the Windows and Office
        ' versions take the highest value among them, and 完成例を使用する and each application flag are
        ' set when at least one source subject has it.
        Dim _科目マスター() = Dalrorio.科目マスターc.FindBy科目ID(カスタム問題c.Select(Function(x) x.科目ID).Distinct.ToArray)

        科目マスター.WindowsVersion = _科目マスター.Select(Function(x) x.WindowsVersion).Distinct.Max
        科目マスター.OfficeVersion = _科目マスター.Select(Function(x) x.OfficeVersion).Distinct.Max
        科目マスター.完成例を使用する = _科目マスター.Where(Function(x) x.完成例を使用する).Count <> 0
        ' Counts the questions on the psApp custom subject, not Me.カスタム問題c; for example, 41
        ' questions give 120 minutes and exactly 40 give 60.
        If _カスタム科目.カスタム問題c.Count > 40 Then
            科目マスター.標準学習時間_分 = 120
        Else
            科目マスター.標準学習時間_分 = 60
        End If
        科目マスター.シリーズ区分 = シリーズ区分.カスタム科目
        科目マスター.Word = _科目マスター.Where(Function(x) x.Word).Count > 0
        科目マスター.Excel = _科目マスター.Where(Function(x) x.Excel).Count > 0
        科目マスター.PowerPoint = _科目マスター.Where(Function(x) x.PowerPoint).Count > 0
        科目マスター.Access = _科目マスター.Where(Function(x) x.Access).Count > 0
        Return 科目マスター

    End Function

    Public Overrides ReadOnly Property DalrorioCloudQuestionData As DalrorioCloudService.QuestionData
        Get
            Dim _DalrorioCloudQuestionData As New DalrorioCloudService.QuestionData
            ' Every table starts as an empty array, so a table with no matching source rows comes
            ' back empty rather than Nothing.
            _DalrorioCloudQuestionData.問題 = {}
            _DalrorioCloudQuestionData.問題スライド = {}
            _DalrorioCloudQuestionData.問題エリア = {}
            _DalrorioCloudQuestionData.設問 = {}
            _DalrorioCloudQuestionData.設問判定 = {}
            _DalrorioCloudQuestionData.設問基準 = {}
            _DalrorioCloudQuestionData.設問設定 = {}
            _DalrorioCloudQuestionData.学習分野 = {}
            _DalrorioCloudQuestionData.評価スキル = {}
            _DalrorioCloudQuestionData.評価タスク = {}
            _DalrorioCloudQuestionData.関連問題 = {}

            Dim カスタム科目dic As New Dictionary(Of String, DalrorioCloudService.学習分野)
            ' One 学習分野 per source subject, numbered from 1 in the order of
            ' QuestionDataをダウンロードする科目ID; with sources A and B, A becomes 1 named "01 . " plus A's
            ' subject name and B becomes 2. The IDs are distinct, so dictionary Add never meets a
            ' duplicate key.
            For i As Integer = 1 To QuestionDataをダウンロードする科目ID.Length
                Dim _科目ID = QuestionDataをダウンロードする科目ID(i - 1)
                Dim 学習分野 As New DalrorioCloudService.学習分野
                学習分野.科目ID = _科目ID
                学習分野.学習分野ID = i
                学習分野.学習分野名 = Format(i, "00") & " . " & Dalrorio.科目マスターc.FindBy科目ID(_科目ID).科目名
                カスタム科目dic.Add(_科目ID, 学習分野)
                With _DalrorioCloudQuestionData
                    CommonCode.配列の末尾に値を追加(.学習分野, 学習分野)
                End With
            Next

            ' All copied rows come from the parent's combined question data; the result holds only
            ' rows for the picked questions.
            Dim NaraeroCloudQuestionData = Parent.統合QuestionData
            For Each _カスタム問題 In カスタム問題c
                ' Each matching source row is copied with プロパティ値をコピーする, and its keys are then
                ' overwritten so the copy belongs to this subject under the custom question ID;
                ' the same source question picked twice gives two copies under different custom
                ' IDs.
                For Each 問題 In NaraeroCloudQuestionData.問題.Where(Function(x) x.科目ID = _カスタム問題.科目ID AndAlso x.問題ID = _カスタム問題.問題ID)
                    Dim _問題 = New DalrorioCloudService.問題
                    プロパティ値をコピーする(_問題, 問題)
                    _問題.科目ID = 科目ID
                    _問題.問題ID = _カスタム問題.カスタム問題ID
                    _問題.表示順 = _カスタム問題.表示順
                    ' Every picked question's source subject is a dictionary key, because the keys
                    ' were built from this same list, so this lookup finds the new 学習分野ID.
                    _問題.学習分野ID = カスタム科目dic(_カスタム問題.科目ID).学習分野ID
                    ' The 参照元 fields keep the original subject and question IDs on the copy after
                    ' its own keys were replaced.
                    _問題.参照元の科目ID = _カスタム問題.科目ID
                    _問題.参照元の問題ID = _カスタム問題.問題ID
                    With _DalrorioCloudQuestionData
                        CommonCode.配列の末尾に値を追加(.問題, _問題)
                    End With
                Next

                ' Child tables get only subject and question ID re-keyed; they take no 表示順 or
                ' 学習分野ID, and every other field stays as copied.
                For Each 問題スライド In NaraeroCloudQuestionData.問題スライド.Where(Function(x) x.科目ID = _カスタム問題.科目ID AndAlso x.問題ID = _カスタム問題.問題ID)
                    Dim _問題スライド = New DalrorioCloudService.問題スライド
                    プロパティ値をコピーする(_問題スライド, 問題スライド)
                    _問題スライド.科目ID = 科目ID
                    _問題スライド.問題ID = _カスタム問題.カスタム問題ID
                    With _DalrorioCloudQuestionData
                        CommonCode.配列の末尾に値を追加(.問題スライド, _問題スライド)
                    End With

                Next
                For Each 問題エリア In NaraeroCloudQuestionData.問題エリア.Where(Function(x) x.科目ID = _カスタム問題.科目ID AndAlso x.問題ID = _カスタム問題.問題ID)
                    Dim _問題エリア = New DalrorioCloudService.問題エリア
                    プロパティ値をコピーする(_問題エリア, 問題エリア)
                    _問題エリア.科目ID = 科目ID
                    _問題エリア.問題ID = _カスタム問題.カスタム問題ID
                    With _DalrorioCloudQuestionData
                        CommonCode.配列の末尾に値を追加(.問題エリア, _問題エリア)
                    End With

                Next
                For Each 設問 In NaraeroCloudQuestionData.設問.Where(Function(x) x.科目ID = _カスタム問題.科目ID AndAlso x.問題ID = _カスタム問題.問題ID)
                    Dim _設問 = New DalrorioCloudService.設問
                    プロパティ値をコピーする(_設問, 設問)
                    _設問.科目ID = 科目ID
                    _設問.問題ID = _カスタム問題.カスタム問題ID
                    With _DalrorioCloudQuestionData
                        CommonCode.配列の末尾に値を追加(.設問, _設問)
                    End With

                Next
                For Each 設問判定 In NaraeroCloudQuestionData.設問判定.Where(Function(x) x.科目ID = _カスタム問題.科目ID AndAlso x.問題ID = _カスタム問題.問題ID)
                    Dim _設問判定 = New DalrorioCloudService.設問判定
                    プロパティ値をコピーする(_設問判定, 設問判定)
                    _設問判定.科目ID = 科目ID
                    _設問判定.問題ID = _カスタム問題.カスタム問題ID
                    With _DalrorioCloudQuestionData
                        CommonCode.配列の末尾に値を追加(.設問判定, _設問判定)
                    End With

                Next
                For Each 設問基準 In NaraeroCloudQuestionData.設問基準.Where(Function(x) x.科目ID = _カスタム問題.科目ID AndAlso x.問題ID = _カスタム問題.問題ID)
                    Dim _設問基準 = New DalrorioCloudService.設問基準
                    プロパティ値をコピーする(_設問基準, 設問基準)
                    _設問基準.科目ID = 科目ID
                    _設問基準.問題ID = _カスタム問題.カスタム問題ID
                    With _DalrorioCloudQuestionData
                        CommonCode.配列の末尾に値を追加(.設問基準, _設問基準)
                    End With

                Next
                For Each 設問設定 In NaraeroCloudQuestionData.設問設定.Where(Function(x) x.科目ID = _カスタム問題.科目ID AndAlso x.問題ID = _カスタム問題.問題ID)
                    Dim _設問設定 = New DalrorioCloudService.設問設定
                    プロパティ値をコピーする(_設問設定, 設問設定)
                    _設問設定.科目ID = 科目ID
                    _設問設定.問題ID = _カスタム問題.カスタム問題ID
                    With _DalrorioCloudQuestionData
                        CommonCode.配列の末尾に値を追加(.設問設定, _設問設定)
                    End With
                Next
                ' 関連問題 rows are matched and re-keyed only on their 関連元 side; whatever fields name
                ' the related question are left as copied from the source.
                For Each 関連問題 In NaraeroCloudQuestionData.関連問題.Where(Function(x) x.関連元の科目ID = _カスタム問題.科目ID AndAlso x.関連元の問題ID = _カスタム問題.問題ID)
                    Dim _関連問題 = New DalrorioCloudService.関連問題
                    プロパティ値をコピーする(_関連問題, 関連問題)
                    _関連問題.関連元の科目ID = 科目ID
                    _関連問題.関連元の問題ID = _カスタム問題.カスタム問題ID
                    With _DalrorioCloudQuestionData
                        CommonCode.配列の末尾に値を追加(.関連問題, _関連問題)
                    End With

                Next

            Next

            Return _DalrorioCloudQuestionData

        End Get

    End Property

End Class
