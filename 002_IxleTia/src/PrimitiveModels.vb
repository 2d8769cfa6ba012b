' Manages a subject's files from the start menu form: it deletes one subject's files from the
' local data folders, and it cleans local folders or cloud containers of files whose names split
' into the wrong number of dot-separated parts. Each flow first shows a checkbox selector of
' categories with every box checked. Each checked label maps to a folder or container, and a
' collector helper appends matches to one list passed in by reference. The list then goes to a
' list selector with every row preselected, and the rows still selected when it closes are deleted
' under a waiting form. Helpers for import derive target file names by swapping the subject ID
' prefix and compare question data by collection sizes, and two menu handlers open other dialogs
' modally.
Imports IxleTia.DalrorioCloudService

Partial Public Class frm_スタートメニュー
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Two QuestionData values count as matching when each of the eleven collections has the same
    ''' number of elements, and the first mismatch returns False; the entries themselves are never
    ''' compared, so different rows with equal counts still give True.
    ''' </summary>
    Private Function インポート_QuestionDataコンペア(source As QuestionData, target As QuestionData) As Boolean
        If source.問題.Count <> target.問題.Count Then
            Return False
        End If
        If source.設問.Count <> target.設問.Count Then
            Return False
        End If
        If source.設問判定.Count <> target.設問判定.Count Then
            Return False
        End If
        If source.設問基準.Count <> target.設問基準.Count Then
            Return False
        End If
        If source.設問設定.Count <> target.設問設定.Count Then
            Return False
        End If
        If source.問題スライド.Count <> target.問題スライド.Count Then
            Return False
        End If
        If source.問題エリア.Count <> target.問題エリア.Count Then
            Return False
        End If
        If source.関連問題.Count <> target.関連問題.Count Then
            Return False
        End If
        If source.学習分野.Count <> target.学習分野.Count Then
            Return False
        End If
        If source.評価スキル.Count <> target.評価スキル.Count Then
            Return False
        End If
        If source.評価タスク.Count <> target.評価タスク.Count Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' ファイル名の文字列中に含まれている科目IDを置換する（なるべく使わないこと）
    ''' </summary>
    Private Function 科目IDを置換(文字列 As String, インポート元科目ID As String, インポート先科目ID As String) As String
        ' String.Replace changes every occurrence, not only a leading prefix; replacing "A1" with
        ' "B2" in "A1.xA1.dat" gives "B2.xB2.dat".
        Return 文字列.Replace(インポート元科目ID, インポート先科目ID)
    End Function
#Region "科目のインポートを行う"
    ''' <summary>
    ''' Searches the folder and all its subfolders for names starting with the source ID and a dot.
    ''' For each match it records the target name, built by swapping only that leading ID: source
    ''' "S01", target "T09" and file "S01.q.xml" give "T09.q.xml". The search root is stored as
    ''' Folder, not the subfolder the file was found in.
    ''' </summary>
    Private Sub インポート科目ファイルを取得(ByRef importItems As List(Of ImportItem), Folder As String, SourceSubjectID As String, TargetSubjectID As String)
        For Each item In IO.Directory.GetFiles(Folder, SourceSubjectID & ".*", IO.SearchOption.AllDirectories)
            Dim inSourceFileName = IO.Path.GetFileName(item)
            ' The search pattern makes each name begin with the source ID, so cutting that many
            ' characters leaves the dot and everything after it.
            Dim inTargetFileName = TargetSubjectID & inSourceFileName.Substring(SourceSubjectID.Length)
            importItems.Add(New ImportItem With {.Folder = Folder, .SourceFilename = inSourceFileName, .TargetFilename = inTargetFileName})
        Next
    End Sub
