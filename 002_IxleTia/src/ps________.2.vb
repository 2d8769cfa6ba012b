' Runs a form for editing subject templates, where each template holds its subject IDs as one
' comma-separated string. The template list shows every cached template; choosing one fills the
' name box, the right list with the template's subjects in string order, and the left list with
' every other subject from the master list. Moving subjects between the lists rebuilds the string
' from the right list and sends it to the service. Each service call retries on
' ServiceClientRunException, and the cached template array in psApp is replaced or edited so that
' rebinding shows the current data.
Imports System.Web
Imports IxleTia.psService

Partial Public Class ps科目テンプレート

    ''' <summary>
    ''' Kept as fields so each ColumnClick handler can change the sort column of the comparer its
    ''' list already uses.
    ''' </summary>
    Private lv科目テンプレートItemSorter As ListViewItemComparer
    Private lv科目左ItemSorter As ListViewItemComparer
    Private lv科目右ItemSorter As ListViewItemComparer

    Private Sub lv科目テンプレート_ビルド()

        lv科目テンプレート.Columns.Clear()
        lv科目テンプレートItemSorter = New ListViewItemComparer(0, SortOrder.Ascending, ListViewItemComparer.ComparerMode.String)
        ' Three elements, one per column, left at the enum's default value; the two subject lists
        ' get two.
        lv科目テンプレートItemSorter.ColumnModes = New ListViewItemComparer.ComparerMode(2) {}

        lv科目テンプレート.ListViewItemSorter = Me.lv科目テンプレートItemSorter

        With Me.lv科目テンプレート
            .Columns.Add("科目テンプレートID", 50, HorizontalAlignment.Left)
            .Columns.Add("科目テンプレート名", 150, HorizontalAlignment.Left)
            ' Zero width hides the comma-separated subject ID string, which the subject lists and
            ' 科目更新 read and write through SubItems(2).
            .Columns.Add("科目テンプレート文字列", 0, HorizontalAlignment.Left)
        End With
    End Sub

    Private Sub lv科目左_ビルド()

        lv科目左.Columns.Clear()
        lv科目左ItemSorter = New ListViewItemComparer(0, SortOrder.Ascending, ListViewItemComparer.ComparerMode.String)
        lv科目左ItemSorter.ColumnModes = New ListViewItemComparer.ComparerMode(1) {}

        lv科目左.ListViewItemSorter = Me.lv科目左ItemSorter

        With Me.lv科目左
            ' The ID column is hidden but still holds the ID in the item's Text, which the add,
            ' remove and string-building code read.
            .Columns.Add("科目ID", 0, HorizontalAlignment.Left)
            .Columns.Add("科目名", 200, HorizontalAlignment.Left)
        End With
    End Sub

    Private Sub lv科目右_ビルド()

        lv科目右.Columns.Clear()
        lv科目右ItemSorter = New ListViewItemComparer(0, SortOrder.Ascending, ListViewItemComparer.ComparerMode.String)
        lv科目右ItemSorter.ColumnModes = New ListViewItemComparer.ComparerMode(1) {}

        lv科目右.ListViewItemSorter = Me.lv科目右ItemSorter

        With Me.lv科目右
            .Columns.Add("科目ID", 0, HorizontalAlignment.Left)
            .Columns.Add("科目名", 200, HorizontalAlignment.Left)
        End With
    End Sub

    ''' <summary>
    ''' Refills the template list from psApp.科目テンプレートc, then refreshes the details and both subject
    ''' lists from whichever item ended up selected.
    ''' </summary>
    Private Sub lv科目テンプレート_データバインド(Optional ByVal 選択ID As Integer = -1)

        Me.lv科目テンプレート.Items.Clear()

        For Each _科目テンプレート As 科目テンプレート In psApp.科目テンプレートc
            Dim listviewitem As ListViewItem = New ListViewItem(_科目テンプレート.科目テンプレートID)
            listviewitem.UseItemStyleForSubItems = True

            ' Only an item whose ID equals 選択ID is selected; with the default -1, nothing is
            ' selected unless a template has that ID, which leaves the details empty and both
            ' subject lists cleared.
            If CDbl(listviewitem.Text) = 選択ID Then
                listviewitem.Selected = True
            End If

            Dim listviewsubitem As ListViewItem.ListViewSubItem = New ListViewItem.ListViewSubItem(listviewitem, _科目テンプレート.科目テンプレート名)
            listviewitem.SubItems.Add(listviewsubitem)
            listviewsubitem = New ListViewItem.ListViewSubItem(listviewitem, _科目テンプレート.科目テンプレート文字列)
            listviewitem.SubItems.Add(listviewsubitem)

            'ListViewにセット
            Me.lv科目テンプレート.Items.Add(listviewitem)
        Next

        科目テンプレート詳細_データバインド()
        lv科目左_データバインド()
        lv科目右_データバインド()

    End Sub

    ''' <summary>
    ''' Finds the selected template by its numeric ID in the cache rather than reading the row, and
    ''' clears both boxes when nothing is selected.
    ''' </summary>
    Private Sub 科目テンプレート詳細_データバインド()

        If Me.lv科目テンプレート.SelectedItems.Count = 0 Then
            Me.txt科目テンプレートID.Text = ""
            Me.txt科目テンプレート名.Text = ""
        Else

            For Each _科目テンプレート As 科目テンプレート In psApp.科目テンプレートc
                If _科目テンプレート.科目テンプレートID = CDbl(lv科目テンプレート.SelectedItems(0).Text) Then
                    Me.txt科目テンプレートID.Text = _科目テンプレート.科目テンプレートID
                    Me.txt科目テンプレート名.Text = _科目テンプレート.科目テンプレート名
                    Exit For
                End If
            Next
        End If

    End Sub

    Private Sub lv科目左_データバインド()

        Me.lv科目左.Items.Clear()

        ' With no template selected, the left list stays empty, matching the right list.
        If lv科目テンプレート.SelectedItems.Count = 0 Then Exit Sub

        ' The left list is the complement of the right list: every master subject whose ID is not
        ' a token of the selected template's string.
        For Each _科目マスター As 科目マスター In Dalrorio.科目マスターc.ToArray
            If 科目テンプレート文字列に含まれるか(lv科目テンプレート.SelectedItems(0).SubItems(2).Text, _科目マスター.科目ID) = False Then

                Dim listviewitem As ListViewItem = New ListViewItem(_科目マスター.科目ID)
                listviewitem.UseItemStyleForSubItems = True
                Dim listviewsubitem As ListViewItem.ListViewSubItem = New ListViewItem.ListViewSubItem(listviewitem, _科目マスター.科目名)
                listviewitem.SubItems.Add(listviewsubitem)
                'ListViewにセット
                Me.lv科目左.Items.Add(listviewitem)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Matches whole tokens, not substrings: for "3,12" and ID "1" the tokens "3" and "12" both
    ''' differ, so the result is False; an empty string returns False at once.
    ''' </summary>
    Private Function 科目テンプレート文字列に含まれるか(ByVal 科目テンプレート文字列 As String, ByVal 科目ID As String) As Boolean

        If 科目テンプレート文字列 = "" Then Return False

        Dim ary As String() = 科目テンプレート文字列.Split(","c)

        For Each 科目 As String In ary
            If 科目 = 科目ID Then
                Return True
            End If
        Next

        Return False

    End Function

    Private Sub lv科目右_データバインド()

        Me.lv科目右.Items.Clear()
        If lv科目テンプレート.SelectedItems.Count = 0 Then Exit Sub

        ' Empty tokens are skipped below, so an empty string gives an empty list and a string such
        ' as "5,,7" gives two items; the order follows the string.
        Dim ary() As String = lv科目テンプレート.SelectedItems(0).SubItems(2).Text.Split(CType(",", Char))

        For Each 科目ID As String In ary
            If 科目ID <> "" Then
                Dim listviewitem As ListViewItem = New ListViewItem(科目ID)

                listviewitem.UseItemStyleForSubItems = True
                ' The name is looked up in the master list by the token's ID.
                Dim listviewsubitem As ListViewItem.ListViewSubItem = New ListViewItem.ListViewSubItem(listviewitem, Dalrorio.科目マスターc.ToArray.Where(Function(x) x.科目ID = 科目ID).FirstOrDefault.科目名)
                listviewitem.SubItems.Add(listviewsubitem)
                'ListViewにセット
                Me.lv科目右.Items.Add(listviewitem)

            End If
        Next

    End Sub

    Private Sub lv科目テンプレート_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles lv科目テンプレート.ColumnClick
        ' Sorts by the clicked column with the comparer built in lv科目テンプレート_ビルド; only the column
        ' is changed here.
        Me.lv科目テンプレートItemSorter.Column = e.Column
        Me.lv科目テンプレート.Sort()
    End Sub

    Private Sub lv科目テンプレート_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lv科目テンプレート.SelectedIndexChanged
        科目テンプレート詳細_データバインド()
        lv科目左_データバインド()
        lv科目右_データバインド()
    End Sub

    Private Sub lv科目左_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles lv科目左.ColumnClick
        Me.lv科目左ItemSorter.Column = e.Column
        Me.lv科目左.Sort()
    End Sub

    Private Sub lv科目右_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles lv科目右.ColumnClick
        Me.lv科目右ItemSorter.Column = e.Column
        Me.lv科目右.Sort()
    End Sub

    ''' <summary>
    ''' Joins the right list's IDs with commas in the order they are displayed, so items 5, 12 and 7
    ''' give "5,12,7"; an empty list gives "".
    ''' </summary>
    Private Function 科目テンプレート文字列取得() As String

        Dim 科目テンプレート文字列 As String = ""

        For Each lsi As ListViewItem In Me.lv科目右.Items
            If 科目テンプレート文字列 <> "" Then
                科目テンプレート文字列 &= ","
            End If
            科目テンプレート文字列 &= lsi.Text
        Next

        Return 科目テンプレート文字列

    End Function

    Private Sub btn閉じる_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn閉じる.Click
        Me.Close()
    End Sub

    Private Async Sub psStスクール_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = Dalrorio.DalrorioIcon

        DalrorioSettings.AllControls設定(Me, New Control() {Me.txt科目テンプレート名}, False)

        '-----------------------------------------------------

        Dim service As New ServiceClientRun
        ' Success reaches Exit Do; a ServiceClientRunException reruns the whole Try body, and any
        ' other exception is rethrown out of the handler.
        Do

            Try

                psApp.科目テンプレートc = Await service.RunFuncAsync(Of 科目テンプレート())(AddressOf psApp.Service.GetSubjectTemplatesAsync, "科目テンプレートを取得しています")

            Catch ex As ServiceClientRunException
                Continue Do

            Catch ex As Exception
                Throw ex
            End Try
            Exit Do
        Loop

        ' The columns and sorters are built only after the templates arrive, and binding comes
        ' after building.
        lv科目テンプレート_ビルド()
        lv科目左_ビルド()
        lv科目右_ビルド()

        lv科目テンプレート_データバインド()

    End Sub

    Private Async Sub btn新規_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn新規.Click

        '科目テンプレート登録
        Dim _科目テンプレート As New 科目テンプレート
        ' A new template is sent with a fixed placeholder name, which the user then edits through
        ' the name box and the update button.
        _科目テンプレート.科目テンプレート名 = "科目テンプレート名"

        Dim _service As New ServiceClientRun
        Do
            Try

                Await _service.RunSub1Async(AddressOf psApp.Service.AddSubjectTemplateAsync,
                                            _科目テンプレート,
                                            "科目テンプレートを登録しています")

                ' The list is fetched again after the add, so the new template appears once the
                ' list is rebound, with nothing selected.
                psApp.科目テンプレートc = Await _service.RunFuncAsync(Of 科目テンプレート())(AddressOf psApp.Service.GetSubjectTemplatesAsync, "科目テンプレートを取得しています")

            Catch ex As ServiceClientRunException
                Continue Do

            Catch ex As Exception
                Throw ex
            End Try
            Exit Do
        Loop

        lv科目テンプレート_データバインド()

    End Sub

    Private Async Sub btn削除_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn削除.Click, menu削除.Click

        If Me.lv科目テンプレート.SelectedItems.Count = 0 Then
            MsgBox("削除する科目テンプレートを選択してください", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Every selected template ID is collected, so a multi-selection deletes all of them in one
        ' call.
        Dim ids(Me.lv科目テンプレート.SelectedItems.Count - 1) As String
        For i = 0 To Me.lv科目テンプレート.SelectedItems.Count - 1
            ids(i) = Me.lv科目テンプレート.SelectedItems(i).Text
        Next

        Dim _service As New ServiceClientRun

        Do
            Try

                ' The delete and the reload share one Try, so a retry reruns both calls.
                Await _service.RunSub1Async(AddressOf psApp.Service.DeleteSubjectTemplatesAsync,
                                            ids,
                                            "科目テンプレートを削除しています")


                psApp.科目テンプレートc = Await _service.RunFuncAsync(Of 科目テンプレート())(AddressOf psApp.Service.GetSubjectTemplatesAsync, "科目テンプレートを取得しています")

            Catch ex As ServiceClientRunException
                Continue Do

            Catch ex As Exception
                Throw ex
            End Try
            Exit Do
        Loop

        lv科目テンプレート_データバインド()

    End Sub

    Private Async Sub btn更新_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn更新.Click

        If Me.lv科目テンプレート.SelectedItems.Count = 0 Then Exit Sub

        ' Edits the cached object in place, so the rebind below shows the new name without
        ' fetching the list again.
        Dim _科目テンプレート As 科目テンプレート = psApp.科目テンプレートc.Where(Function(x) x.科目テンプレートID = CDbl(Me.lv科目テンプレート.SelectedItems(0).Text)).FirstOrDefault
        _科目テンプレート.科目テンプレート名 = Me.txt科目テンプレート名.Text

        Dim service As New ServiceClientRun
        Do

            Try

                Await service.RunSub1Async(AddressOf psApp.Service.UpdateSubjectTemplateAsync,
                                           _科目テンプレート,
                                           "科目テンプレートを更新しています")

            Catch ex As ServiceClientRunException
                Continue Do

            Catch ex As Exception
                Throw ex
            End Try
            Exit Do
        Loop

        ' The selected ID is read before the rebind clears the items, so the same template is
        ' selected again afterwards.
        lv科目テンプレート_データバインド(CInt(Me.lv科目テンプレート.SelectedItems(0).Text))

    End Sub


    ''' <summary>
    ''' Saves the right list's IDs as the selected template's string; callers move the list items
    ''' first and then call this.
    ''' </summary>
    Private Async Function 科目更新() As Task

        Dim _科目テンプレート As 科目テンプレート = psApp.科目テンプレートc.Where(Function(x) x.科目テンプレートID = CDbl(Me.lv科目テンプレート.SelectedItems(0).Text)).FirstOrDefault
        Dim 科目ID As String = 科目テンプレート文字列取得()
        ' The length counts the commas: 40 four-character IDs give 40×4 + 39 = 199 characters and
        ' pass, while 41 give 204 and fail.
        If 科目ID.Length > 200 Then
            MsgBox("追加科目が超過しています。最大200文字です。(" & 科目ID.Length & "文字)")
            ' The hidden column still holds the previous string, so rebinding both lists undoes
            ' the move the caller just made.
            lv科目左_データバインド()
            lv科目右_データバインド()
            Exit Function

        End If

        ' Both the cache and the hidden column are updated, so later rebinds of the subject lists
        ' match what is sent to the service.
        _科目テンプレート.科目テンプレート文字列 = 科目ID
        Me.lv科目テンプレート.SelectedItems(0).SubItems(2).Text = 科目ID

        Dim service As New ServiceClientRun
        Do

            Try

                Await service.RunSub1Async(AddressOf psApp.Service.UpdateSubjectTemplateAsync,
                                           _科目テンプレート,
                                           "科目テンプレートを更新しています")


            Catch ex As ServiceClientRunException
                Continue Do

            Catch ex As Exception
                Throw ex
            End Try
            Exit Do
        Loop

    End Function

    Private Async Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click, lv科目左.DoubleClick

        If Me.lv科目左.SelectedItems.Count = 0 Then Exit Sub

        ' Holds the master records of the subjects already in the template, which serve as the
        ' basis for the Office check.
        Dim 科目右OfficeVersionList = New List(Of 科目マスター)

        For Each _lv科目右 As ListViewItem In Me.lv科目右.Items
            科目右OfficeVersionList.Add(Dalrorio.科目マスターc.ToArray.Where(Function(x) x.科目ID = _lv科目右.Text).FirstOrDefault)
        Next

        ' Each accepted subject is added to the list before the next one is checked, so selected
        ' subjects are checked against each other as well; one failure aborts before any item
        ' moves.
        For Each _lv科目左 As ListViewItem In Me.lv科目左.SelectedItems
            If psApp.OfficeVersion追加可能チェック(科目右OfficeVersionList.ToArray, Dalrorio.科目マスターc.ToArray.Where(Function(x) x.科目ID = _lv科目左.Text).FirstOrDefault.OfficeVersion) = False Then
                MsgBox("複数のOfficeが混在することはできません")
                Exit Sub
            End If
            科目右OfficeVersionList.Add(Dalrorio.科目マスターc.ToArray.Where(Function(x) x.科目ID = _lv科目左.Text).FirstOrDefault)
        Next

        ' Moving happens only after every selected subject has passed, and each new item is
        ' appended to the end of the right list.
        For Each _lv科目左 As ListViewItem In Me.lv科目左.SelectedItems
            Dim listviewitem As ListViewItem = New ListViewItem(_lv科目左.Text)
            listviewitem.UseItemStyleForSubItems = True
            Dim listviewsubitem As ListViewItem.ListViewSubItem = New ListViewItem.ListViewSubItem(listviewitem, _lv科目左.SubItems(1).Text)
            listviewitem.SubItems.Add(listviewsubitem)
            Me.lv科目右.Items.Add(listviewitem)
            _lv科目左.Remove()
        Next

        Await 科目更新()

    End Sub

    ''' <summary>
    ''' Removing subjects runs no Office check; they are appended to the end of the left list and
    ''' the template string is saved again.
    ''' </summary>
    Private Async Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click, lv科目右.DoubleClick

        If Me.lv科目右.SelectedItems.Count = 0 Then Exit Sub

        For Each _lv科目右 As ListViewItem In Me.lv科目右.SelectedItems
            Dim listviewitem As ListViewItem = New ListViewItem(_lv科目右.Text)
            listviewitem.UseItemStyleForSubItems = True
            Dim listviewsubitem As ListViewItem.ListViewSubItem = New ListViewItem.ListViewSubItem(listviewitem, _lv科目右.SubItems(1).Text)
            listviewitem.SubItems.Add(listviewsubitem)
            Me.lv科目左.Items.Add(listviewitem)
            _lv科目右.Remove()
        Next

        Await 科目更新()

    End Sub

End Class
