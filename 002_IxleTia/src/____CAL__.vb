' Builds a CAL subject's question data by borrowing items and questions from another subject and
' re-keying them to this subject. The item list is taken from the parent manager's combined items,
' filtered by the source subject ID and the Office category. Each item is copied, given this
' subject's ID and cached. The question data property uses those items to pull the matching source
' rows from the parent's combined question data. It copies each table's rows under the item's
' subject and question IDs, then renumbers the learning fields.
Imports IxleTia.DalrorioCloudService

Public Class クラウドCAL科目

    Inherits クラウド科目

    ''' <summary>
    ''' The base constructor receives the subject ID, the cloud category and the parent; the two
    ''' extra values decide which combined items are borrowed.
    ''' </summary>
    Public Sub New(ByVal _科目ID As String, ByVal _クラウド科目区分 As クラウド科目区分, ByVal _Office区分 As String, ByVal _参照元のCAT科目ID As String, ByVal _Parent As DalrorioCloudManager)
        MyBase.New(_科目ID, _クラウド科目区分, _Parent)
        Office区分 = _Office区分
        参照元のCAT科目ID = _参照元のCAT科目ID
    End Sub

    Public Property Office区分 As String
    Public Property 参照元のCAT科目ID As String

    ''' <summary>
    ''' Items are always looked up under the source CAT subject ID, not under this subject's own ID.
    ''' </summary>
    Public ReadOnly Property アイテムをダウンロードする科目ID As String
        Get
            Return 参照元のCAT科目ID
        End Get
    End Property

    ''' <summary>
    ''' Cache for アイテムc; it stays Nothing until the first read.
    ''' </summary>
    Private m_アイテムc As アイテム()

    Public ReadOnly Property アイテムc As アイテム()
        Get
            ' The list is built on first access only, so later changes to Parent.統合アイテムc or
            ' Office区分 are not reflected.
            If m_アイテムc Is Nothing Then
                Dim list As New List(Of アイテム)
                ' An item qualifies only if both its subject ID and its Office category match;
                ' with no matches the cache becomes an empty array, not Nothing.
                For Each x In Parent.統合アイテムc.Where(Function(c) c.科目ID = アイテムをダウンロードする科目ID AndAlso c.Office区分 = Office区分)
                    Dim y = New アイテム
                    プロパティ値をコピーする(y, x)
                    ' Each copy keeps the original's source IDs but carries this subject's ID,
                    ' which the question data loop writes onto every copied row.
                    y.科目ID = 科目ID
                    list.Add(y)
                Next
                m_アイテムc = list.ToArray
            End If
            Return m_アイテムc
        End Get
    End Property

    ''' <summary>
    ''' Distinct source subject IDs of the items, used to narrow the combined question data to only
    ''' what these items reference.
    ''' </summary>
    Public Overrides ReadOnly Property QuestionDataをダウンロードする科目ID As String()
        Get
            Return アイテムc.Select(Function(x) x.参照元の科目ID).Distinct.ToArray
        End Get
    End Property

    ''' <summary>
    ''' The result is rebuilt on every read; nothing is cached here.
    ''' </summary>
    Public Overrides ReadOnly Property DalrorioCloudQuestionData As QuestionData
        Get
            Dim ret As New QuestionData

            ' Every table starts as an empty array so rows can be appended, and a table with no
            ' matches stays empty rather than Nothing.
            ret.問題 = New DalrorioCloudService.問題() {}
            ret.問題スライド = New DalrorioCloudService.問題スライド() {}
            ret.問題エリア = New DalrorioCloudService.問題エリア() {}
            ret.設問 = New DalrorioCloudService.設問() {}
            ret.設問判定 = New DalrorioCloudService.設問判定() {}
            ret.設問基準 = New DalrorioCloudService.設問基準() {}
            ret.設問設定 = New DalrorioCloudService.設問設定() {}
            ret.学習分野 = New DalrorioCloudService.学習分野() {}
            ret.評価スキル = New DalrorioCloudService.評価スキル() {}
            ret.評価タスク = New DalrorioCloudService.評価タスク() {}
            ret.関連問題 = New DalrorioCloudService.関連問題() {}

            Dim 科目 = Dalrorio.科目マスターc.FindBy科目ID(科目ID)

            ' One value is shared by all question rows of an item and raised once per item, so
            ' items sorted by difficulty get orders 1, 2, 3 and so on.
            Dim 表示順 As Integer = 1
            Dim qd = Parent.統合QuestionDataから抽出(QuestionDataをダウンロードする科目ID)

            '----- 学習分野 -----
            Dim 単純な科目 = True
            Dim 学習分野ID As Integer
            If Not 単純な科目 Then
                学習分野ID = 1
                ret.学習分野 = {New DalrorioCloudService.学習分野 With {.学習分野ID = 学習分野ID, .学習分野名 = Format(学習分野ID, "00") + " . " + 科目.科目名}}
            End If

            ' Sorting by difficulty fixes the display order; each item's rows are matched by the
            ' item's source subject and question IDs.
            For Each item In アイテムc.OrderBy(Function(x) x.難易度)
                '----- Questionを作る -----
                For Each x In qd.問題.Where(Function(c) c.科目ID = item.参照元の科目ID AndAlso c.問題ID = item.参照元の問題ID)
                    Dim q = New DalrorioCloudService.問題
                    プロパティ値をコピーする(q, x)
                    q.科目ID = item.科目ID
                    q.問題ID = item.問題ID
                    q.表示順 = 表示順
                    If 単純な科目 Then
                        ' Expects the question's field to be present in the extracted data for the
                        ' source subject.
                        Dim 旧分野 = qd.学習分野.Where(Function(z) z.科目ID = item.参照元の科目ID AndAlso z.学習分野ID = x.学習分野ID).FirstOrDefault

                        Dim 科目マスター = Dalrorio.科目マスターc.FindBy科目ID(旧分野.科目ID)
                        Dim 科目番号 = Dalrorio.科目マスターc.Get科目マスターUniqueKey(旧分野.科目ID)
                        ' The field ID is the subject's unique key followed by the two-digit old
                        ' field ID; for example, key 7 and field 3 give "703", parsed as 703. A
                        ' result past Integer range makes Integer.Parse throw.
                        Dim 分野number = Integer.Parse(科目番号.ToString + Format(旧分野.学習分野ID, "00"))

                        ' Fields are shared across questions, so each combined ID is added only
                        ' once; its name is the source subject name, " . " and the old field name.
                        If Not ret.学習分野.Select(Function(z) z.学習分野ID).Contains(分野number) Then
                            配列の末尾に値を追加(Of DalrorioCloudService.学習分野)(ret.学習分野, New DalrorioCloudService.学習分野 With {.学習分野ID = 分野number, .学習分野名 = 科目マスター.科目名 + " . " + 旧分野.学習分野名})
                        End If
                        q.学習分野ID = 分野number
                    Else
                        q.学習分野ID = 学習分野ID
                    End If
                    ' The copied row records where it came from, while its own keys point to the
                    ' item's subject and question.
                    q.参照元の科目ID = x.科目ID
                    q.参照元の問題ID = x.問題ID

                    配列の末尾に値を追加(Of DalrorioCloudService.問題)(ret.問題, q)
                Next

                '----- QuestionSlideを作る -----
                For Each x In qd.問題スライド.Where(Function(c) c.科目ID = item.参照元の科目ID AndAlso c.問題ID = item.参照元の問題ID)
                    Dim r = New DalrorioCloudService.問題スライド
                    プロパティ値をコピーする(r, x)
                    r.科目ID = item.科目ID
                    r.問題ID = item.問題ID
                    配列の末尾に値を追加(Of DalrorioCloudService.問題スライド)(ret.問題スライド, r)
                Next

                '----- QuestionAreaを作る -----
                For Each x In qd.問題エリア.Where(Function(c) c.科目ID = item.参照元の科目ID AndAlso c.問題ID = item.参照元の問題ID)
                    Dim r = New DalrorioCloudService.問題エリア
                    プロパティ値をコピーする(r, x)
                    r.科目ID = item.科目ID
                    r.問題ID = item.問題ID
                    配列の末尾に値を追加(Of DalrorioCloudService.問題エリア)(ret.問題エリア, r)
                Next

                '----- Mondaiを作る -----
                For Each x In qd.設問.Where(Function(c) c.科目ID = item.参照元の科目ID AndAlso c.問題ID = item.参照元の問題ID)
                    Dim r = New DalrorioCloudService.設問
                    プロパティ値をコピーする(r, x)
                    r.科目ID = item.科目ID
                    r.問題ID = item.問題ID
                    配列の末尾に値を追加(Of DalrorioCloudService.設問)(ret.設問, r)
                Next

                '----- MondaiHanteiを作る -----
                For Each x In qd.設問判定.Where(Function(c) c.科目ID = item.参照元の科目ID AndAlso c.問題ID = item.参照元の問題ID)
                    Dim r = New DalrorioCloudService.設問判定
                    プロパティ値をコピーする(r, x)
                    r.科目ID = item.科目ID
                    r.問題ID = item.問題ID
                    配列の末尾に値を追加(Of DalrorioCloudService.設問判定)(ret.設問判定, r)
                Next

                '----- MondaiKijunを作る -----
                For Each x In qd.設問基準.Where(Function(c) c.科目ID = item.参照元の科目ID AndAlso c.問題ID = item.参照元の問題ID)
                    Dim r = New DalrorioCloudService.設問基準
                    プロパティ値をコピーする(r, x)
                    r.科目ID = item.科目ID
                    r.問題ID = item.問題ID
                    配列の末尾に値を追加(Of DalrorioCloudService.設問基準)(ret.設問基準, r)
                Next

                '----- MondaiSettei -----
                For Each x In qd.設問設定.Where(Function(c) c.科目ID = item.参照元の科目ID AndAlso c.問題ID = item.参照元の問題ID)
                    Dim r = New DalrorioCloudService.設問設定
                    プロパティ値をコピーする(r, x)
                    r.科目ID = item.科目ID
                    r.問題ID = item.問題ID
                    配列の末尾に値を追加(Of DalrorioCloudService.設問設定)(ret.設問設定, r)
                Next

                '----- KanrenMondaiを作る -----
                For Each x In qd.関連問題.Where(Function(c) c.関連元の科目ID = item.参照元の科目ID AndAlso c.関連元の問題ID = item.参照元の問題ID)
                    Dim r = New DalrorioCloudService.関連問題
                    プロパティ値をコピーする(r, x)
                    ' Only the source side of a related-question link is re-keyed; the related-to
                    ' IDs keep their original values.
                    r.関連元の科目ID = item.科目ID
                    r.関連元の問題ID = item.問題ID
                    配列の末尾に値を追加(Of DalrorioCloudService.関連問題)(ret.関連問題, r)
                Next

                表示順 += 1
            Next

            If 単純な科目 Then
                Dim f = 1
                ' Numbers follow ascending field ID, not the order fields were added; for example,
                ' fields 703 and 1201 become "01 . …" and "02 . …".
                For Each x In ret.学習分野.OrderBy(Function(c) c.学習分野ID)
                    x.学習分野名 = Format(f, "00") + " . " + x.学習分野名
                    f += 1
                Next
            End If

            Return ret
        End Get
    End Property

End Class