#End Region
#Region "科目の削除"
    Private Sub menu科目_削除_Click(sender As Object, e As EventArgs) Handles menu科目_削除.Click
        ' Deletion is refused outside the development environment before any dialog is shown.
        If Not Dalrorio.IsDevelopment Then
            MsgBox("開発環境でなければ削除できません", MsgBoxStyle.Information, "科目を削除")
            Exit Sub
        End If
        If myListView.SelectedItems.Count = 0 Then
            MsgBox("削除する科目を選択してください")
            Exit Sub
        End If
        Dim selectForm = New チェックボックスリストSelecter
        selectForm.Text = "削除する項目を選択してください"
        selectForm.CheckedListBox1.Items.AddRange(New String() _
                                                 {"リソース", _
                                                 "問題情報", _
                                                 "シミュレーション", _
                                                 "デモ", _
                                                 "解説", _
                                                 "指導書", _
                                                 "完成例", _
                                                 "正解"})
        ' Calls the selector's select-all handler directly so every category starts checked and
        ' the user unchecks what to keep.
        selectForm.btnすべて選択_Click(Nothing, Nothing)
        If selectForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim lst = New List(Of String)
            ' The checked labels must match the Case strings in 科目削除 exactly; any label that
            ' matches no Case is silently skipped.
            For Each itm As String In selectForm.CheckedListBox1.CheckedItems
                lst.Add(itm)
            Next
            ' Each selected subject is handled on its own, with its own file list and
            ' confirmation, so a subject with no files shows a message and the next subject still
            ' proceeds.
            For Each item As Windows.Forms.ListViewItem In myListView.SelectedItems
                科目削除(item.Text, lst.ToArray)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Gathers the full paths of the subject's files in every chosen category folder, then lets the
    ''' user choose which of them to delete.
    ''' </summary>
    Private Sub 科目削除(科目ID As String, 項目 As String())
        Dim items = New List(Of String)
        For Each itm In 項目
            Select Case itm
                Case "リソース"
                    削除科目ファイルを取得(items, Dalrorio.GetPath(DalrorioPath.Resource, ""), 科目ID)
                Case "問題情報"
                    削除科目ファイルを取得(items, Dalrorio.GetPath(DalrorioPath.QuestionData, ""), 科目ID)
                Case "シミュレーション"
                    削除科目ファイルを取得(items, Dalrorio.GetPath(DalrorioPath.Simulation, ""), 科目ID)
                Case "デモ"
                    削除科目ファイルを取得(items, Dalrorio.GetPath(DalrorioPath.Demo, ""), 科目ID)
                Case "解説"
                    削除科目ファイルを取得(items, Dalrorio.GetPath(DalrorioPath.Guide, ""), 科目ID)
                Case "指導書"
                    削除科目ファイルを取得(items, Dalrorio.GetPath(DalrorioPath.Instruction, ""), 科目ID)
                Case "完成例"
                    削除科目ファイルを取得(items, Dalrorio.GetPath(DalrorioPath.CompletionExample, ""), 科目ID)
                Case "正解"
                    削除科目ファイルを取得(items, Dalrorio.GetPath(DalrorioPath.ResourceCorrect, ""), 科目ID)
            End Select
        Next
        ' When no chosen category yields a file, only a message is shown and nothing is deleted.
        If items.Count = 0 Then
            MsgBox("削除するファイルがありません：" & 科目ID)
            Exit Sub
        Else
            Dim listリスト = New リストSelecter
            listリスト.lblMsg.Text = "削除するファイルを選択してください" & "(" & items.Count & "件)"
            listリスト.listリスト.MultiSelect = True
            ' The zero-width first column holds the full path as the row text, hidden but read
            ' back at deletion; the visible columns show the parent folder name and the file name,
            ' so "C:\d\res\sub\S01.a.png" shows "sub" and "S01.a.png".
            listリスト.listリスト.Columns.Add("フォルダ", 0, HorizontalAlignment.Left)
            listリスト.listリスト.Columns.Add("フォルダ名", 100, HorizontalAlignment.Left)
            listリスト.listリスト.Columns.Add("ファイル名", 100, HorizontalAlignment.Left)
            For Each item In items
                Dim lvItem = New Windows.Forms.ListViewItem(item)
                ' Every row starts selected, so pressing OK without changes deletes every listed
                ' file.
                lvItem.Selected = True
                lvItem.SubItems.Add(IO.Path.GetFileName(IO.Path.GetDirectoryName(item)))
                lvItem.SubItems.Add(IO.Path.GetFileName(item))
                listリスト.listリスト.Items.Add(lvItem)
            Next
            listリスト.listリスト.Select()
            If listリスト.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim waiting = New WaitingForm("削除しています：")
                waiting.Show()
                waiting.Refresh()
                Dim failed = New List(Of String)
                ' Only rows still selected when the dialog closes are deleted; item.Text is the
                ' full path, and SubItems(2) is the file name shown as progress.
                For Each item As Windows.Forms.ListViewItem In listリスト.listリスト.SelectedItems
                    waiting.msg.Text = "削除しています：" & item.SubItems(2).Text
                    waiting.Refresh()
                    ' A file that cannot be deleted is skipped, and the remaining selected files are
                    ' still deleted.
                    Try
                        IO.File.Delete(item.Text)
                    Catch ex As IO.IOException
                        failed.Add(item.Text)
                    Catch ex As UnauthorizedAccessException
                        failed.Add(item.Text)
                    End Try
                Next
                waiting.Close()
                ' Failed paths are gathered and reported together in one message once every
                ' selected file has been attempted.
                If failed.Count > 0 Then
                    MsgBox("削除できませんでした：" & vbCrLf & String.Join(vbCrLf, failed))
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the same match as the import search: the root folder and all subfolders, names starting
    ''' with the subject ID and a dot, with full paths appended to the caller's list.
    ''' </summary>
    Private Sub 削除科目ファイルを取得(ByRef deleteItems As List(Of String), Folder As String, SubjectID As String)
        For Each item In IO.Directory.GetFiles(Folder, SubjectID & ".*", IO.SearchOption.AllDirectories)
            deleteItems.Add(item)
        Next
    End Sub
