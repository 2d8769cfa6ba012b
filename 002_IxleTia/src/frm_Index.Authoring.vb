Imports System.IO
Imports IxleTia.DalrorioCloudService

' The index screen's staff menus (スタッフ専用, on the tool menu and, each with its twin ending in lv, on
' the list's context menu): question authoring on the subject's question data (QuestionData\<科目ID>.QuestionData.xml),
' its upload to and download from the cloud service, the contents of the questions on blob storage,
' the demo web page, the direct link, the applicant schools and the judgment inspection.
Partial Public Class frm_Index

#Region "共通"
    ''' <summary>The questions selected in the list (a message when there are none).</summary>
    Private Function 選択された問題() As 問題()
        Dim ret = myListView.SelectedItems.Cast(Of ListViewItem).Select(Function(x) Dalrorio.問題ALLc.FindBy問題ID(CInt(x.Text))).Where(Function(x) x IsNot Nothing).ToArray
        If ret.Length = 0 Then MsgBox(GetResourceString("r161116132008731", "IxleTia.LocalizeResourceString"))
        Return ret
    End Function

    ''' <summary>Saves the question data and lists it again (the list and the run follow the data).</summary>
    Private Sub 問題データを保存して再描画()
        Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
        Dalrorio.問題ALLc.Rebuild()
        リスト再描画(Dalrorio.学習.学習モード)
    End Sub

    ''' <summary>The rows of the given questions in the question data (tables without a question row are left empty).</summary>
    Friend Shared Function 問題データを抽出(ByVal QD As QuestionData, ByVal 問題ID() As Integer) As QuestionData
        Return New QuestionData With {
            .問題 = If(QD.問題, {}).Where(Function(x) 問題ID.Contains(x.問題ID)).ToArray,
            .設問 = If(QD.設問, {}).Where(Function(x) 問題ID.Contains(x.問題ID)).ToArray,
            .設問判定 = If(QD.設問判定, {}).Where(Function(x) 問題ID.Contains(x.問題ID)).ToArray,
            .設問基準 = If(QD.設問基準, {}).Where(Function(x) 問題ID.Contains(x.問題ID)).ToArray,
            .設問設定 = If(QD.設問設定, {}).Where(Function(x) 問題ID.Contains(x.問題ID)).ToArray,
            .問題スライド = If(QD.問題スライド, {}).Where(Function(x) 問題ID.Contains(x.問題ID)).ToArray,
            .問題エリア = If(QD.問題エリア, {}).Where(Function(x) 問題ID.Contains(x.問題ID)).ToArray,
            .関連問題 = If(QD.関連問題, {}).Where(Function(x) 問題ID.Contains(x.関連元の問題ID)).ToArray,
            .学習分野 = {}, .評価スキル = {}, .評価タスク = {}}
    End Function

    ''' <summary>The files of a question in a content folder: &lt;科目ID&gt;.&lt;問題ID&gt;.*</summary>
    Private Shared Function 問題のファイル(ByVal containerType As DalrorioCloudContainerType, ByVal q As 問題) As String()
        Dim folder = DalrorioCloud.GetLocalFolderByContainerType(containerType)
        If Not Directory.Exists(folder) Then Return {}
        Return Directory.GetFiles(folder, q.科目ID & "." & q.問題ID & ".*")
    End Function

    ''' <summary>The content kinds of 一括処理設定 and their containers.</summary>
    Private Shared ReadOnly コンテンツ As New Dictionary(Of String, DalrorioCloudContainerType) From {
        {"デモ", DalrorioCloudContainerType.demo}, {"解説", DalrorioCloudContainerType.guide},
        {"リソース", DalrorioCloudContainerType.resource}, {"シミュレーション", DalrorioCloudContainerType.simulation},
        {"指導書", DalrorioCloudContainerType.instruction}, {"完成例", DalrorioCloudContainerType.completionexample}}

    ''' <summary>
    ''' Uploads the files to their containers (the blob keeps the file's name) and, unless アップデートしない,
    ''' registers each as an update of the subject's data, as the start menu's 一括アップロード does.
    ''' </summary>
    Friend Shared Async Function ファイルをアップロード(ByVal ファイル As IEnumerable(Of KeyValuePair(Of DalrorioCloudContainerType, String)), ByVal アップデートしない As Boolean) As Task
        If Not ファイル.Any Then
            MsgBox("アップロードするファイルがありません")
            Return
        End If
        Dim psアップデート情報入力 As New psアップデート情報入力
        If Not アップデートしない AndAlso psアップデート情報入力.ShowDialog() <> DialogResult.OK Then Return
        Dim wait As New WaitingForm
        wait.Show()
        Try
            Dim updates As New List(Of アップデート)
            For Each f In ファイル
                Dim コンテナ名 = DalrorioCloud.GetContainerName(f.Key)
                wait.msg.Text = コンテナ名 & "をアップロードしています：" & Path.GetFileName(f.Value)
                wait.Refresh()
                DalrorioCloud.UploadFileToBlob(f.Key, Path.GetFileName(f.Value), f.Value)
                If Not アップデートしない Then updates.Add(psアップデート情報入力.Getアップデート(UpdateType.SubjectData, Dalrorio.科目.科目ID, コンテナ名, Path.GetFileName(f.Value)))
            Next
            If updates.Count <> 0 Then Await DalrorioCloud.アップデート情報を登録(updates.ToArray)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            wait.Close()
        End Try
    End Function

    ''' <summary>The files of the questions in a content folder, each with its container.</summary>
    Private Shared Function 問題のファイル(ByVal containerType As DalrorioCloudContainerType, ByVal qs As IEnumerable(Of 問題)) As IEnumerable(Of KeyValuePair(Of DalrorioCloudContainerType, String))
        Return qs.SelectMany(Function(q) 問題のファイル(containerType, q)).Select(Function(f) New KeyValuePair(Of DalrorioCloudContainerType, String)(containerType, f)).ToArray
    End Function

    ''' <summary>Lists the items (path, name) preselected and returns those still selected on OK (none on cancel).</summary>
    Private Shared Function 確認して選択(ByVal msg As String, ByVal 項目 As IEnumerable(Of String)) As String()
        Dim dlg As New リストSelecter
        dlg.lblMsg.Text = msg
        dlg.listリスト.MultiSelect = True
        dlg.listリスト.Columns.Add("パス", 0)
        dlg.listリスト.Columns.Add("名前", 300)
        For Each x In 項目
            dlg.listリスト.Items.Add(New ListViewItem({x, Path.GetFileName(x)}))
        Next
        If dlg.listリスト.Items.Count = 0 Then
            MsgBox("対象がありません")
            Return {}
        End If
        dlg.すべて選択()
        If dlg.ShowDialog() <> DialogResult.OK Then Return {}
        Return dlg.listリスト.SelectedItems.Cast(Of ListViewItem).Select(Function(x) x.Text).ToArray
    End Function
#End Region

#Region "問題の作成・削除・編集"
    Private Sub menu問題作成問題ID指定しない_Click(sender As Object, e As EventArgs) Handles menu問題作成問題ID指定しない.Click, menu問題作成問題ID指定しないlv.Click
        Dim 問題 = If(Dalrorio.DalrorioCloudQuestionData.問題, {})
        問題作成(If(問題.Length = 0, 1, 問題.Max(Function(x) x.問題ID) + 1))
    End Sub

    Private Sub menu問題作成問題ID指定する_Click(sender As Object, e As EventArgs) Handles menu問題作成問題ID指定する.Click, menu問題作成問題ID指定するlv.Click
        Dim s = InputBox("作成する問題の問題IDを入力してください", menu問題作成問題ID指定する.Text)
        If s = "" Then Exit Sub
        If Not Integer.TryParse(s, Nothing) Then
            MsgBox("問題IDは整数で指定してください")
        ElseIf Dalrorio.問題ALLc.FindBy問題ID(CInt(s)) IsNot Nothing Then
            MsgBox("この問題IDの問題はすでにあります：" & s)
        Else
            問題作成(CInt(s))
        End If
    End Sub

    ''' <summary>
    ''' Adds an empty question (display order = its ID) to the subject's question data, lists it and
    ''' opens the question builder on it: its sub-questions (設問Builder), their judging (設問判定Builder)
    ''' and criteria (設問基準Builder).
    ''' </summary>
    Private Sub 問題作成(ByVal 問題ID As Integer)
        Dalrorio.DalrorioCloudQuestionData.問題.配列の末尾に値を追加(New DalrorioCloudService.問題 With {
            .科目ID = Dalrorio.科目.科目ID, .問題ID = 問題ID, .表示順 = 問題ID, .学習内容 = "", .問題文 = "", .出題しない = False})
        問題データを保存して再描画()
        Dim 出題順 = Dalrorio.問題c.FindIndex(Function(x) x.問題ID = 問題ID) + 1
        If 出題順 = 0 Then Exit Sub ' not in the run of this study mode
        Dalrorio.問題c.現在の出題順 = 出題順
        For Each lvi As ListViewItem In myListView.Items
            lvi.Selected = (lvi.Text = CStr(問題ID))
        Next
        Dim f As New 問題Builder
        f.Owner = Me
        f.Show()
    End Sub

    Private Sub menu問題削除ローカル_Click(sender As Object, e As EventArgs) Handles menu問題削除ローカル.Click, menu問題を削除ローカルlv.Click
        Dim qs = 選択された問題()
        If qs.Length = 0 Then Exit Sub
        Dim ids = qs.Select(Function(x) x.問題ID).ToArray
        If MsgBox("次の問題を削除します（ローカル）：" & String.Join(",", ids), MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        With Dalrorio.DalrorioCloudQuestionData
            .問題.配列の指定要素を削除(Function(x) ids.Contains(x.問題ID))
            .設問.配列の指定要素を削除(Function(x) ids.Contains(x.問題ID))
            .設問判定.配列の指定要素を削除(Function(x) ids.Contains(x.問題ID))
            .設問基準.配列の指定要素を削除(Function(x) ids.Contains(x.問題ID))
            .設問設定.配列の指定要素を削除(Function(x) ids.Contains(x.問題ID))
            .問題スライド.配列の指定要素を削除(Function(x) ids.Contains(x.問題ID))
            .問題エリア.配列の指定要素を削除(Function(x) ids.Contains(x.問題ID))
            .関連問題.配列の指定要素を削除(Function(x) ids.Contains(x.関連元の問題ID))
        End With
        問題データを保存して再描画()
    End Sub

    ''' <summary>Clears the questions' rows on the cloud service (as the question upload clears them) and registers the change as an update of the question data.</summary>
    Private Async Sub menu問題削除クラウド_Click(sender As Object, e As EventArgs) Handles menu問題削除クラウド.Click, menu問題を削除クラウドlv.Click
        Dim qs = 選択された問題()
        If qs.Length = 0 Then Exit Sub
        If MsgBox("次の問題をクラウドから削除します：" & String.Join(",", qs.Select(Function(x) x.問題ID)), MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        Dim psアップデート情報入力 As New psアップデート情報入力
        If psアップデート情報入力.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim 科目ID = Dalrorio.科目.科目ID
        Try
            Dim sc As New ServiceClientRun
            Dim 削除() As Action(Of String, String, String, Integer) = {
                AddressOf DalrorioCloud.Service.Clear関連問題, AddressOf DalrorioCloud.Service.Clear問題エリア, AddressOf DalrorioCloud.Service.Clear問題スライド,
                AddressOf DalrorioCloud.Service.Clear設問設定, AddressOf DalrorioCloud.Service.Clear設問基準, AddressOf DalrorioCloud.Service.Clear設問判定,
                AddressOf DalrorioCloud.Service.Clear設問, AddressOf DalrorioCloud.Service.Clear問題}
            For Each q In qs
                For Each clear In 削除
                    Do
                        Try
                            sc.RunSub2(Of String, Integer)(clear, 科目ID, q.問題ID, "問題をクラウドから削除しています：" & q.問題ID)
                        Catch ex As ServiceClientRunException
                            Continue Do
                        End Try
                        Exit Do
                    Loop
                Next
            Next
            Await DalrorioCloud.アップデート情報を登録({psアップデート情報入力.Getアップデート(UpdateType.QuestionData, 科目ID, "", "")})
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub menu問題学習内容_Click(sender As Object, e As EventArgs) Handles menu問題学習内容.Click, menu問題学習内容lv.Click
        Dim qs = 選択された問題()
        If qs.Length = 0 Then Exit Sub
        Dim s = InputBox("学習内容を入力してください（問題ID：" & qs(0).問題ID & "）", menu問題学習内容.Text, qs(0).学習内容)
        If s = "" Then Exit Sub
        qs(0).学習内容 = s
        問題データを保存して再描画()
    End Sub

    Private Sub menu問題学習分野_Click(sender As Object, e As EventArgs) Handles menu問題学習分野.Click, menu問題学習分野lv.Click
        Dim qs = 選択された問題()
        If qs.Length = 0 Then Exit Sub
        Dim dlg As New リストSelecter
        dlg.lblMsg.Text = "学習分野を選択してください"
        dlg.listリスト.MultiSelect = False
        dlg.listリスト.Columns.Add("学習分野ID", 80)
        dlg.listリスト.Columns.Add("学習分野名", 300)
        For Each k As DalrorioCloudService.学習分野 In If(Dalrorio.DalrorioCloudQuestionData.学習分野, {})
            dlg.listリスト.Items.Add(New ListViewItem({CStr(k.学習分野ID), k.学習分野名}))
        Next
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        For Each q In qs
            q.学習分野ID = CInt(dlg.listリスト.SelectedItems(0).Text)
        Next
        問題データを保存して再描画()
    End Sub

    Private Sub menu問題表示順_Click(sender As Object, e As EventArgs) Handles menu問題表示順.Click, menu問題表示順lv.Click
        Dim qs = 選択された問題()
        If qs.Length = 0 Then Exit Sub
        Dim s = InputBox("表示順を入力してください（問題ID：" & qs(0).問題ID & "）", menu問題表示順.Text, If(qs(0).表示順?.ToString, ""))
        If s = "" Then Exit Sub
        If Not Integer.TryParse(s, Nothing) Then
            MsgBox("表示順は整数で指定してください")
            Exit Sub
        End If
        qs(0).表示順 = CInt(s)
        問題データを保存して再描画()
    End Sub

    ''' <summary>The selected questions leave the run (and so the list).</summary>
    Private Sub menu問題出題しない_Click(sender As Object, e As EventArgs) Handles menu問題出題しない.Click, menu問題出題しないlv.Click
        Dim qs = 選択された問題()
        If qs.Length = 0 Then Exit Sub
        For Each q In qs
            q.出題しない = True
        Next
        問題データを保存して再描画()
    End Sub

    ''' <summary>The questions marked 出題しない, which the list does not show, chosen from a list and set again.</summary>
    Private Sub menu問題出題する_Click(sender As Object, e As EventArgs) Handles menu問題出題する.Click, menu問題出題するlv.Click
        Dim dlg As New リストSelecter
        dlg.lblMsg.Text = "出題する問題を選択してください"
        dlg.listリスト.MultiSelect = True
        dlg.listリスト.Columns.Add("問題ID", 80)
        dlg.listリスト.Columns.Add("学習内容", 300)
        For Each q In Dalrorio.問題ALLc.Where(Function(x) x.出題しない)
            dlg.listリスト.Items.Add(New ListViewItem({CStr(q.問題ID), q.学習内容}))
        Next
        If dlg.listリスト.Items.Count = 0 Then
            MsgBox("対象がありません")
            Exit Sub
        End If
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        For Each x As ListViewItem In dlg.listリスト.SelectedItems
            Dalrorio.問題ALLc.FindBy問題ID(CInt(x.Text)).出題しない = False
        Next
        問題データを保存して再描画()
    End Sub
#End Region

#Region "問題の出力・インポート"
    ''' <summary>Writes the selected questions with their rows as a question-data file (what 問題インポート reads).</summary>
    Private Sub menu問題出力する_Click(sender As Object, e As EventArgs) Handles menu問題出力する.Click, menu問題出力するlv.Click
        Dim qs = 選択された問題()
        If qs.Length = 0 Then Exit Sub
        Dim ids = qs.Select(Function(x) x.問題ID).ToArray
        Dim dlg As New SaveFileDialog With {
            .FileName = Dalrorio.科目.科目ID & "." & String.Join("-", ids) & ".QuestionData.xml",
            .Filter = "QuestionData(*.xml)|*.xml|すべてのファイル(*.*)|*.*", .Title = "出力先のファイルを選択してください", .OverwritePrompt = True}
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        DataContractシリアル化(問題データを抽出(Dalrorio.DalrorioCloudQuestionData, ids), dlg.FileName)
        MsgBox(dlg.FileName & vbCrLf & "に出力しました")
    End Sub

    Private Sub menu問題インポート_Click(sender As Object, e As EventArgs) Handles menu問題インポート.Click, menu問題をインポートlv.Click
        問題インポート(False)
    End Sub

    Private Sub menu問題インポート_複数_Click(sender As Object, e As EventArgs) Handles menu問題インポート_複数.Click, menu問題インポート_複数lv.Click
        問題インポート(True)
    End Sub

    ''' <summary>
    ''' Adds the questions of one (or several) question-data files to the subject under new IDs (the
    ''' largest plus one, as the exam builder's import numbers them), with their rows; a learning field
    ''' the subject lacks is dropped.
    ''' </summary>
    Private Sub 問題インポート(ByVal 複数 As Boolean)
        Dim dlg As New OpenFileDialog With {.Multiselect = 複数, .Filter = "QuestionData(*.xml)|*.xml|すべてのファイル(*.*)|*.*", .Title = "インポートするファイルを選択してください"}
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim QD = Dalrorio.DalrorioCloudQuestionData
        Dim 科目ID = Dalrorio.科目.科目ID
        Dim 件数 As Integer
        For Each ファイル In dlg.FileNames
            Dim src As QuestionData
            Try
                src = DataContract非シリアル化(Of QuestionData)(ファイル)
            Catch ex As Exception
                MsgBox("問題データとして読み込めません：" & Path.GetFileName(ファイル) & vbCrLf & ex.Message)
                Continue For
            End Try
            For Each q In If(src.問題, {}).OrderBy(Function(x) x.問題ID)
                Dim 元 = q.問題ID
                Dim 新 = If(QD.問題, {}).Select(Function(x) x.問題ID).DefaultIfEmpty(0).Max + 1
                q.科目ID = 科目ID : q.問題ID = 新 : q.表示順 = 新
                If Not If(QD.学習分野, {}).Any(Function(x) x.学習分野ID = q.学習分野ID.GetValueOrDefault(-1)) Then q.学習分野ID = Nothing
                QD.問題.配列の末尾に値を追加(q)
                For Each x In If(src.設問, {}).Where(Function(r) r.問題ID = 元) : x.科目ID = 科目ID : x.問題ID = 新 : QD.設問.配列の末尾に値を追加(x) : Next
                For Each x In If(src.設問判定, {}).Where(Function(r) r.問題ID = 元) : x.科目ID = 科目ID : x.問題ID = 新 : QD.設問判定.配列の末尾に値を追加(x) : Next
                For Each x In If(src.設問基準, {}).Where(Function(r) r.問題ID = 元) : x.科目ID = 科目ID : x.問題ID = 新 : QD.設問基準.配列の末尾に値を追加(x) : Next
                For Each x In If(src.設問設定, {}).Where(Function(r) r.問題ID = 元) : x.科目ID = 科目ID : x.問題ID = 新 : QD.設問設定.配列の末尾に値を追加(x) : Next
                For Each x In If(src.問題スライド, {}).Where(Function(r) r.問題ID = 元) : x.科目ID = 科目ID : x.問題ID = 新 : QD.問題スライド.配列の末尾に値を追加(x) : Next
                For Each x In If(src.問題エリア, {}).Where(Function(r) r.問題ID = 元) : x.科目ID = 科目ID : x.問題ID = 新 : QD.問題エリア.配列の末尾に値を追加(x) : Next
                For Each x In If(src.関連問題, {}).Where(Function(r) r.関連元の問題ID = 元) : x.関連元の科目ID = 科目ID : x.関連元の問題ID = 新 : QD.関連問題.配列の末尾に値を追加(x) : Next
                件数 += 1
            Next
        Next
        問題データを保存して再描画()
        MsgBox(件数 & "問をインポートしました")
    End Sub
#End Region

#Region "QuestionData"
    Private Async Sub menuQuestionDataをアップロード_Click(sender As Object, e As EventArgs) Handles menuQuestionDataをアップロード.Click, menuQuestionDataをアップロードlv.Click
        Try
            Await DalrorioCloud.問題アップロードBy科目ID({Dalrorio.科目.科目ID}, False)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub menuQuestionDataをダウンロード_Click(sender As Object, e As EventArgs) Handles menuQuestionDataをダウンロード.Click, menuQuestionDataをダウンロードlv.Click
        If MsgBox("この科目の問題データをクラウドの問題データで置き換えます", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        QuestionDataをダウンロード(Dalrorio.科目)
        リスト再描画(Dalrorio.学習.学習モード)
    End Sub

    ''' <summary>
    ''' The subject's question data from the cloud service, bound to the subject and saved as its
    ''' QuestionData file (as ValraDex's update saves it).
    ''' </summary>
    Friend Shared Sub QuestionDataをダウンロード(ByVal k As 科目)
        Dim sc As New ServiceClientRun
        Do
            Try
                k.DalrorioCloudQuestionData = sc.RunFunc1(Of String, QuestionData)(AddressOf DalrorioCloud.Service.GetQuestionData, k.科目ID, "問題データをダウンロードしています：" & k.科目ID)
            Catch ex As ServiceClientRunException
                Continue Do
            End Try
            Exit Do
        Loop
        k.DalrorioCloudQuestionDataシリアル化()
    End Sub
#End Region

#Region "解説ビルダ・完成例ビルダ"
    ''' <summary>Opens the question's explanation page (one of them, chosen, when it has several) in Word to edit it, as the question screen's 解説ビルダ編集 does.</summary>
    Private Sub menu解説ビルダ編集_Click(sender As Object, e As EventArgs) Handles menu解説ビルダ編集.Click, menu解説ビルダ編集lv.Click
        Dim qs = 選択された問題()
        If qs.Length = 0 Then Exit Sub
        Dim 解説 = 問題のファイル(DalrorioCloudContainerType.guide, qs(0))
        If 解説.Length = 0 Then
            MsgBox("この問題の解説はありません。")
            Exit Sub
        End If
        If 解説.Length > 1 Then 解説 = 確認して選択("編集する解説を選択してください", 解説).Take(1).ToArray
        If 解説.Length <> 1 Then Exit Sub
        Dim w As New Microsoft.Office.Interop.Word.Application
        w.Visible = True
        w.Documents.Open(解説(0))
    End Sub

    Private Async Sub menu解説ビルダアップロード_Click(sender As Object, e As EventArgs) Handles menu解説ビルダアップロード.Click, menu解説ビルダアップロードlv.Click
        Dim qs = 選択された問題()
        If qs.Length = 0 Then Exit Sub
        Await ファイルをアップロード(問題のファイル(DalrorioCloudContainerType.guide, qs), False)
    End Sub

    ''' <summary>Takes an image as the question's completion example: CompletionExample\&lt;科目ID&gt;.&lt;問題ID&gt;.&lt;拡張子&gt; (replacing the one it had).</summary>
    Private Sub menu完成例ビルダ_保存_Click(sender As Object, e As EventArgs) Handles menu完成例ビルダ_保存.Click, menu完成例ビルダ_保存lv.Click
        Dim qs = 選択された問題()
        If qs.Length = 0 Then Exit Sub
        Dim dlg As New OpenFileDialog With {.Filter = "画像ファイル(*.png;*.jpg;*.gif;*.bmp)|*.png;*.jpg;*.gif;*.bmp|すべてのファイル(*.*)|*.*", .Title = "完成例の画像を選択してください"}
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim folder = GetPath(DalrorioPath.CompletionExample, "")
        Directory.CreateDirectory(folder)
        For Each f In 問題のファイル(DalrorioCloudContainerType.completionexample, qs(0))
            File.Delete(f)
        Next
        File.Copy(dlg.FileName, folder & "\" & qs(0).科目ID & "." & qs(0).問題ID & Path.GetExtension(dlg.FileName))
    End Sub

    Private Sub menu完成例ビルダ_開く_Click(sender As Object, e As EventArgs) Handles menu完成例ビルダ_開く.Click, menu完成例ビルダ_開くlv.Click
        Dim qs = 選択された問題()
        If qs.Length = 0 Then Exit Sub
        If qs(0).完成例があるかどうか Then
            完成例.Instance.表示する(qs(0).完成例)
        Else
            MsgBox("この問題の完成例はありません。")
        End If
    End Sub

    Private Sub menu完成例ビルダ_削除ローカル_Click(sender As Object, e As EventArgs) Handles menu完成例ビルダ_削除ローカル.Click, menu完成例ビルダ_削除ローカルlv.Click
        Dim qs = 選択された問題()
        If qs.Length = 0 Then Exit Sub
        For Each f In 確認して選択("削除する完成例を選択してください（ローカル）", qs.SelectMany(Function(q) 問題のファイル(DalrorioCloudContainerType.completionexample, q)))
            File.Delete(f)
        Next
    End Sub

    Private Async Sub menu完成例ビルダ_アップロード_Click(sender As Object, e As EventArgs) Handles menu完成例ビルダ_アップロード.Click, menu完成例ビルダ_アップロードlv.Click
        Dim qs = 選択された問題()
        If qs.Length = 0 Then Exit Sub
        Await ファイルをアップロード(問題のファイル(DalrorioCloudContainerType.completionexample, qs), False)
    End Sub
#End Region

#Region "学習分野ビルダ・試験ビルダ"
    Private Sub menu学習分野ビルダ編集_Click(sender As Object, e As EventArgs) Handles menu学習分野ビルダ編集.Click, menu学習分野ビルダ編集lv.Click
        Using f As New 学習分野Builder
            f.ShowDialog(Me)
        End Using
        問題データを保存して再描画()
    End Sub

    ''' <summary>Replaces the subject's learning fields on the cloud service and registers it as an update of the question data.</summary>
    Private Async Sub menu学習分野ビルダアップロード_Click(sender As Object, e As EventArgs) Handles menu学習分野ビルダアップロード.Click, menu学習分野ビルダアップロードlv.Click
        Dim psアップデート情報入力 As New psアップデート情報入力
        If psアップデート情報入力.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim 科目ID = Dalrorio.科目.科目ID
        Try
            Dim sc As New ServiceClientRun
            Do
                Try
                    Await sc.RunSub1Async(AddressOf DalrorioCloud.Service.Clear学習分野Async, 科目ID, "学習分野をクリアしています")
                    Await sc.RunFunc1Async(AddressOf DalrorioCloud.Service.AddRange学習分野Async, If(Dalrorio.DalrorioCloudQuestionData.学習分野, {}), "学習分野を追加しています")
                Catch ex As ServiceClientRunException
                    Continue Do
                End Try
                Exit Do
            Loop
            Await DalrorioCloud.アップデート情報を登録({psアップデート情報入力.Getアップデート(UpdateType.QuestionData, 科目ID, "", "")})
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub menu試験ビルダ_Click(sender As Object, e As EventArgs) Handles menu試験ビルダ.Click, menu試験ビルダlv.Click
        Dim frm = New 試験Builder
        frm.ShowDialog()
    End Sub
#End Region

#Region "一括処理"
    ''' <summary>The selected questions' files of the kinds chosen in 一括処理設定 go up to their containers.</summary>
    Private Async Sub menu一括アップロード_Click(sender As Object, e As EventArgs) Handles menu一括アップロード.Click, menu一括アップロードlv.Click
        Dim qs = 選択された問題()
        If qs.Length = 0 Then Exit Sub
        Dim 一括処理設定 As New 一括処理設定
        一括処理設定.ckアップデートしない.Checked = CBool(Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, "BatchProcessing_NotUpdate", False))
        If 一括処理設定.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "BatchProcessing_NotUpdate", 一括処理設定.ckアップデートしない.Checked)
        Await ファイルをアップロード(一括処理設定.lvアイテム.SelectedItems.Cast(Of ListViewItem).SelectMany(Function(i) 問題のファイル(コンテンツ(i.Text), qs)).ToArray, 一括処理設定.ckアップデートしない.Checked)
    End Sub

    Private Sub menu一括削除ローカル_Click(sender As Object, e As EventArgs) Handles menu一括削除ローカル.Click, menu一括削除ローカルlv.Click
        Dim qs = 選択された問題()
        If qs.Length = 0 Then Exit Sub
        Dim 一括処理設定 As New 一括処理設定
        一括処理設定.ckアップデートしない.Visible = False
        If 一括処理設定.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim ファイル = 一括処理設定.lvアイテム.SelectedItems.Cast(Of ListViewItem).SelectMany(Function(i) qs.SelectMany(Function(q) 問題のファイル(コンテンツ(i.Text), q)))
        For Each f In 確認して選択("削除するファイルを選択してください（ローカル）", ファイル)
            File.Delete(f)
        Next
    End Sub

    Private Async Sub menu一括削除クラウド_Click(sender As Object, e As EventArgs) Handles menu一括削除クラウド.Click, menu一括削除クラウドlv.Click
        Dim qs = 選択された問題()
        If qs.Length = 0 Then Exit Sub
        Dim 一括処理設定 As New 一括処理設定
        一括処理設定.ckアップデートしない.Visible = False
        If 一括処理設定.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim ブロブ As New List(Of String)
        For Each item As ListViewItem In 一括処理設定.lvアイテム.SelectedItems
            Dim コンテナ名 = DalrorioCloud.GetContainerName(コンテンツ(item.Text))
            ' "container/blob": the list shows the blob name, the path keeps its container.
            ブロブ.AddRange(DalrorioCloud.GetBlobList(コンテナ名, "ブロブリストをダウンロードしています：" & コンテナ名).
                Where(Function(b) qs.Any(Function(q) b.StartsWith(q.科目ID & "." & q.問題ID & "."))).Select(Function(b) コンテナ名 & "/" & b))
        Next
        Dim 削除 = 確認して選択("削除するブロブを選択してください（クラウド）", ブロブ)
        If 削除.Length = 0 Then Exit Sub
        Dim psアップデート情報入力 As New psアップデート情報入力
        If psアップデート情報入力.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            For Each b In 削除
                DalrorioCloud.DeleteFileFromBlob(b.Split("/"c)(0), b.Substring(b.IndexOf("/"c) + 1))
            Next
            ' Each deletion is registered as an update: the updater deletes the file on the installed PCs.
            Await DalrorioCloud.アップデート情報を登録(削除.Select(Function(b) psアップデート情報入力.Getアップデート(UpdateType.SubjectDataDelete, Dalrorio.科目.科目ID, b.Split("/"c)(0), b.Substring(b.IndexOf("/"c) + 1))).ToArray)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "デモWebページ"
    ''' <summary>
    ''' For each selected question with a demo: a page &lt;科目ID&gt;.&lt;問題ID&gt;.html (content, question text
    ''' and the demo video, styled by demo.css) and the video itself in the folder chosen.
    ''' </summary>
    Private Sub menuデモWebページ作成_Click(sender As Object, e As EventArgs) Handles menuデモWebページ作成.Click, menuデモWebページ作成lv.Click
        Dim qs = 選択された問題()
        If qs.Length = 0 Then Exit Sub
        Dim fbd As New FolderBrowserDialog With {.ShowNewFolderButton = True, .Description = "出力先を指定してください"}
        If fbd.ShowDialog() <> DialogResult.OK OrElse fbd.SelectedPath = "" Then Exit Sub
        Dim デモなし As New List(Of Integer)
        For Each q In qs
            Dim デモ = 問題のファイル(DalrorioCloudContainerType.demo, q).FirstOrDefault
            If デモ Is Nothing Then
                デモなし.Add(q.問題ID)
                Continue For
            End If
            File.Copy(デモ, Path.Combine(fbd.SelectedPath, Path.GetFileName(デモ)), True)
            Dim h = Function(s As String) Net.WebUtility.HtmlEncode(If(s, ""))
            File.WriteAllText(Path.Combine(fbd.SelectedPath, q.科目ID & "." & q.問題ID & ".html"),
                "<!DOCTYPE html>" & vbCrLf & "<html lang=""ja"">" & vbCrLf & "<head><meta charset=""utf-8""><title>" & h(q.学習内容) & "</title>" &
                "<link rel=""stylesheet"" href=""demo.css""></head>" & vbCrLf & "<body>" & vbCrLf &
                "<h1>" & h(Dalrorio.科目.科目マスター.科目名) & "</h1>" & vbCrLf & "<h2>" & h(q.学習内容) & "</h2>" & vbCrLf &
                "<p class=""mondai"">" & h(q.問題文).Replace(vbCrLf, "<br>") & "</p>" & vbCrLf &
                "<video src=""" & h(Path.GetFileName(デモ)) & """ controls></video>" & vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf,
                New Text.UTF8Encoding(False))
        Next
        MsgBox(fbd.SelectedPath & vbCrLf & "に出力しました" & If(デモなし.Count = 0, "", vbCrLf & "動画のない問題：" & String.Join(",", デモなし)))
    End Sub

    ''' <summary>The style sheet (demo.css) the demo web pages link to, in the folder chosen.</summary>
    Private Sub menuデモCss作成_Click(sender As Object, e As EventArgs) Handles menuデモCss作成.Click, menuデモCss作成lv.Click
        Dim fbd As New FolderBrowserDialog With {.ShowNewFolderButton = True, .Description = "出力先を指定してください"}
        If fbd.ShowDialog() <> DialogResult.OK OrElse fbd.SelectedPath = "" Then Exit Sub
        File.WriteAllText(Path.Combine(fbd.SelectedPath, "demo.css"),
            "body { font-family: ""Meiryo"", ""MS UI Gothic"", sans-serif; margin: 16px; }" & vbLf &
            "h1 { font-size: 14pt; color: #555555; }" & vbLf &
            "h2 { font-size: 18pt; }" & vbLf &
            "p.mondai { font-size: 11pt; line-height: 1.6; }" & vbLf &
            "video { width: 100%; max-width: 960px; }" & vbLf, New Text.UTF8Encoding(False))
        MsgBox(fbd.SelectedPath & vbCrLf & "に出力しました")
    End Sub
#End Region

#Region "ダイレクトリンク"
    ''' <summary>
    ''' The argument that starts Dalrorio.exe on the questions (StartUp reads it): narerodirectlink: and
    ''' the Base64 of "QuestionDirectOpen,&lt;Webサイト&gt;,&lt;科目ID&gt;,&lt;問題ID&gt;-&lt;問題ID&gt;…" encrypted with the direct-link key.
    ''' </summary>
    Friend Shared Function ダイレクトリンク(ByVal Webサイト As String, ByVal 科目ID As String, ByVal 問題ID() As Integer) As String
        Return "narerodirectlink:" & CommonCode.Base64エンコード(CommonCode.EncryptString("QuestionDirectOpen," & Webサイト & "," & 科目ID & "," & String.Join("-", 問題ID), "YOUR_DIRECT_LINK_KEY"))
    End Function

    Private Sub menuダイレクトリンク出力_Click(sender As Object, e As EventArgs) Handles menuダイレクトリンク出力.Click, menuダイレクトリンク出力lv.Click
        Dim qs = 選択された問題()
        If qs.Length = 0 Then Exit Sub
        Dim Webサイト = InputBox("リンクを置くWebサイトを入力してください", menuダイレクトリンク出力.Text, "")
        If Webサイト = "" Then Exit Sub
        If Webサイト.Contains(",") Then
            MsgBox("Webサイトに「,」は使えません")
            Exit Sub
        End If
        Dim f As New テキストDisplay
        f.Text = menuダイレクトリンク出力.Text
        f.txtテキスト.Text = ダイレクトリンク(Webサイト, Dalrorio.科目.科目ID, qs.Select(Function(x) x.問題ID).ToArray)
        f.ShowDialog()
    End Sub
#End Region

#Region "応募スクール"
    ''' <summary>The schools of the premium service (read once).</summary>
    Private Function スクール一覧() As psService.スクール()
        If スクールc Is Nothing Then
            Dim sc As New ServiceClientRun
            Do
                Try
                    スクールc = sc.RunFunc(Of psService.スクール())(AddressOf psApp.Service.GetSchools, "スクールをダウンロードしています")
                Catch ex As ServiceClientRunException
                    Continue Do
                End Try
                Exit Do
            Loop
        End If
        Return If(スクールc, {})
    End Function

    ''' <summary>Records the school that applied with the selected questions (in the question's Arg1, a recruitment subject's question).</summary>
    Private Sub menu応募スクール登録_Click(sender As Object, e As EventArgs) Handles menu応募スクール登録.Click, menu応募スクール登録lv.Click
        Dim qs = 選択された問題()
        If qs.Length = 0 Then Exit Sub
        Dim dlg As New リストSelecter
        dlg.lblMsg.Text = "応募スクールを選択してください"
        dlg.listリスト.MultiSelect = False
        dlg.listリスト.Columns.Add("スクールID", 80)
        dlg.listリスト.Columns.Add("スクール名", 300)
        For Each s In スクール一覧()
            dlg.listリスト.Items.Add(New ListViewItem({s.スクールID, s.スクール名}))
        Next
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        For Each q In qs
            q.DalrorioCloudObj.Arg1 = dlg.listリスト.SelectedItems(0).Text
        Next
        問題データを保存して再描画()
    End Sub

    Private Sub menu応募スクール表示_Click(sender As Object, e As EventArgs) Handles menu応募スクール表示.Click, menu応募スクール表示lv.Click
        応募スクール表示 = Not 応募スクール表示
        menu応募スクール表示.Checked = 応募スクール表示
        menu応募スクール表示lv.Checked = 応募スクール表示
        リスト再描画(Dalrorio.学習.学習モード)
    End Sub

    ''' <summary>The list's column of the applicant school of each question (while 応募スクール表示).</summary>
    Private Sub 応募スクールを表示()
        myListView.Columns.Add("応募スクール", 200)
        Dim schools = スクール一覧()
        For Each lvi As ListViewItem In myListView.Items
            Dim id = Dalrorio.問題ALLc.FindBy問題ID(CInt(lvi.Text))?.DalrorioCloudObj.Arg1
            lvi.SubItems.Add(If(schools.FirstOrDefault(Function(s) s.スクールID = id)?.スクール名, If(id, "")))
        Next
    End Sub
#End Region

#Region "判定検査"
    Private Sub menu判定検査_正解_Click(sender As Object, e As EventArgs) Handles menu判定検査_正解.Click
        判定検査を開始(判定検査モード区分.正解検査)
    End Sub

    Private Sub menu判定検査_不正解_Click(sender As Object, e As EventArgs) Handles menu判定検査_不正解.Click
        判定検査を開始(判定検査モード区分.不正解検査)
    End Sub

    ''' <summary>
    ''' Starts the run of every question set for study in inspection mode: the question screen opens each
    ''' with its correct file (正解検査) or its exercise file (不正解検査), judges it at once and goes on;
    ''' a result other than the expected one is written to the result file (where 判定検査有効).
    ''' </summary>
    Private Sub 判定検査を開始(ByVal 区分 As 判定検査モード区分)
        Dalrorio.学習.判定検査モード区分 = 区分
        btn学習開始_Click(Nothing, EventArgs.Empty)
        If DialogResult <> DialogResult.OK Then Dalrorio.学習.判定検査モード区分 = 判定検査モード区分.無効
    End Sub

    ''' <summary>Writes the inspection results gathered so far (JudgmentInspectionManager's file) to the file chosen.</summary>
    Private Sub menu判定検査_検査結果出力_Click(sender As Object, e As EventArgs) Handles menu判定検査_検査結果出力.Click
        If Not File.Exists(JudgmentInspectionManager.出力先) Then
            MsgBox("判定検査の結果がありません")
            Exit Sub
        End If
        Dim dlg As New SaveFileDialog With {
            .FileName = "JudgmentInspection." & Dalrorio.科目.科目ID & "." & Format(Now, "yyyy.MM.dd.HH.mm.ss") & ".txt",
            .Filter = "テキストファイル(*.txt)|*.txt|すべてのファイル(*.*)|*.*", .Title = "出力先のファイルを選択してください", .OverwritePrompt = True}
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        File.Copy(JudgmentInspectionManager.出力先, dlg.FileName, True)
        MsgBox(dlg.FileName & vbCrLf & "に出力しました")
    End Sub
#End Region

End Class
