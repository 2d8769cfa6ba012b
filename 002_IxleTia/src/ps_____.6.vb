''' <summary>
''' A Windows Forms window that lists error log records fetched from a service, shows the full
''' fields of the selected record in text boxes, and lets the user sort by column, delete the
''' selected or all records, or add a test record. On load it builds the columns and sorter first,
''' then fills the list asynchronously into the shared ErrorLogs array. Selection changes refill the
''' detail boxes from that data using the hidden key columns. Every change sent to the service ends
''' with a full reload of the list rather than an edit of the existing items.
''' </summary>
Public Class psエラーログ

    ''' <summary>
    ''' Comparer kept as a field so that column clicks can change its sort column and re-sort the
    ''' list.
    ''' </summary>
    Private lvエラーログItemSorter As ListViewItemComparer

    ''' <summary>
    ''' Columns and the sorter are built before binding, so items are sorted and laid out as soon as
    ''' they are added.
    ''' </summary>
    Private Sub psStスクール_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'テンプレートの設定
        Me.Icon = Dalrorio.DalrorioIcon
        AllControls設定(Me, Nothing, False)

        lvエラーログ_ビルド()
        lvエラーログ_データバインド(-1)

    End Sub

    Private Sub lvエラーログ_ビルド()
        lvエラーログ.Columns.Clear()

        ' Starts sorted on column 2 (ErrorTime), newest first. ColumnModes gives one comparison
        ' mode per column index 0 to 3.
        lvエラーログItemSorter = New ListViewItemComparer(2, SortOrder.Descending, ListViewItemComparer.ComparerMode.DateTime)
        lvエラーログItemSorter.ColumnModes = {ListViewItemComparer.ComparerMode.String, _
                                               ListViewItemComparer.ComparerMode.String, _
                                               ListViewItemComparer.ComparerMode.DateTime, _
                                               ListViewItemComparer.ComparerMode.String}

        lvエラーログ.ListViewItemSorter = lvエラーログItemSorter

        '列の追加
        lvエラーログ.Columns.Add("PartitionKey", 0, HorizontalAlignment.Left)
        ' PartitionKey and RowKey get width 0, so they stay hidden but remain as item text and
        ' subitem 1, which the detail lookup and the deletes read.
        lvエラーログ.Columns.Add("RowKey", 0, HorizontalAlignment.Left)
        lvエラーログ.Columns.Add("ErrorTime", 100, HorizontalAlignment.Left)
        lvエラーログ.Columns.Add("Message", 200, HorizontalAlignment.Left)

    End Sub

    Private Sub エラーログ詳細_データバインド()
        ' Runs both when the selection is cleared and after every reload, so the boxes never show
        ' a record that is no longer selected.
        If lvエラーログ.SelectedItems.Count = 0 Then
            txtPartitionKey.Text = ""
            txtRowKey.Text = ""
            txtErrorTime.Text = ""
            txtMessage.Text = ""
            txtInnerException.Text = ""
            txtSource.Text = ""
            txtStackTrace.Text = ""
            txtTargetSite.Text = ""
        Else
            Dim E As psService.ErrorLogData

            ' Only the first selected item is shown, looked up by its PartitionKey (the item text)
            ' and its RowKey (subitem 1).
            E = FindErrorLog(lvエラーログ.SelectedItems(0).Text, lvエラーログ.SelectedItems(0).SubItems(1).Text)

            txtPartitionKey.Text = E.PartitionKey
            txtRowKey.Text = E.RowKey
            ' ErrorTime is displayed in local time; the test record below stores it from
            ' DateTime.UtcNow.
            txtErrorTime.Text = CStr(E.ErrorTime.ToLocalTime)
            txtMessage.Text = E.Message
            txtInnerException.Text = E.InnerException
            txtSource.Text = E.Source
            txtStackTrace.Text = E.StackTrace
            txtTargetSite.Text = E.TargetSite
        End If

    End Sub


    Private Sub lv科目_ColumnClick(sender As System.Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles lvエラーログ.ColumnClick
        ' Only the sort column changes here; the order set in the comparer is left as it is.
        lvエラーログItemSorter.Column = e.Column
        lvエラーログ.Sort()

    End Sub

    Private Sub lv科目_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lvエラーログ.SelectedIndexChanged
        エラーログ詳細_データバインド()
    End Sub

    Private Sub btn閉じる_Click_1(sender As System.Object, e As System.EventArgs) Handles btn閉じる.Click
        Me.Close()
    End Sub

    Private Sub btnテストデータ_Click(sender As System.Object, e As System.EventArgs) Handles btnツール.Click
        ' A Y offset of minus the menu height opens the menu above the button, with its bottom
        ' edge at the button's top-left corner.
        Contextツール.Show(btnツール, New Point(0, -Contextツール.Height))

        '2回コールしないとポップアップした位置が上にずれる
        Contextツール.Show(btnツール, New Point(0, -Contextツール.Height))

    End Sub

    ''' <summary>
    ''' The default SelectedIndex of -1 never equals the counter, which starts at 0, so no row is
    ''' preselected.
    ''' </summary>
    Private Async Sub lvエラーログ_データバインド(Optional ByVal SelectedIndex As Integer = -1)
        Dim I As Integer
        Dim liview As ListViewItem
        Dim litem As ListViewItem.ListViewSubItem

        I = 0
        lvエラーログ.Items.Clear()

        Dim C As New ServiceClientRun
        Try
            ' A ServiceClientRunException is caught without action, and execution goes on with
            ' whatever ErrorLogs already holds.
            ErrorLogs = Await C.RunFuncAsync(Of psService.ErrorLogData())(AddressOf psApp.Service.GetErrorLogsAsync, "")

        Catch odx As ServiceClientRunException

        Catch ex As Exception
            Throw ex
        End Try

        ' Shows the record count as "件数：N件".
        Me.lbl件数.Text = "件数：" + CStr(ErrorLogs.Length) + "件"

        For Each eル As psService.ErrorLogData In ErrorLogs
            liview = New ListViewItem(eル.PartitionKey)
            liview.UseItemStyleForSubItems = True

            ' SelectedIndex is matched against the position in ErrorLogs, not against the sorted
            ' display order.
            If I = SelectedIndex Then liview.Selected = True
            litem = New ListViewItem.ListViewSubItem(liview, eル.RowKey)
            liview.SubItems.Add(litem)
            litem = New ListViewItem.ListViewSubItem(liview, CStr(eル.ErrorTime.ToLocalTime))
            liview.SubItems.Add(litem)
            litem = New ListViewItem.ListViewSubItem(liview, eル.Message)
            liview.SubItems.Add(litem)

            Me.lvエラーログ.Items.Add(liview)
            I = I + 1
        Next

        エラーログ詳細_データバインド()

    End Sub

    Private Async Sub btn削除_Click(sender As System.Object, e As System.EventArgs) Handles btn削除.Click, menu削除.Click
        Dim Keys() As String
        Dim I As Integer

        If lvエラーログ.SelectedItems.Count = 0 Then
            MsgBox("削除するエラーログを選択してください", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Only the RowKeys (subitem 1) of the selected rows are sent for deletion; the partition
        ' keys are not.
        ReDim Keys(lvエラーログ.SelectedItems.Count - 1)
        For I = 0 To Keys.Length - 1
            Keys(I) = lvエラーログ.SelectedItems(I).SubItems(1).Text
        Next

        Dim C As New ServiceClientRun
        Try
            Await C.RunSub1Async(Of String())(AddressOf psApp.Service.DeleteErrorLogsAsync, Keys, "")

        Catch odx As ServiceClientRunException

        Catch ex As Exception
            Throw ex
        End Try

        ' The list is fetched again instead of removing the deleted items locally, so it reflects
        ' what the service actually holds.
        lvエラーログ_データバインド()

    End Sub

    Private Async Sub menuテストデータ追加_Click(sender As System.Object, e As System.EventArgs) Handles menuテストデータ追加.Click
        Dim EL As New psService.ErrorLogData

        ' PartitionKey and RowKey are left unset on this test record.
        EL.ErrorTime = DateTime.UtcNow
        EL.Message = "Test"
        EL.InnerException = "Test"
        EL.Source = "Test"
        EL.StackTrace = "Test"
        EL.TargetSite = "Test"

        Dim C As New ServiceClientRun
        Try
            Await C.RunSub1Async(Of psService.ErrorLogData)(AddressOf psApp.Service.AddErrorLogAsync, EL, "")

        Catch odx As ServiceClientRunException

        Catch ex As Exception
            Throw ex
        End Try

        lvエラーログ_データバインド()

    End Sub

    Private Async Sub menuすべて削除_Click(sender As System.Object, e As System.EventArgs) Handles menuすべて削除.Click
        Dim Keys() As String
        Dim U As ServiceClientRunUnits(Of String)
        Dim I As Integer

        ' With no rows loaded, a message is shown and nothing is sent to the service.
        If lvエラーログ.Items.Count = 0 Then
            MsgBox("削除するエラーがありません", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The keys are taken from the rows now displayed, not read fresh from the service.
        ReDim Keys(lvエラーログ.Items.Count - 1)
        For I = 0 To Keys.Length - 1
            Keys(I) = lvエラーログ.Items(I).SubItems(1).Text
        Next

        ' The RowKeys and the number 50 are handed to ServiceClientRunUnits, which splits them
        ' into units.
        U = New ServiceClientRunUnits(Of String)(Keys, 50)

        ' Each entry of U.Units is sent in its own awaited call, selected by index I. An exception
        ' other than ServiceClientRunException is rethrown and stops the loop.
        For I = 0 To U.Units.Length - 1
            Try
                Await U.RunUnitsAsync(AddressOf psApp.Service.DeleteErrorLogsAsync, I, "エラーログを削除しています")

            Catch odx As ServiceClientRunException

            Catch ex As Exception
                Throw ex
            End Try
        Next

        lvエラーログ_データバインド()

    End Sub

End Class