#End Region
#Region "クラウド科目クリーニング"
    ''' <summary>
    ''' ファイル名の区分数が合わないものを削除するクリーニングを行う
    ''' </summary>
    ''' <remarks>改変されたファイルが対象</remarks>
    Private Sub menu科目_クリーニング_クラウド_Click(sender As Object, e As EventArgs) Handles menu科目_クリーニング_クラウド.Click
        ' Only an OK confirmation is needed here, and every subject in each chosen container is
        ' examined.
        If MsgBox("すべての科目がクリーニングの対象になります", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        Dim selectForm = New チェックボックスリストSelecter
        selectForm.Text = "クリーニングする項目を選択してください"
        selectForm.CheckedListBox1.Items.AddRange(New String() _
                                                 {"リソース", _
                                                 "問題情報", _
                                                 "シミュレーション", _
                                                 "デモ", _
                                                 "解説", _
                                                 "指導書", _
                                                 "完成例", _
                                                 "正解"})
        selectForm.btnすべて選択_Click(Nothing, Nothing)
        If selectForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim hukikae = New WaitingForm("ブロブリストを取得しています：")
            hukikae.Show()
            hukikae.Refresh()
            Dim list = New List(Of CleaningItem)
            For Each item As String In selectForm.CheckedListBox1.CheckedItems
                hukikae.msg.Text = "ブロブリストを取得しています：" & item
                hukikae.Refresh()
                ' Each label picks a container and the number of dot-separated parts its names
                ' must have: 3 for resources, question data, completion examples and correct
                ' files; 4 for simulations and demos; 5 for guides and instructions, which also
                ' flag names containing "~$".
                Select Case item
                    Case "リソース"
                        クリーニング対象ファイルを取得(list, DalrorioCloud.GetContainerName(DalrorioCloudContainerType.resource), True, 3)
                    Case "問題情報"
                        クリーニング対象ファイルを取得(list, DalrorioCloud.GetContainerName(DalrorioCloudContainerType.questiondata), True, 3)
                    Case "シミュレーション"
                        クリーニング対象ファイルを取得(list, DalrorioCloud.GetContainerName(DalrorioCloudContainerType.simulation), True, 4)
                    Case "デモ"
                        クリーニング対象ファイルを取得(list, DalrorioCloud.GetContainerName(DalrorioCloudContainerType.demo), True, 4)
                    Case "解説"
                        クリーニング対象ファイルを取得(list, DalrorioCloud.GetContainerName(DalrorioCloudContainerType.guide), True, 5, "~$")
                    Case "指導書"
                        クリーニング対象ファイルを取得(list, DalrorioCloud.GetContainerName(DalrorioCloudContainerType.instruction), True, 5, "~$")
                    Case "完成例"
                        クリーニング対象ファイルを取得(list, DalrorioCloud.GetContainerName(DalrorioCloudContainerType.completionexample), True, 3)
                    Case "正解"
                        クリーニング対象ファイルを取得(list, DalrorioCloud.GetContainerName(DalrorioCloudContainerType.resourcecorrect), True, 3)
                End Select
            Next
            ' The progress form closes before the results are listed, because the list selector is
            ' itself a modal dialog.
            hukikae.Close()
            If list.Count = 0 Then
                MsgBox("クリーニングの必要はありません")
            Else
                Dim listリスト = New リストSelecter
                listリスト.lblMsg.Text = "削除するアイテムを選択してください" & "(" & list.Count & "件)"
                listリスト.listリスト.MultiSelect = True
                listリスト.listリスト.Columns.Add("ファイル", 0, HorizontalAlignment.Left)
                listリスト.listリスト.Columns.Add("フォルダ", 100, HorizontalAlignment.Left)
                listリスト.listリスト.Columns.Add("ファイル名", 150, HorizontalAlignment.Left)
                For Each itm As CleaningItem In list
                    ' Cloud rows hold the container in both the hidden and visible folder columns,
                    ' and deletion reads the container from SubItems(1) and the blob name from
                    ' SubItems(2).
                    Dim lvItem = New Windows.Forms.ListViewItem(itm.FolderOrContainer)
                    lvItem.Selected = True
                    lvItem.SubItems.Add(itm.FolderOrContainer)
                    lvItem.SubItems.Add(itm.FileName)
                    listリスト.listリスト.Items.Add(lvItem)
                Next
                listリスト.listリスト.Select()
                If listリスト.ShowDialog = Windows.Forms.DialogResult.OK Then
                    hukikae = New WaitingForm("ブロブを削除しています：")
                    hukikae.Show()
                    hukikae.Refresh()
                    ' Try/Finally closes the progress form even if a blob deletion throws; the
                    ' exception still propagates, and the blobs after it are not deleted.
                    Try
                        For Each item As Windows.Forms.ListViewItem In listリスト.listリスト.SelectedItems
                            hukikae.msg.Text = "ブロブを削除しています：" & item.SubItems(1).Text & " " & item.SubItems(2).Text
                            hukikae.Refresh()
                            DalrorioCloud.DeleteFileFromBlob(item.SubItems(1).Text, item.SubItems(2).Text)
                        Next
                    Finally
                        hukikae.Close()
                    End Try
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' ファイル名の区分数が合わないものを削除するクリーニングを行う
    ''' </summary>
    ''' <remarks>改変されたファイルが対象</remarks>
    Private Sub menu科目_クリーニング_ローカル_Click(sender As Object, e As EventArgs) Handles menu科目_クリーニング_ローカル.Click
        ' Local cleaning runs only in the development environment.
        If Not Dalrorio.IsDevelopment Then
            MsgBox("開発環境でなければインポートできません", MsgBoxStyle.Information, "科目をクリーニング")
            Exit Sub
        End If
        If MsgBox("すべての科目がクリーニングの対象になります", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        Dim selectForm = New チェックボックスリストSelecter
        selectForm.Text = "クリーニングする項目を選択してください"
        selectForm.CheckedListBox1.Items.AddRange(New String() _
                                                 {"リソース", _
                                                 "問題情報", _
                                                 "シミュレーション", _
                                                 "デモ", _
                                                 "解説", _
                                                 "指導書", _
                                                 "完成例", _
                                                 "正解"})
        selectForm.btnすべて選択_Click(Nothing, Nothing)
        If selectForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim list = New List(Of CleaningItem)
            For Each item As String In selectForm.CheckedListBox1.CheckedItems
                Select Case item
                    Case "リソース"
                        クリーニング対象ファイルを取得(list, Dalrorio.GetPath(DalrorioPath.Resource, ""), False, 3)
                    Case "問題情報"
                        クリーニング対象ファイルを取得(list, Dalrorio.GetPath(DalrorioPath.QuestionData, ""), False, 3)
                    Case "シミュレーション"
                        クリーニング対象ファイルを取得(list, Dalrorio.GetPath(DalrorioPath.Simulation, ""), False, 4)
                    Case "デモ"
                        クリーニング対象ファイルを取得(list, Dalrorio.GetPath(DalrorioPath.Demo, ""), False, 4)
                    Case "解説"
                        クリーニング対象ファイルを取得(list, Dalrorio.GetPath(DalrorioPath.Guide, ""), False, 5, "~$")
                    Case "指導書"
                        クリーニング対象ファイルを取得(list, Dalrorio.GetPath(DalrorioPath.Instruction, ""), False, 5, "~$")
                    Case "完成例"
                        クリーニング対象ファイルを取得(list, Dalrorio.GetPath(DalrorioPath.CompletionExample, ""), False, 3)
                    Case "正解"
                        クリーニング対象ファイルを取得(list, Dalrorio.GetPath(DalrorioPath.ResourceCorrect, ""), False, 3)
                End Select
            Next
            If list.Count = 0 Then
                MsgBox("クリーニングの必要はありません")
            Else
                Dim listリスト = New リストSelecter
                listリスト.lblMsg.Text = "削除するアイテムを選択してください" & "(" & list.Count & "件)"
                listリスト.listリスト.MultiSelect = True
                listリスト.listリスト.Columns.Add("ファイル", 0, HorizontalAlignment.Left)
                listリスト.listリスト.Columns.Add("フォルダ", 100, HorizontalAlignment.Left)
                listリスト.listリスト.Columns.Add("ファイル名", 150, HorizontalAlignment.Left)
                For Each itm As CleaningItem In list
                    Dim lvItem = New Windows.Forms.ListViewItem(itm.FolderOrContainer)
                    lvItem.Selected = True
                    ' FolderOrContainer is the search root, so the folder column shows that root's
                    ' last name, not the file's own subfolder; only the bare name is shown for the
                    ' file.
                    lvItem.SubItems.Add(IO.Path.GetFileName(itm.FolderOrContainer))
                    lvItem.SubItems.Add(IO.Path.GetFileName(itm.FileName))
                    lvItem.Tag = itm.FileName
                    listリスト.listリスト.Items.Add(lvItem)
                Next
                listリスト.listリスト.Select()
                If listリスト.ShowDialog = Windows.Forms.DialogResult.OK Then
                    For Each item As Windows.Forms.ListViewItem In listリスト.listリスト.SelectedItems
                        ' The full path of the listed file, including any subfolder, is used.
                        IO.File.Delete(CStr(item.Tag))
                    Next
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Flags a file whose name, without its folder or blob prefix, splits on "." into a count other
    ''' than ファイル区分数. A name with the right count is flagged only when it contains 条件_Like. With a
    ''' count of 3, "S01.q.xml" is kept and "S01.q.old.xml" (4 parts) is flagged. With a count of 5
    ''' and "~$", "~$S01.a.b.c.docx" has 5 parts but is flagged for the marker.
    ''' </summary>
    Private Sub クリーニング対象ファイルを取得( _
        ByRef items As List(Of CleaningItem), _
        FolderOrContainer As String, _
        Cloud As Boolean, _
        ByVal ファイル区分数 As Integer, _
        Optional 条件_Like As String = "")
        Dim targets As String()
        If Cloud Then
            ' Blob names may carry a virtual folder prefix with "/", which IO.Path.GetFileName
            ' strips before the parts are counted.
            targets = DalrorioCloud.GetBlobList(FolderOrContainer)
        Else
            targets = IO.Directory.GetFiles(FolderOrContainer, "*", IO.SearchOption.AllDirectories)
        End If
        For Each target In targets
            Dim targetFileName = IO.Path.GetFileName(target)
            ' Empty parts are counted too, so "a..b" gives 3 parts and a name without a dot gives
            ' 1.
            If targetFileName.Split("."c).Count <> ファイル区分数 Then
                items.Add(New CleaningItem With {.FolderOrContainer = FolderOrContainer, .FileName = target})
            Else
                ' An empty 条件_Like disables the second test; otherwise the surrounding "*"
                ' wildcards let the marker match anywhere in the name.
                If 条件_Like <> "" AndAlso targetFileName Like ("*" & 条件_Like & "*") Then
                    items.Add(New CleaningItem With {.FolderOrContainer = FolderOrContainer, .FileName = target})
                End If
            End If
        Next
    End Sub
#End Region

#Region "アップデートと同期"

    Private Sub menuアップデートと同期_Click(sender As Object, e As EventArgs) Handles menuアップデートと同期.Click
        ' Shown modally, so this handler returns only after the dialog closes.
        Dim form = New アップデートと同期
        form.ShowDialog()
    End Sub
#End Region
#Region "科目バージョン管理"
    Private Sub menu科目バージョン管理_Click(sender As Object, e As EventArgs) Handles menu科目バージョン管理.Click
        ' Shown modally, so this handler returns only after the dialog closes.
        Dim form = New 科目バージョン管理
        form.ShowDialog()
    End Sub
#End Region

End Class

''' <summary>A file the subject import copies: its folder, and its name under the source and target subject IDs.</summary>
Public Class ImportItem
    ''' <summary>
    ''' The search root passed to the collector, not necessarily the subfolder that holds the file.
    ''' </summary>
    Public Property Folder As String
    ''' <summary>
    ''' The bare file name as found, starting with the source subject ID.
    ''' </summary>
    Public Property SourceFilename As String
    ''' <summary>
    ''' The same name with only the leading source ID replaced by the target ID.
    ''' </summary>
    Public Property TargetFilename As String
End Class

''' <summary>A file or blob the cleaning lists: its folder (or container) and its path (or blob name).</summary>
Public Class CleaningItem
    ''' <summary>
    ''' The search root folder for local files, or the container name for blobs.
    ''' </summary>
    Public Property FolderOrContainer As String
    ''' <summary>
    ''' The full file path for local files, or the blob name as listed for cloud items.
    ''' </summary>
    Public Property FileName As String
End Class
