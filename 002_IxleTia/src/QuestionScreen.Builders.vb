Imports System.IO
Imports IxleTia.DalrorioCloudService

''' <summary>
''' The question screen's staff builder menus (スタッフ専用) on the question shown: the question and sub-question
''' builders and the question data upload, its text and content, the resource (the exercise file saved as the
''' question's resource or as its correct answer), the explanation, teacher's guide, demo, simulation and
''' completion-example files, each uploaded to its blob container (registered as an update of the subject's
''' data unless 対象外) and deleted there (registered as a deletion), and the XML and reflection judgments.
''' </summary>
Partial Public Class frm_問題

#Region "共通"
    Private ReadOnly Property 対象問題 As 問題
        Get
            Return Dalrorio.問題c.現在の問題
        End Get
    End Property

    ''' <summary>The files of the question in a content folder: &lt;科目ID&gt;.&lt;問題ID&gt;.*</summary>
    Private Shared Function 問題のファイル(ByVal containerType As DalrorioCloudContainerType, ByVal 科目ID As String, ByVal q As 問題) As String()
        Dim folder = DalrorioCloud.GetLocalFolderByContainerType(containerType)
        If Not Directory.Exists(folder) Then Return {}
        Return Directory.GetFiles(folder, 科目ID & "." & q.問題ID & ".*").OrderBy(Function(f) f).ToArray
    End Function

    ''' <summary>The blobs of the question in a container: &lt;科目ID&gt;.&lt;問題ID&gt;.*</summary>
    Private Shared Function 問題のブロブ(ByVal containerType As DalrorioCloudContainerType, ByVal 科目ID As String, ByVal q As 問題) As String()
        Dim コンテナ名 = DalrorioCloud.GetContainerName(containerType)
        Return DalrorioCloud.GetBlobList(コンテナ名, "ブロブリストをダウンロードしています：" & コンテナ名).Where(Function(b) b.StartsWith(科目ID & "." & q.問題ID & ".")).ToArray
    End Function

    ''' <summary>The files to the container, registered as updates unless アップデートしない, as the index screen uploads them.</summary>
    Private Shared Function ファイルをアップロード(ByVal containerType As DalrorioCloudContainerType, ByVal ファイル() As String, ByVal アップデートしない As Boolean) As Task
        Return frm_Index.ファイルをアップロード(ファイル.Select(Function(f) New KeyValuePair(Of DalrorioCloudContainerType, String)(containerType, f)), アップデートしない)
    End Function

    ''' <summary>
    ''' Deletes the blobs from the container once confirmed, and registers each deletion as an update
    ''' (the updater then deletes the file on the installed PCs).
    ''' </summary>
    Private Async Function クラウドから削除(ByVal containerType As DalrorioCloudContainerType, ByVal ブロブ() As String) As Task
        Dim コンテナ名 = DalrorioCloud.GetContainerName(containerType)
        If ブロブ.Length = 0 Then
            MsgBox("クラウドに削除するファイルがありません：" & コンテナ名)
            Return
        End If
        If MsgBox("次のファイルをクラウドから削除します：" & コンテナ名 & vbCrLf & String.Join(vbCrLf, ブロブ), MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Return
        Dim psアップデート情報入力 As New psアップデート情報入力
        If psアップデート情報入力.ShowDialog() <> DialogResult.OK Then Return
        Try
            For Each b In ブロブ
                DalrorioCloud.DeleteFileFromBlob(コンテナ名, b)
            Next
            Await DalrorioCloud.アップデート情報を登録(ブロブ.Select(Function(b) psアップデート情報入力.Getアップデート(UpdateType.SubjectDataDelete, Dalrorio.科目.科目ID, コンテナ名, b)).ToArray)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>One of the files (the only one without asking); Nothing when there is none or on cancel.</summary>
    Private Shared Function ファイルを選択(ByVal msg As String, ByVal ファイル As IEnumerable) As String
        Dim list = ファイル.Cast(Of String).ToArray
        If list.Length = 0 Then
            MsgBox("対象のファイルがありません")
            Return Nothing
        End If
        If list.Length = 1 Then Return list(0)
        Dim dlg As New リストSelecter
        dlg.lblMsg.Text = msg
        dlg.listリスト.MultiSelect = False
        dlg.listリスト.Columns.Add("パス", 0)
        dlg.listリスト.Columns.Add("名前", 300)
        For Each f In list
            dlg.listリスト.Items.Add(New ListViewItem({f, Path.GetFileName(f)}))
        Next
        If dlg.ShowDialog() <> DialogResult.OK Then Return Nothing
        Return dlg.listリスト.SelectedItems(0).Text
    End Function

    ''' <summary>Opens an explanation or teacher's guide page (.mht) in Word to edit it.</summary>
    Private Shared Sub Wordで編集(ByVal ファイル As String)
        Dim w As New Microsoft.Office.Interop.Word.Application
        w.Visible = True
        w.Documents.Open(ファイル)
    End Sub
#End Region

#Region "問題"
    Private Sub menu問題ビルダ_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu問題ビルダ.Click
        Dim f As New 問題Builder
        f.Owner = Me
        f.Show()
    End Sub

    Private Async Sub menu問題アップロード_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu問題アップロード.Click
        Try
            Await DalrorioCloud.問題アップロードBy問題ID({対象問題.問題ID}, False)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>The question text as edited on the screen (without the notes the screen adds to it) becomes the question's.</summary>
    Private Sub menu問題文を保存_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu問題文を保存.Click
        Dim s As String = 問題文.Text
        For Each 付記 In {vbCrLf & "（" & GetResourceString("r161231135429203", "IxleTia.LocalizeResourceString") & "）",
                          vbCrLf & vbCrLf & GetResourceString("r161117170341761", "IxleTia.LocalizeResourceString")}
            If s.EndsWith(付記) Then s = s.Substring(0, s.Length - 付記.Length)
        Next
        対象問題.問題文 = s
        対象問題.更新()
        問題フォーム構築()
    End Sub

    Private Sub menu学習内容の編集_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu学習内容の編集.Click
        Dim s As String = InputBox("学習内容を入力してください", menu学習内容の編集.Text, 対象問題.学習内容)
        If s = "" Then Exit Sub
        対象問題.学習内容 = s
        対象問題.更新()
        問題フォーム構築()
    End Sub
#End Region

#Region "リソースビルダ"
    ''' <summary>The open exercise file becomes the question's resource (Resource\&lt;ファイル名&gt;).</summary>
    Private Sub menuリソースビルダ上書き保存_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuリソースビルダ上書き保存.Click
        Directory.CreateDirectory(GetPath(DalrorioPath.Resource, ""))
        Dalrorio.App構造.App操作.現在開いているファイルをReosurceとして保存(対象問題.ファイル名)
    End Sub

    Private Sub menuリソースビルダ名前を付けて保存_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuリソースビルダ名前を付けて保存.Click
        Dim dlg As New SaveFileDialog With {.InitialDirectory = GetPath(DalrorioPath.Resource, ""), .FileName = 対象問題.ファイル名,
            .Filter = "すべてのファイル(*.*)|*.*", .Title = "保存先のファイルを指定してください", .OverwritePrompt = True}
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dalrorio.App構造.App操作.現在開いているファイルを保存(dlg.FileName)
    End Sub

    Private Sub menuリソースビルダファイルのプロパティを削除_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuリソースビルダファイルのプロパティを削除.Click
        Dalrorio.App構造.App操作.現在開いているファイルのプロパティを削除()
    End Sub

    ''' <summary>The question's exercise file and its task files (課題ファイル名) in Resource.</summary>
    Private Function リソースファイル名() As String()
        Return {対象問題.ファイル名}.Concat(If(対象問題.課題ファイル名, "").Split(","c)).Where(Function(x) x <> "").ToArray
    End Function

    Private Async Sub menuリソースビルダアップロード_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuリソースビルダアップロード.Click
        Dim ファイル = リソースファイル名().Select(Function(x) GetPath(DalrorioPath.Resource, "") & "\" & x).Where(Function(x) File.Exists(x)).ToArray
        Await ファイルをアップロード(DalrorioCloudContainerType.resource, ファイル, False)
    End Sub

    Private Async Sub menuリソースビルダ削除クラウド_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuリソースビルダ削除クラウド.Click
        Dim コンテナ名 = DalrorioCloud.GetContainerName(DalrorioCloudContainerType.resource)
        Dim 名前 = リソースファイル名()
        Await クラウドから削除(DalrorioCloudContainerType.resource, DalrorioCloud.GetBlobList(コンテナ名, "ブロブリストをダウンロードしています：" & コンテナ名).Where(Function(b) 名前.Contains(b)).ToArray)
    End Sub

    ''' <summary>The open exercise file becomes the question's correct answer (ResourceCorrect\&lt;ファイル名&gt;), what 正解を開く and the correct-answer inspection open.</summary>
    Private Sub menuリソースビルダ正解として保存_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuリソースビルダ正解として保存.Click
        Directory.CreateDirectory(GetPath(DalrorioPath.ResourceCorrect, ""))
        Dalrorio.App構造.App操作.現在開いているファイルをReosurceCorrectとして保存(対象問題.ファイル名)
        問題フォーム構築()
    End Sub

    ''' <summary>Opens the correct answer in the question's program, where the judging (判定) then works on it.</summary>
    Private Sub menuリソースビルダ正解を開く_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuリソースビルダ正解を開く.Click
        Dalrorio.App構造.App操作.問題表示(対象問題.ファイル名, 対象問題.課題ファイル名, False, True)
    End Sub

    Private Sub menuリソースビルダ_正解を削除_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuリソースビルダ_正解を削除.Click
        Dim f As String = GetPath(DalrorioPath.ResourceCorrect, "") & "\" & 対象問題.ファイル名
        If MsgBox("正解を削除します：" & f, MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        File.Delete(f)
        問題フォーム構築()
    End Sub

    ''' <summary>The staff note on the correct answer (ResourceCorrect\&lt;ファイル名&gt;.txt; none when cleared).</summary>
    Private Sub menuリソースビルダ_正解コメント_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuリソースビルダ_正解コメント.Click
        Using d As New テキストDisplay With {.Text = "正解コメント"}
            d.txtテキスト.Text = 正解コメント
            If d.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            Dim f As String = GetPath(DalrorioPath.ResourceCorrect, "") & "\" & 対象問題.ファイル名 & ".txt"
            If d.txtテキスト.Text = "" Then
                File.Delete(f)
            Else
                File.WriteAllText(f, d.txtテキスト.Text)
            End If
        End Using
        問題フォーム構築()
    End Sub
#End Region

#Region "解説ビルダ"
    ''' <summary>
    ''' A new explanation page of the question: its tab chosen (はじめに, 解答, ﾎﾟｲﾝﾄ, 参考, 使用例), the page is
    ''' Guide\&lt;科目ID&gt;.&lt;問題ID&gt;.&lt;表示順&gt;.&lt;タブ名&gt;.mht (after the question's last one), opened in Word to write it.
    ''' </summary>
    Private Sub menu解説ビルダ新規作成_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu解説ビルダ新規作成.Click
        Dim q As 問題 = 対象問題
        Dim dlg As New リストSelecter
        dlg.lblMsg.Text = "解説のタブを選択してください"
        dlg.listリスト.MultiSelect = False
        dlg.listリスト.Columns.Add("タブ", 200)
        For Each タブ In [Enum].GetNames(GetType(共有解説タブ区分))
            dlg.listリスト.Items.Add(タブ)
        Next
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim タブ名 As String = dlg.listリスト.SelectedItems(0).Text
        Dim 表示順 As Integer = 1 + q.解説見出.Cast(Of String).Select(Function(f) Path.GetFileName(f).Split("."c)).
            Where(Function(s) s.Length > 3 AndAlso IsNumeric(s(2))).Select(Function(s) CInt(s(2))).DefaultIfEmpty(0).Max
        Directory.CreateDirectory(GetPath(DalrorioPath.Guide, ""))
        Dim ファイル As String = GetPath(DalrorioPath.Guide, "") & "\" & q.科目ID & "." & q.問題ID & "." & 表示順 & "." & タブ名 & ".mht"
        File.WriteAllText(ファイル,
            "MIME-Version: 1.0" & vbCrLf & "Content-Type: multipart/related; boundary=""----=_NextPart_000""" & vbCrLf & vbCrLf &
            "------=_NextPart_000" & vbCrLf & "Content-Type: text/html; charset=""utf-8""" & vbCrLf & "Content-Transfer-Encoding: 8bit" & vbCrLf & vbCrLf &
            "<html><head><meta charset=""utf-8""><title>" & タブ名 & "</title></head><body><p></p></body></html>" & vbCrLf & vbCrLf &
            "------=_NextPart_000--" & vbCrLf, New Text.UTF8Encoding(False))
        Wordで編集(ファイル)
    End Sub

    Private Sub menu解説ビルダ編集_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu解説ビルダ編集.Click
        Dim f As String = ファイルを選択("編集する解説を選択してください", 対象問題.解説見出)
        If f IsNot Nothing Then Wordで編集(f)
    End Sub

    Private Async Sub menu解説ビルダアップロード_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu解説ビルダアップロード.Click
        Await ファイルをアップロード(DalrorioCloudContainerType.guide, 対象問題.解説見出.Cast(Of String).ToArray, False)
    End Sub

    ''' <summary>Uploads the explanation pages without registering them as an update (installed PCs do not fetch them).</summary>
    Private Async Sub menu解説ビルダアップロード_対象外_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu解説ビルダアップロード_対象外.Click
        Await ファイルをアップロード(DalrorioCloudContainerType.guide, 対象問題.解説見出.Cast(Of String).ToArray, True)
    End Sub

    Private Async Sub menu解説ビルダ削除クラウド_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu解説ビルダ削除クラウド.Click
        Await クラウドから削除(DalrorioCloudContainerType.guide, 問題のブロブ(DalrorioCloudContainerType.guide, 対象問題.科目ID, 対象問題))
    End Sub
#End Region

#Region "指導書ビルダ"
    Private Sub menu指導書ビルダ編集_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu指導書ビルダ編集.Click
        Dim f As String = ファイルを選択("編集する指導書を選択してください", 対象問題.指導書mht)
        If f IsNot Nothing Then Wordで編集(f)
    End Sub

    Private Async Sub menu指導書ビルダアップロード_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu指導書ビルダアップロード.Click
        Await ファイルをアップロード(DalrorioCloudContainerType.instruction, 対象問題.指導書mht, False)
    End Sub

    Private Async Sub menu指導書ビルダ削除クラウド_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu指導書ビルダ削除クラウド.Click
        Await クラウドから削除(DalrorioCloudContainerType.instruction, 問題のブロブ(DalrorioCloudContainerType.instruction, Dalrorio.科目.搭載されている指導書の科目ID, 対象問題))
    End Sub
#End Region

#Region "デモビルダ"
    ''' <summary>A video becomes the question's demo: Demo\&lt;科目ID&gt;.&lt;問題ID&gt;.&lt;拡張子&gt; (replacing the one it had).</summary>
    Private Sub menuデモビルダインポート_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuデモビルダインポート.Click
        Dim dlg As New OpenFileDialog With {.Filter = "動画ファイル(*.mp4;*.wmv)|*.mp4;*.wmv|すべてのファイル(*.*)|*.*", .Title = "デモの動画を選択してください"}
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        Directory.CreateDirectory(GetPath(DalrorioPath.Demo, ""))
        For Each f In 問題のファイル(DalrorioCloudContainerType.demo, 対象問題.科目ID, 対象問題)
            File.Delete(f)
        Next
        File.Copy(dlg.FileName, GetPath(DalrorioPath.Demo, "") & "\" & 対象問題.科目ID & "." & 対象問題.問題ID & Path.GetExtension(dlg.FileName))
    End Sub

    Private Async Sub menuデモビルダアップロード_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuデモビルダアップロード.Click
        Await ファイルをアップロード(DalrorioCloudContainerType.demo, 問題のファイル(DalrorioCloudContainerType.demo, 対象問題.科目ID, 対象問題), False)
    End Sub

    Private Async Sub menuデモビルダ削除クラウド_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuデモビルダ削除クラウド.Click
        Await クラウドから削除(DalrorioCloudContainerType.demo, 問題のブロブ(DalrorioCloudContainerType.demo, 対象問題.科目ID, 対象問題))
    End Sub
#End Region

#Region "シミュレーションビルダ"
    Private Function シミュレーションの問題() As Boolean
        If 対象問題.アプリケーション区分 = アプリケーション区分.シミュレーション Then Return True
        MsgBox("シミュレーションの問題ではありません")
        Return False
    End Function

    ''' <summary>
    ''' The slides of the running simulation and the areas of each become the question's 問題スライド and
    ''' 問題エリア (those it lacks; an added area has no rectangle until エリア測定 sets it).
    ''' </summary>
    Private Sub menuシミュレーションビルダ追加_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuシミュレーションビルダ追加.Click
        If Not シミュレーションの問題() Then Exit Sub
        Dim q As 問題 = 対象問題
        For Each スライド As スライド In Dalrorio.App構造.Simulation構造.Simulation基準.ステージ.スライドc
            Dim 問題スライド As 問題スライド = q.問題スライドc.FindBy問題スライドID(スライド.スライドID)
            If 問題スライド Is Nothing Then 問題スライド = q.問題スライドc.Add(New Object() {q.問題ID, スライド.スライドID})
            For Each エリア As エリア In スライド.エリアc
                If 問題スライド.問題エリアc.FindBy問題エリアID(エリア.Name) Is Nothing Then 問題スライド.問題エリアc.Add(エリア.Name)
            Next
        Next
    End Sub

    ''' <summary>
    ''' The slide and area builder of the question: a drag on the slide measures a rectangle (on the
    ''' clipboard, unless エリア測定を無効にする), エリア設定 gives it to the chosen area.
    ''' </summary>
    Private Sub menuシミュレーションビルダエリア測定_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuシミュレーションビルダエリア測定.Click
        If Not シミュレーションの問題() Then Exit Sub
        ' The builder marks the slide shown; slides added after the simulation set it learn it here.
        対象問題.問題スライドc.SetCurrent問題スライド(Dalrorio.App構造.Simulation構造.Simulation基準.ステージ.スライドc.Currentスライド.スライドID)
        If 対象問題.問題スライドc.Current問題スライド Is Nothing Then
            MsgBox("この問題にはスライドがありません（シミュレーションビルダ追加で追加します）")
            Exit Sub
        End If
        Dim f As New スライドBuilder(対象問題.問題ID)
        f.Owner = Me
        f.Show()
    End Sub

    Private Async Sub menuシミュレーションビルダアップロード_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuシミュレーションビルダアップロード.Click
        Await ファイルをアップロード(DalrorioCloudContainerType.simulation, 問題のファイル(DalrorioCloudContainerType.simulation, 対象問題.科目ID, 対象問題), False)
    End Sub

    Private Async Sub menuシミュレーションビルダ削除クラウド_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuシミュレーションビルダ削除クラウド.Click
        Await クラウドから削除(DalrorioCloudContainerType.simulation, 問題のブロブ(DalrorioCloudContainerType.simulation, 対象問題.科目ID, 対象問題))
    End Sub
#End Region

#Region "完成例ビルダ"
    Private Sub menu完成例ビルダ_開く_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu完成例ビルダ_開く.Click
        完成例.Instance.表示する(対象問題.完成例)
    End Sub

    ''' <summary>An image becomes the question's completion example: CompletionExample\&lt;科目ID&gt;.&lt;問題ID&gt;.&lt;拡張子&gt; (replacing the one it had).</summary>
    Private Sub menu完成例ビルダ_保存_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu完成例ビルダ_保存.Click
        Dim dlg As New OpenFileDialog With {.Filter = "画像ファイル(*.png;*.jpg;*.gif;*.bmp)|*.png;*.jpg;*.gif;*.bmp|すべてのファイル(*.*)|*.*", .Title = "完成例の画像を選択してください"}
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        完成例.Instance.閉じる()
        Directory.CreateDirectory(GetPath(DalrorioPath.CompletionExample, ""))
        For Each f In 問題のファイル(DalrorioCloudContainerType.completionexample, 対象問題.科目ID, 対象問題)
            File.Delete(f)
        Next
        File.Copy(dlg.FileName, GetPath(DalrorioPath.CompletionExample, "") & "\" & 対象問題.科目ID & "." & 対象問題.問題ID & Path.GetExtension(dlg.FileName))
        問題フォーム構築()
    End Sub

    Private Sub menu完成例ビルダ_削除ローカル_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu完成例ビルダ_削除ローカル.Click
        Dim f As String = 対象問題.完成例
        If MsgBox("完成例を削除します（ローカル）：" & f, MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        完成例.Instance.閉じる()
        File.Delete(f)
        問題フォーム構築()
    End Sub

    Private Async Sub menu完成例ビルダ_アップロード_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu完成例ビルダ_アップロード.Click
        Await ファイルをアップロード(DalrorioCloudContainerType.completionexample, 問題のファイル(DalrorioCloudContainerType.completionexample, 対象問題.科目ID, 対象問題), False)
    End Sub

    Private Async Sub menu完成例ビルダ_削除クラウド_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu完成例ビルダ_削除クラウド.Click
        Await クラウドから削除(DalrorioCloudContainerType.completionexample, 問題のブロブ(DalrorioCloudContainerType.completionexample, 対象問題.科目ID, 対象問題))
    End Sub
#End Region

#Region "Xml判定検査・リフレクション判定"
    ''' <summary>The XML parts of the open file (saved and unzipped) with the question's XPath probes and what they find.</summary>
    Private Sub menuXml判定検査_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuXml判定検査.Click
        If 対象問題.ファイル名 = "" Then
            MsgBox("この問題にはファイルがありません")
            Exit Sub
        End If
        Dim f As New Xml判定検査Builder
        f.Owner = Me
        f.Show()
    End Sub

    ''' <summary>
    ''' Judges the work on the question without acting on it (no feedback, mastery or move): each criterion made
    ''' anew by reflection from its current ID (the class of that name in IxleTia.&lt;X&gt;基準) and judged with its
    ''' current arguments; a simulation by its running Simulation基準.
    ''' </summary>
    Private Sub menuリフレクション判定_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuリフレクション判定.Click
        MsgBox(リフレクション判定結果(対象問題), MsgBoxStyle.Information, menuリフレクション判定.Text)
    End Sub

    Private Function リフレクション判定結果(ByVal q As 問題) As String
        Dim 行 As New List(Of String) From {q.科目ID & "." & q.問題ID}
        Dim 正解 As Boolean = True
        If q.アプリケーション区分 = アプリケーション区分.シミュレーション Then
            Dim NG理由 As String = Dalrorio.App構造.Simulation構造.Simulation基準.判定(q.SimulationArgments判定)
            行.Add(q.Simulation基準ID & "：" & If(NG理由 = "", "○", "× " & NG理由))
            正解 = (NG理由 = "")
        Else
            For Each k As 設問 In q.設問c
                Dim 設問の正解 As Boolean = (k.設問判定c.Count = 0)
                For Each h As 設問判定 In k.設問判定c
                    Dim 判定の正解 As Boolean = True
                    For Each b As 設問基準 In h.設問基準c
                        Dim 基準 As Office基準 = Dalrorio.App構造.Office構造.Office基準Factory(b.Office基準ID)
                        Dim 結果 As Boolean = b.無効 OrElse (基準 IsNot Nothing AndAlso 基準.判定(b.Argments判定))
                        判定の正解 = 判定の正解 AndAlso 結果
                        行.Add(k.設問ID & "-" & h.設問判定ID & "-" & b.設問基準ID & " " & b.Office基準ID & "(" & b.Argments判定 & ")：" &
                               If(基準 Is Nothing, "× クラスがありません", If(結果, "○", "×")))
                    Next
                    設問の正解 = 設問の正解 OrElse h.無効 OrElse 判定の正解
                Next
                正解 = 正解 AndAlso 設問の正解
            Next
        End If
        行.Add(If(正解, "正解", "不正解"))
        Return String.Join(vbCrLf, 行)
    End Function
#End Region

End Class
