Imports System.IO
Imports IxleTia.DalrorioCloudService

' The start menu's subject-data staff menus (the subject list's context menu contextスタッフツール):
' QuestionData up to and down from the cloud service, and a subject's question data or contents
' imported from another installed subject.
Partial Public Class frm_スタートメニュー

    ''' <summary>
    ''' Returns the text of each selected row in the subject list, and that text is the subject ID.
    ''' When nothing is selected it warns the user and still returns the empty array, so callers can
    ''' check the length or simply loop zero times.
    ''' </summary>
    Private Function 選択された科目ID() As String()
        Dim ids = myListView.SelectedItems.Cast(Of ListViewItem).Select(Function(x) x.Text).ToArray
        If ids.Length = 0 Then MsgBox("科目を選択してください")
        Return ids
    End Function

    ''' <summary>
    ''' The Await lets the form keep handling messages while the upload runs. Any exception from the
    ''' cloud call is shown as a message instead of escaping the event handler.
    ''' </summary>
    Private Async Sub menu科目_アップロード_QuestionData_Click(sender As Object, e As EventArgs) Handles menu科目_アップロード_QuestionData.Click
        Dim ids = 選択された科目ID()
        If ids.Length = 0 Then Exit Sub
        Try
            Await DalrorioCloud.問題アップロードBy科目ID(ids, False)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub menu科目_ダウンロード_QuestionData_Click(sender As Object, e As EventArgs) Handles menu科目_ダウンロード_QuestionData.Click
        Dim ids = 選択された科目ID()
        If ids.Length = 0 Then Exit Sub
        ' Downloading replaces the local question data, so the user must confirm with OK. Cancel
        ' stops the handler before any subject is touched.
        If MsgBox("次の科目の問題データをクラウドの問題データで置き換えます：" & String.Join(",", ids), MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        For Each id In ids
            frm_Index.QuestionDataをダウンロード(Dalrorio.科目c.FindBy科目ID(id))
        Next
    End Sub

    ''' <summary>The installed subject to import from, chosen for the target (kept in Correspondence); "" when none is chosen.</summary>
    Private Function インポート元科目を選択(ByVal インポート先科目ID As String) As String
        Dim dlg As New リストSelecter
        dlg.lblMsg.Text = インポート先科目ID & vbCrLf & "インポート元の科目を選択してください"
        dlg.listリスト.MultiSelect = False
        dlg.listリスト.Columns.Add("科目ID", 80)
        dlg.listリスト.Columns.Add("科目名", 300)
        For Each k As 科目 In Dalrorio.科目c
            ' The target is left out of the list, so a subject can never be chosen as its own
            ' import source.
            If k.科目ID = インポート先科目ID Then Continue For
            dlg.listリスト.Items.Add(New ListViewItem({k.科目ID, If(k.科目マスター?.科目名, "")}))
        Next
        ' Cancelling returns "", which both import handlers treat as "skip this target".
        If dlg.ShowDialog() <> DialogResult.OK Then Return ""
        ' The choice is stored in Correspondence under the target ID before it is returned. With
        ' MultiSelect off, SelectedItems(0) is the one chosen row.
        Correspondence(インポート先科目ID) = dlg.listリスト.SelectedItems(0).Text
        Return Correspondence(インポート先科目ID)
    End Function

    Private Sub menu科目_インポート_QuestionData_Click(sender As Object, e As EventArgs) Handles menu科目_インポート_QuestionData.Click
        ' Runs zero times when no subject is selected, because 選択された科目ID has already shown its
        ' warning.
        For Each id In 選択された科目ID()
            Dim 元 = インポート元科目を選択(id)
            If 元 = "" Then Continue For
            QuestionDataをインポート(id, 元)
            Dim k = Dalrorio.科目c.FindBy科目ID(id)
            ' After the import, the target's question-data XML is read back into its
            ' DalrorioCloudQuestionData. For a target "ABC", that file is ABC.QuestionData.xml in
            ' the QuestionData folder. If the subject is not found or the file does not exist, the
            ' old value stays.
            Dim ファイル = Dalrorio.GetPath(DalrorioPath.QuestionData, "") & "\" & id & ".QuestionData.xml"
            If k IsNot Nothing AndAlso File.Exists(ファイル) Then k.DalrorioCloudQuestionData = DataContract非シリアル化(Of QuestionData)(ファイル)
        Next
    End Sub

    ''' <summary>Copies the source subject's content files (resources, correct files, simulations, demos, explanations, teacher's guides, completion examples) under the target subject's ID.</summary>
    Private Sub menu科目_インポート_コンテンツ_Click(sender As Object, e As EventArgs) Handles menu科目_インポート_コンテンツ.Click
        For Each id In 選択された科目ID()
            Dim 元 = インポート元科目を選択(id)
            If 元 = "" Then Continue For
            Dim items As New List(Of ImportItem)
            ' Content folders that do not exist on this machine are skipped.
            For Each 場所 In {DalrorioPath.Resource, DalrorioPath.ResourceCorrect, DalrorioPath.Simulation, DalrorioPath.Demo, DalrorioPath.Guide, DalrorioPath.Instruction, DalrorioPath.CompletionExample}
                Dim folder = Dalrorio.GetPath(場所, "")
                If Directory.Exists(folder) Then インポート科目ファイルを取得(items, folder, 元, id)
            Next
            If items.Count = 0 Then
                MsgBox("インポートするファイルがありません：" & 元)
                Continue For
            End If
            Dim dlg As New リストSelecter
            dlg.lblMsg.Text = "インポートするファイルを選択してください" & "(" & items.Count & "件)"
            dlg.listリスト.MultiSelect = True
            ' This zero-width column holds each row's index into items, which is how the selected
            ' rows are mapped back to their ImportItem below.
            dlg.listリスト.Columns.Add("番号", 0)
            dlg.listリスト.Columns.Add("フォルダ名", 100)
            dlg.listリスト.Columns.Add("インポート元", 200)
            dlg.listリスト.Columns.Add("インポート先", 200)
            For i = 0 To items.Count - 1
                dlg.listリスト.Items.Add(New ListViewItem({CStr(i), Path.GetFileName(items(i).Folder), items(i).SourceFilename, items(i).TargetFilename}))
            Next
            ' Every file starts selected, so pressing OK without changes imports them all.
            dlg.すべて選択()
            If dlg.ShowDialog() <> DialogResult.OK Then Continue For
            Dim wait As New WaitingForm("インポートしています：")
            wait.Show()
            For Each lvi As ListViewItem In dlg.listリスト.SelectedItems
                Dim item = items(CInt(lvi.Text))
                wait.msg.Text = "インポートしています：" & item.TargetFilename
                wait.Refresh()
                ' Source and target files sit in the same folder. Overwrite is True, so an
                ' existing file with the target name is replaced.
                File.Copy(Path.Combine(item.Folder, item.SourceFilename), Path.Combine(item.Folder, item.TargetFilename), True)
            Next
            wait.Close()
        Next
    End Sub
End Class
