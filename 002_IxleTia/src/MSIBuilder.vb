''' <summary>
''' A form that reads, updates and deletes entries in an MSI file's tables through CommonCode
''' helpers, and remembers each text box in the current user's registry. Each command string is
''' split on "?" into a table name and a where item, plus a comma-separated field list for updates.
''' Commands can be queued in a list view, which is saved to an XML file by DataContract
''' serialization and reloaded when the form loads. The text before the first dot of an item
''' ("Update" or "Delete") chooses the handler that runs it, and every add, remove or edit of the
''' list rewrites the file at once.
''' </summary>
Public Class MSIBuilder

#Region "フォームのイベント"

    Private Sub MSIBuilder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Icon = DalrorioIcon

        ' Each text box is restored from its own registry value, empty if none is stored, and the
        ' click handlers below write the same value names back.
        txtMSI.Text = GetRegistry(サブキー区分.CurrentUser_Staff, "MSIBuilderMSI", "")
        txtGet.Text = GetRegistry(サブキー区分.CurrentUser_Staff, "MSIBuilderGet", "")
        txtUpdate.Text = GetRegistry(サブキー区分.CurrentUser_Staff, "MSIBuilderUpdate", "")
        txtDelete.Text = GetRegistry(サブキー区分.CurrentUser_Staff, "MSIBuilderDelete", "")

        Me.txtMSI.Focus()
        Me.txtMSI.Select(0, 0)

        ' The queued list comes only from the saved XML file, not from the registry values above.
        MSIBuilderOpen()

    End Sub

    Private Sub btnMSI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMSI.Click

        Dim dialog As New System.Windows.Forms.OpenFileDialog()

        dialog.Filter = "MSIファイル (*.msi)|*.msi|すべてのファイル (*.*)|*.*"
        dialog.FilterIndex = 0

        ' The initial directory gets the whole path from the text box, and FileName is preset from
        ' the stored value, so the last chosen file is offered again.
        dialog.InitialDirectory = txtMSI.Text
        dialog.FileName = GetRegistry(サブキー区分.CurrentUser_Staff, "MSIBuilderMSI", "")

        dialog.Multiselect = False

        ' Cancelling leaves both the text box and the stored value unchanged.
        If dialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        Me.txtMSI.Text = dialog.FileName

        SetRegistry(サブキー区分.CurrentUser_Staff, "MSIBuilderMSI", dialog.FileName)

    End Sub

    Private Sub btnGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGet.Click

        If System.IO.File.Exists(txtMSI.Text) = False Then
            MsgBox("MSIが見つかりません")
            Exit Sub
        End If

        ' The command is stored before it is parsed, so even a malformed entry is remembered for
        ' next time.
        SetRegistry(サブキー区分.CurrentUser_Staff, "MSIBuilderGet", txtGet.Text)

        Try
            ' The expected form is "Table?Where": "A?B" gives ss(0)="A" and ss(1)="B". Text with
            ' no "?" makes ss(1) throw, and the Catch shows that as a message.
            Dim ss As String() = txtGet.Text.Split("?"c)

            Dim Value As String = CommonCode.MSIGet(txtMSI.Text, ss(0), ss(1))
            ' The value appears in an InputBox so it can be selected and copied, and whatever the
            ' box returns is ignored.
            InputBox("値は次の通りです", "", Value)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        If System.IO.File.Exists(txtMSI.Text) = False Then
            MsgBox("MSIが見つかりません")
            Exit Sub
        End If

        SetRegistry(サブキー区分.CurrentUser_Staff, "MSIBuilderUpdate", txtUpdate.Text)

        更新処理(txtUpdate.Text)

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        If System.IO.File.Exists(txtMSI.Text) = False Then
            MsgBox("MSIが見つかりません")
            Exit Sub
        End If

        SetRegistry(サブキー区分.CurrentUser_Staff, "MSIBuilderDelete", txtDelete.Text)

        削除処理(txtDelete.Text)

    End Sub

    ''' <summary>
    ''' Runs one update of the form "Table?Where?Field1,Field2": "T?W?a,b" passes table T, where
    ''' item W and fields {a, b}. With fewer than three parts the indexing throws and the error is
    ''' shown below. Both the Update button and queued items call this.
    ''' </summary>
    Private Sub 更新処理(ByVal ArgsString As String)

        Try

            Dim ss As String() = ArgsString.Split("?"c)

            Dim TableName As String = ss(0)
            Dim WhereItem As String = ss(1)
            Dim FieldNameArray As String() = ss(2).Split(","c)

            CommonCode.MSIUpdate(txtMSI.Text, TableName, WhereItem, FieldNameArray)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Runs one delete of the form "Table?Where"; anything after a second "?" is ignored.
    ''' </summary>
    Private Sub 削除処理(ByVal ArgsString As String)

        Try

            Dim ss As String() = ArgsString.Split("?"c)

            Dim StrTableName As String = ss(0)
            Dim WhereItem As String = ss(1)

            CommonCode.MSIDelete(txtMSI.Text, StrTableName, WhereItem)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub btn開く_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn開く.Click

        Try
            ' Opens the folder that holds the MSI path, and any error from an empty or invalid
            ' path is shown instead.
            Dim strExePath As String = System.IO.Path.GetDirectoryName(Me.txtMSI.Text)

            Call System.Diagnostics.Process.Start(strExePath)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Both add buttons share this handler. The item text is "Update." or "Delete." followed by the
    ''' current date and time, and the run handlers later read the part before the first dot.
    ''' </summary>
    Private Sub btnAdd追加_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate追加.Click, btnDlete追加.Click

        Dim lvi As New ListViewItem

        Select Case sender.Name
            Case "btnUpdate追加"
                lvi.Text = "Update." & Now()
                lvi.SubItems.Add(txtUpdate.Text)
            Case "btnDlete追加"
                lvi.Text = "Delete." & Now()
                lvi.SubItems.Add(txtDelete.Text)
            Case Else
        End Select

        lvMSIBuilder.Items.Add(lvi)

        MSIBuilderSave()

    End Sub

    ''' <summary>
    ''' The dictionary is rebuilt in list order and overwrites the XML file. Renamed keys are
    ''' written back to the item texts, so the list and the file agree.
    ''' </summary>
    Private Sub MSIBuilderSave()

        Dim dic As New Dictionary(Of String, String)

        For Each li As ListViewItem In lvMSIBuilder.Items
            ' Item texts are the dictionary keys, so a repeated text gets a suffix to keep each
            ' key unique.
            Dim strKey As String = li.Text
            Do While dic.ContainsKey(strKey)
                strKey &= "_"
            Loop
            li.Text = strKey
            dic.Add(strKey, li.SubItems(1).Text)
        Next

        CommonCode.DataContractシリアル化(dic, GetPath(DalrorioPath.MSIBuilderItems_xml, ""))

    End Sub

    Private Sub MSIBuilderOpen()

        Dim strpath As String = GetPath(DalrorioPath.MSIBuilderItems_xml, "")
        If System.IO.File.Exists(strpath) = False Then Exit Sub

        ' Items are appended without clearing the list, so loading relies on being done only once,
        ' when the form opens.
        Dim dic As Dictionary(Of String, String) = CommonCode.DataContract非シリアル化(Of Dictionary(Of String, String))(strpath)

        For Each kvp As KeyValuePair(Of String, String) In dic
            Dim lvi As New ListViewItem(kvp.Key)
            lvi.SubItems.Add(kvp.Value)
            lvMSIBuilder.Items.Add(lvi)
        Next

    End Sub

    Private Sub btn実行_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn実行.Click

        If lvMSIBuilder.SelectedItems.Count = 0 Then
            MsgBox("実行する処理を選択してください")
            Exit Sub
        End If

        ' Selected items run in list order. Each handler catches its own errors, so a failure
        ' shows a message and the loop goes on.
        For Each lvi As ListViewItem In lvMSIBuilder.SelectedItems

            ' Only the text before the first dot counts, so an added "_" suffix does not change
            ' the choice: "Delete.<time>_" still gives "Delete".
            Dim strkey As String = lvi.Text.Split("."c)(0)

            Select Case strkey
                Case "Update"
                    更新処理(lvi.SubItems(1).Text)
                Case "Delete"
                    削除処理(lvi.SubItems(1).Text)
                Case Else
            End Select

        Next

    End Sub

    Private Sub btn削除_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn削除.Click

        If lvMSIBuilder.SelectedItems.Count = 0 Then
            MsgBox("実行する処理を選択してください")
            Exit Sub
        End If

        ' Removal runs backwards because each removal shrinks SelectedItems, and going forwards
        ' would skip items or run past the end.
        For lp As Integer = lvMSIBuilder.SelectedItems.Count - 1 To 0 Step -1

            lvMSIBuilder.Items.RemoveAt(lvMSIBuilder.SelectedItems(lp).Index)
        Next

        MSIBuilderSave()

    End Sub

    Private Sub btn編集_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn編集.Click

        If lvMSIBuilder.SelectedItems.Count = 0 Then
            MsgBox("実行する処理を選択してください")
            Exit Sub
        End If

        Dim strResult As String = InputBox(
            "編集してください",
            "",
            lvMSIBuilder.SelectedItems(0).SubItems(1).Text)

        ' Cancelling the InputBox returns an empty string, so cancelling and clearing the text
        ' both leave the item as it was. Only the first selected item is edited.
        If strResult = "" Then Exit Sub

        lvMSIBuilder.SelectedItems(0).SubItems(1).Text = strResult

        MSIBuilderSave()

    End Sub

    Private Sub btnすべて実行_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnすべて実行.Click

        ' Every item runs from top to bottom, whatever is selected.
        For Each lvi As ListViewItem In lvMSIBuilder.Items

            Dim strkey As String = lvi.Text.Split("."c)(0)

            Select Case strkey
                Case "Update"
                    更新処理(lvi.SubItems(1).Text)
                Case "Delete"
                    削除処理(lvi.SubItems(1).Text)
                Case Else
            End Select

        Next

    End Sub

#End Region

End Class
