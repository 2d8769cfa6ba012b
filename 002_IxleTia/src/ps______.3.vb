''' <summary>
''' Lets the user edit which subjects belong to the current school by moving them between two list
''' views: the left list holds master subjects the school lacks, and the right list holds the
''' school's own subjects. Load fills the template combo from the product master, sets up columns
''' and sorters, then binds both lists. Each add, remove or template add first changes the lists,
''' then calls 更新, which saves the right list's IDs back to the school through the service. Both add
''' paths check Office version compatibility against the whole prospective right set before any item
''' moves.
''' </summary>
Public Class psスクール科目

    Dim lv科目テンプレートItemSorter As ListViewItemComparer
    ''' <summary>
    ''' These sorters are kept as fields so the ColumnClick handlers can change the sort column of
    ''' the comparer already attached to each list.
    ''' </summary>
    Dim lv科目左ItemSorter As ListViewItemComparer
    Dim lv科目右ItemSorter As ListViewItemComparer

    Private Sub psスクール科目_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = DalrorioIcon
        DalrorioSettings.AllControls設定(Me, Nothing, False)

        txtスクールID.Text = psApp.スクール.スクールID
        txtスクール名.Text = psApp.スクール.スクール名

        cmb科目テンプレート_ビルド()

        スクール科目_ビルド()
        スクール科目_データバインド()

    End Sub


    Private Sub cmb科目テンプレート_ビルド()

        Dim go_ As 製品マスター
        Dim so_ As SubjectTemp
        ' Each product becomes one template entry, and its 科目文字列 is the comma-separated list of
        ' subject IDs that the template add button reads.
        For Each go_ In Dalrorio.製品マスターc
            so_ = New SubjectTemp
            so_.科目テンプレートID = go_.製品ID
            so_.科目テンプレート名 = go_.製品名
            so_.科目テンプレート文字列 = go_.科目文字列
            cmb科目テンプレート.Items.Add(so_)
        Next
        ' Selecting the first entry means SelectedItem is set whenever the combo has items, so the
        ' template add button only finds Nothing when the combo is empty.
        If cmb科目テンプレート.Items.Count <> 0 Then
            cmb科目テンプレート.SelectedIndex = 0
        End If


    End Sub

    Private Sub スクール科目_ビルド()



        lv科目左_ビルド()
        lv科目右_ビルド()

    End Sub

    Private Sub lv科目左_ビルド()
        lv科目左.Columns.Clear()

        ' Sorting starts on column 0, the subject ID, ascending, as strings.
        lv科目左ItemSorter = New ListViewItemComparer(0, SortOrder.Ascending, ListViewItemComparer.ComparerMode.String)
        ' ComparerMode(1) {} makes a two-element array, one mode slot per column added below.
        lv科目左ItemSorter.ColumnModes = New ListViewItemComparer.ComparerMode(1) {}
        lv科目左.ListViewItemSorter = lv科目左ItemSorter

        ' A width of 0 hides the ID column, but the ID stays as the item Text that every lookup
        ' and 更新 read.
        lv科目左.Columns.Add("科目ID", 0, HorizontalAlignment.Left)
        lv科目左.Columns.Add("科目名", 200, HorizontalAlignment.Left)
    End Sub

    Private Sub lv科目右_ビルド()
        lv科目右.Columns.Clear()

        lv科目右ItemSorter = New ListViewItemComparer(0, SortOrder.Ascending, ListViewItemComparer.ComparerMode.String)
        lv科目右ItemSorter.ColumnModes = New ListViewItemComparer.ComparerMode(1) {}
        lv科目右.ListViewItemSorter = lv科目右ItemSorter

        lv科目右.Columns.Add("科目ID", 0, HorizontalAlignment.Left)
        lv科目右.Columns.Add("科目名", 200, HorizontalAlignment.Left)


    End Sub

    Private Sub スクール科目_データバインド()
        lv科目左_データバインド()
        lv科目右_データバインド()

    End Sub

    Private Sub lv科目左_データバインド()

        lv科目左.Items.Clear()
        Dim so_ As 科目マスター

        ' The left list is the master subjects minus those already in psApp.スクール科目c, so no subject
        ' appears in both lists at load.
        For Each so_ In Dalrorio.科目マスターc
            If スクール科目に含まれるか(so_.科目ID) = True Then Continue For

            Dim lvtitem20 As New ListViewItem(so_.科目ID)
            lvtitem20.UseItemStyleForSubItems = True
            Dim subi21 As New ListViewItem.ListViewSubItem(lvtitem20, so_.科目名)
            lvtitem20.SubItems.Add(subi21)
            lv科目左.Items.Add(lvtitem20)

        Next


    End Sub

    ''' <summary>
    ''' Linear scan of the school's subject IDs, using exact string equality.
    ''' </summary>
    Private Function スクール科目に含まれるか(ByVal 科目ID As String) As Boolean

        For Each k As String In psApp.スクール科目c
            If k = 科目ID Then
                Return True
            End If
        Next

        Return False

    End Function

    Private Sub lv科目右_データバインド()
        lv科目右.Items.Clear()

        ' The right list follows the order of psApp.スクール科目c. An ID with no master record is not
        ' shown, and because 更新 rebuilds the school string from this list, such an ID is not
        ' written back on the next save.
        For Each k As String In psApp.スクール科目c
            Dim so_ As 科目マスター = (From m As 科目マスター In Dalrorio.科目マスターc.ToArray Where m.科目ID = k).FirstOrDefault

            If so_ IsNot Nothing Then
                Dim lvtitem20 As New ListViewItem(k)
                lvtitem20.UseItemStyleForSubItems = True
                Dim subi21 As New ListViewItem.ListViewSubItem(lvtitem20, so_.科目名)
                lvtitem20.SubItems.Add(subi21)
                lv科目右.Items.Add(lvtitem20)

            End If
        Next
    End Sub

    Private Sub lv科目左_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lv科目左.ColumnClick
        ' Sort re-applies the attached comparer using the clicked column index.
        lv科目左ItemSorter.Column = e.Column
        ' Perform the sort with these new sort options.
        Me.lv科目左.Sort()
    End Sub

    Private Sub lv科目右_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lv科目右.ColumnClick
        lv科目右ItemSorter.Column = e.Column
        ' Perform the sort with these new sort options.
        Me.lv科目右.Sort()
    End Sub

    Private Sub 更新()

        ' Item order is kept, so items "A1" and "B2" give the string "A1,B2".
        Dim lst_ As New List(Of String)
        For Each item_ As ListViewItem In lv科目右.Items
            lst_.Add(item_.Text)
        Next
        psApp.スクール.スクール科目 = String.Join(",", lst_)
        ' A ServiceClientRunException is caught and ignored, so the loop runs UpdateSchool again
        ' until a call returns; any other exception ends the loop by being thrown.
        Dim so_ As New ServiceClientRun
        Do
            Try
                so_.RunSub1(AddressOf psApp.Service.UpdateSchool, psApp.スクール, "")
                Exit Sub
            Catch ex As ServiceClientRunException
            Catch ex As Exception
                Throw ex
            End Try
        Loop


    End Sub


    ''' <summary>
    ''' Looks at the right list as it is now, not psApp.スクール科目c, so subjects added earlier in this
    ''' session count as present.
    ''' </summary>
    Private Function lv科目右に含まれているか(ByVal 科目ID As String) As Boolean

        For Each item_ As ListViewItem In lv科目右.Items
            If item_.Text = 科目ID Then
                Return True
            End If
        Next

        Return False

    End Function

    Private Function スクール科目にふくまれているか(ByVal 科目ID As String) As Boolean

        For Each k As String In psApp.スクール科目c
            If k = 科目ID Then
                Return True
            End If
        Next

        Return False

    End Function



    Private Sub btn閉じる_Click_1(sender As Object, e As EventArgs) Handles btn閉じる.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The masters of the subjects in the right list, the school's subjects.
    ''' </summary>
    Private Function 右の科目マスター() As List(Of 科目マスター)
        ' One entry per right-list item, in list order; an ID with no master match adds Nothing.
        Dim fr_ As New List(Of 科目マスター)
        For Each item_ As ListViewItem In lv科目右.Items
            fr_.Add((From km As 科目マスター In Dalrorio.科目マスターc.ToArray Where km.科目ID = item_.Text).FirstOrDefault)
        Next
        Return fr_
    End Function

    ''' <summary>
    ''' Handles both the button and a double-click on the left list.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click, lv科目左.DoubleClick

        If lv科目左.SelectedItems.Count = 0 Then
            Exit Sub
        End If


        ' The first pass only checks. The candidate list grows with each selected subject, so a
        ' clash among the selected subjects themselves is also caught, and on any clash nothing
        ' moves and nothing is saved.
        Dim fr_ As List(Of 科目マスター) = 右の科目マスター()
        Dim ty_ As 科目マスター
        For Each item_ As ListViewItem In lv科目左.SelectedItems
            ty_ = (From km As 科目マスター In Dalrorio.科目マスターc.ToArray Where km.科目ID = item_.Text).FirstOrDefault
            If Not psApp.OfficeVersion追加可能チェック(fr_.ToArray, ty_.OfficeVersion) Then
                MsgBox("複数のOfficeが混在することはできません")
                Exit Sub
            End If
            fr_.Add(ty_)
        Next


        ' The second pass copies ID and name into a new right-list item and removes the left one.
        For Each item_ As ListViewItem In lv科目左.SelectedItems
            Dim lvtitem20 As New ListViewItem(item_.Text)
            lvtitem20.UseItemStyleForSubItems = True
            Dim subi21 As New ListViewItem.ListViewSubItem(lvtitem20, item_.SubItems(1).Text)
            lvtitem20.SubItems.Add(subi21)
            lv科目右.Items.Add(lvtitem20)
            item_.Remove()
        Next
        更新()

    End Sub

    ''' <summary>
    ''' Handles both the button and a double-click on the right list. No Office check is made
    ''' because removing subjects only shrinks the set.
    ''' </summary>
    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click, lv科目右.DoubleClick

        If lv科目右.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        For Each item_ As ListViewItem In lv科目右.SelectedItems
            Dim lvtitem20 As New ListViewItem(item_.Text)
            lvtitem20.UseItemStyleForSubItems = True
            Dim subi21 As New ListViewItem.ListViewSubItem(lvtitem20, item_.SubItems(1).Text)
            lvtitem20.SubItems.Add(subi21)
            lv科目左.Items.Add(lvtitem20)
            item_.Remove()
        Next
        更新()

    End Sub

    ''' <summary>
    ''' Combo entry for one template; ToString returns the name so the combo shows it as item text.
    ''' </summary>
    Private Class SubjectTemp
        Public Property 科目テンプレートID As Integer
        Public Property 科目テンプレート名 As String
        Public Property 科目テンプレート文字列 As String
        Public Overrides Function ToString() As String
            Return 科目テンプレート名
        End Function

    End Class

    Private Sub btn科目テンプレート追加_Click(sender As Object, e As EventArgs) Handles btn科目テンプレート追加.Click

        Dim st_ As SubjectTemp = cmb科目テンプレート.SelectedItem
        If st_ Is Nothing Then Exit Sub

        ' For example, "A1,,B2" splits into "A1", "", "B2"; the empty piece is skipped in both
        ' loops.
        Dim aryst() As String = st_.科目テンプレート文字列.Split(",")

        Dim fr_ As List(Of 科目マスター) = 右の科目マスター()
        Dim ty_ As 科目マスター
        ' The check pass skips IDs already on the right and IDs with no master record, so only
        ' subjects that will actually be added are tested.
        For Each k As String In aryst
            If k = "" Then Continue For
            If lv科目右に含まれているか(k) = True Then Continue For
            ty_ = (From km As 科目マスター In Dalrorio.科目マスターc.ToArray Where km.科目ID = k).FirstOrDefault
            If ty_ Is Nothing Then Continue For
            If Not psApp.OfficeVersion追加可能チェック(fr_.ToArray, ty_.OfficeVersion) Then
                MsgBox("複数のOfficeが混在することはできません")
                Exit Sub
            End If
            fr_.Add(ty_)
        Next

        ' The add pass uses the same skip rules as the check pass, so exactly the checked subjects
        ' are added.
        For Each k As String In aryst
            If k = "" Then Continue For

            If lv科目右に含まれているか(k) = True Then
                Continue For
            End If

            ty_ = (From km As 科目マスター In Dalrorio.科目マスターc.ToArray Where km.科目ID = k).FirstOrDefault
            If ty_ Is Nothing Then Continue For

            Dim lvtitem20 As New ListViewItem(k)
            lvtitem20.UseItemStyleForSubItems = True
            Dim subi21 As New ListViewItem.ListViewSubItem(lvtitem20, ty_.科目名)
            lvtitem20.SubItems.Add(subi21)
            lv科目右.Items.Add(lvtitem20)
            ' Removes the first left item with the same ID, if the subject is still listed there.
            For Each itemL_ As ListViewItem In lv科目左.Items
                If itemL_.Text = k Then
                    itemL_.Remove()
                    Exit For
                End If
            Next



        Next
        更新()

    End Sub


    ''' <summary>
    ''' Returns False for an empty template string, otherwise exact-matches each comma piece; for
    ''' example ("A1,B2", "B2") gives True and ("A1,B2", "B") gives False.
    ''' </summary>
    Private Function 科目テンプレート文字列に含まれるか(ByVal 科目テンプレート文字列 As String, ByVal 科目ID As String) As Boolean

        If 科目テンプレート文字列 = "" Then
            Return False
        End If

        Dim aryst() As String = 科目テンプレート文字列.Split(",")

        For Each k As String In aryst
            If k = 科目ID Then
                Return True
            End If
        Next
        Return False

    End Function

End Class
