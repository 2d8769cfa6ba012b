' A dialog for locking and unlocking test subjects, and for setting per-application Office unlock
' flags on subjects marked CAT. On load it adds the list view columns, then fills one row per test
' subject, showing lock state and unlock time from a lazily created psTestUnlocks object.
' Selecting a row copies that subject's psOfficeUnlocks entry into the Office checkboxes. Each
' checkbox handler writes its value back to the entry of the currently selected subject. Lock
' toggles and auto-lock setting changes are written to psTestUnlocks and then trigger a full
' rebind of the list.
Option Explicit On

Public Class ps試験のロックと解除
    Private m_psTestUnlocksObject As psTestUnlocks
    Private m_psOfficeUnlocksObject As psOfficeUnlocks

    ''' <summary>
    ''' Kept as a field so column clicks can change the sort column of the same comparer the list
    ''' view already uses.
    ''' </summary>
    Private lv試験ItemSorter As ListViewItemComparer

    Private Sub ps試験のロックと解除_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        'アイコンを設定する
        Me.Icon = Dalrorio.DalrorioIcon

        DalrorioSettings.AllControls設定(Me, New Control() {Me.cmb自動ロック時間}, False)

        ' Columns must exist before rows are bound, because each row adds exactly four subitems
        ' matching the five columns. Setting ck自動ロック.Checked in the build step may already raise
        ' its handler, which writes the same value back and rebinds.
        lv試験ビルド()
        lv試験バインド()
    End Sub

    ''' <summary>
    ''' Converts Owner to the owning tool form, so it only works when this dialog is shown with an
    ''' owner of that type.
    ''' </summary>
    Private ReadOnly Property ps運用ツール As ps運用ツール
        Get
            Return Me.Owner
        End Get
    End Property

    ''' <summary>
    ''' Created on first access and then reused, so every handler in this form reads and writes the
    ''' same unlock state.
    ''' </summary>
    Public ReadOnly Property psTestUnlocksObject As psTestUnlocks
        Get
            If m_psTestUnlocksObject Is Nothing Then
                m_psTestUnlocksObject = New psTestUnlocks
            End If
            Return m_psTestUnlocksObject
        End Get
    End Property

    Public ReadOnly Property psOfficeUnlocksObject As psOfficeUnlocks
        Get
            If m_psOfficeUnlocksObject Is Nothing Then
                m_psOfficeUnlocksObject = New psOfficeUnlocks
            End If
            Return m_psOfficeUnlocksObject
        End Get
    End Property


#Region "APIコール"

#End Region


#Region "試験のロックと解除"

    Private Sub lv試験ビルド()
        Me.ck自動ロック.Checked = psTestUnlocksObject.AutomaticLock
        Me.cmb自動ロック時間.Text = psTestUnlocksObject.AutomaticLockMinites

        Me.lv試験.Columns.Clear()

        ' Sorting starts on column 0, ascending, in string mode; ColumnModes is resized to five
        ' slots, one per column added below.
        lv試験ItemSorter = New ListViewItemComparer(0, SortOrder.Ascending, ListViewItemComparer.ComparerMode.String)
        ReDim lv試験ItemSorter.ColumnModes(4)

        Me.lv試験.ListViewItemSorter = lv試験ItemSorter

        ' Width 0 hides the subject ID column, but the item's Text still holds the ID that every
        ' handler uses to look up the subject.
        Me.lv試験.Columns.Add(CommonCode.GetResourceString("r161115174932403", "IxleTia.LocalizeResourceString"), 0, HorizontalAlignment.Left)
        Me.lv試験.Columns.Add(CommonCode.GetResourceString("r161115174954859", "IxleTia.LocalizeResourceString"), 200, HorizontalAlignment.Left)
        Me.lv試験.Columns.Add(CommonCode.GetResourceString("r161120124747002", "IxleTia.LocalizeResourceString"), 60, HorizontalAlignment.Left)
        Me.lv試験.Columns.Add(CommonCode.GetResourceString("r161120124757725", "IxleTia.LocalizeResourceString"), 90, HorizontalAlignment.Left)
        Me.lv試験.Columns.Add("CAT", 40, HorizontalAlignment.Center)
    End Sub

    Private Sub lv試験バインド()

        Me.lv試験.Items.Clear()

        For Each 科目マスター As 科目マスター In Dalrorio.科目マスターc.FindBy科目ID(psApp.スクール科目c)

            ' Skips null records and subjects that are not tests, so only test subjects get rows.
            If 科目マスター Is Nothing OrElse Not (科目マスター.試験 = True) Then Continue For

            Dim 科目ID As String = 科目マスター.科目ID

            Dim newlvItem As New ListViewItem(科目ID)
            newlvItem.UseItemStyleForSubItems = True

            Dim sub科目名 As New ListViewItem.ListViewSubItem(newlvItem, 科目マスター.科目名)
            newlvItem.SubItems.Add(sub科目名)

            ' Unlock state is judged against server time, so the same data can show locked or
            ' unlocked depending on when the list is bound.
            If Me.psTestUnlocksObject.IsUnlocked(newlvItem.Text, IxleTia.ps運用ツール.ServerTime) Then
                Dim sub状態 As New ListViewItem.ListViewSubItem(newlvItem, CommonCode.GetResourceString("r161120125312131", "IxleTia.LocalizeResourceString"))
                newlvItem.SubItems.Add(sub状態)

                ' Relies on IsUnlocked returning True only when an entry for this subject exists;
                ' the time is then shown in local time.
                Dim psTestUnlock As psTestUnlock = Me.psTestUnlocksObject.Unlocks.Where(Function(x As psTestUnlock) x.SubjectID = 科目マスター.科目ID).FirstOrDefault
                Dim sub解除日時 As New ListViewItem.ListViewSubItem(newlvItem, Format(psTestUnlock.UnlockedTime.ToLocalTime, "MM/dd HH:mm:ss"))
                newlvItem.SubItems.Add(sub解除日時)
            Else
                Dim sub状態 As New ListViewItem.ListViewSubItem(newlvItem, CommonCode.GetResourceString("r161120125320828", "IxleTia.LocalizeResourceString"))
                newlvItem.SubItems.Add(sub状態)

                Dim sub解除日時 As New ListViewItem.ListViewSubItem(newlvItem, "")
                newlvItem.SubItems.Add(sub解除日時)
            End If

            ' Marks CAT subjects with an asterisk. Only these rows get enabled Office checkboxes
            ' when selected.
            If 科目マスター.CAT Then
                newlvItem.SubItems.Add("*")
            Else
                newlvItem.SubItems.Add("")
            End If


            Me.lv試験.Items.Add(newlvItem)
        Next


        ' Selecting the first row raises SelectedIndexChanged, which loads that subject's Office
        ' checkboxes; Select gives the list focus.
        If lv試験.Items.Count <> 0 Then
            Me.lv試験.Items.Item(0).Selected = True
            Me.lv試験.Select()
        End If

    End Sub

    ''' <summary>
    ''' Setting the checkboxes here raises their CheckedChanged handlers. For a CAT subject those
    ''' handlers write back the values just read from the newly selected subject's Office entry.
    ''' </summary>
    Private Sub lv試験_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv試験.SelectedIndexChanged
        If lv試験.SelectedItems.Count = 0 Then Exit Sub

        Dim 科目 As 科目マスター = Dalrorio.科目マスターc.FindBy科目ID(lv試験.SelectedItems(0).Text)

        ' The per-Office box enables or disables the three application boxes through its own
        ' handler. That is why this branch only re-enables the parent box.
        If 科目 IsNot Nothing AndAlso 科目.CAT Then
            ' The entry is found by subject ID, and its four flags are read one at a time into the
            ' boxes below.
            Dim psOfficeUnlock As psOfficeUnlock = Me.psOfficeUnlocksObject.FindBySubjectID(科目.科目ID)
            Me.ckOfficeごとにロックを解除する.Checked = psOfficeUnlock.OfficeUnlockEnabled
            Me.ckWordロック解除.Checked = psOfficeUnlock.WordUnlock
            Me.ckExcelロック解除.Checked = psOfficeUnlock.ExcelUnlock
            Me.ckPowerPointロック解除.Checked = psOfficeUnlock.PowerPointUnlock
            Me.ckOfficeごとにロックを解除する.Enabled = True
        Else
            ' When a box's value changes, clearing it raises that box's handler, which writes
            ' False into the Office entry found for this subject.
            Me.ckOfficeごとにロックを解除する.Checked = False
            Me.ckWordロック解除.Checked = False
            Me.ckExcelロック解除.Checked = False
            Me.ckPowerPointロック解除.Checked = False
            Me.ckOfficeごとにロックを解除する.Enabled = False
            Me.ckWordロック解除.Enabled = False
            Me.ckExcelロック解除.Enabled = False
            Me.ckPowerPointロック解除.Enabled = False
        End If
    End Sub

    Private Sub ckOfficeごとにロックを解除する_CheckedChanged(sender As Object, e As EventArgs) Handles ckOfficeごとにロックを解除する.CheckedChanged
        If lv試験.SelectedItems.Count = 0 Then Exit Sub

        Dim 科目 As 科目マスター = Dalrorio.科目マスターc.FindBy科目ID(lv試験.SelectedItems(0).Text)

        Dim psOfficeUnlock As psOfficeUnlock = Me.psOfficeUnlocksObject.FindBySubjectID(科目.科目ID)

        psOfficeUnlock.OfficeUnlockEnabled = Me.ckOfficeごとにロックを解除する.Checked

        ' The three application boxes stay enabled only while the per-Office box is checked; their
        ' own checked values are kept as they are.
        If Me.ckOfficeごとにロックを解除する.Checked Then
            Me.ckWordロック解除.Enabled = True
            Me.ckExcelロック解除.Enabled = True
            Me.ckPowerPointロック解除.Enabled = True
        Else
            Me.ckWordロック解除.Enabled = False
            Me.ckExcelロック解除.Enabled = False
            Me.ckPowerPointロック解除.Enabled = False
        End If
    End Sub

    Private Sub ckWordロック解除_CheckedChanged(sender As Object, e As EventArgs) Handles ckWordロック解除.CheckedChanged
        If lv試験.SelectedItems.Count = 0 Then Exit Sub

        Dim 科目 As 科目マスター = Dalrorio.科目マスターc.FindBy科目ID(lv試験.SelectedItems(0).Text)

        Dim psOfficeUnlock As psOfficeUnlock = Me.psOfficeUnlocksObject.FindBySubjectID(科目.科目ID)

        psOfficeUnlock.WordUnlock = Me.ckWordロック解除.Checked
    End Sub

    Private Sub ckExcelロック解除_CheckedChanged(sender As Object, e As EventArgs) Handles ckExcelロック解除.CheckedChanged
        If lv試験.SelectedItems.Count = 0 Then Exit Sub

        Dim 科目 As 科目マスター = Dalrorio.科目マスターc.FindBy科目ID(lv試験.SelectedItems(0).Text)

        Dim psOfficeUnlock As psOfficeUnlock = Me.psOfficeUnlocksObject.FindBySubjectID(科目.科目ID)

        psOfficeUnlock.ExcelUnlock = Me.ckExcelロック解除.Checked
    End Sub

    Private Sub ckPowerPointロック解除_CheckedChanged(sender As Object, e As EventArgs) Handles ckPowerPointロック解除.CheckedChanged
        If lv試験.SelectedItems.Count = 0 Then Exit Sub

        Dim 科目 As 科目マスター = Dalrorio.科目マスターc.FindBy科目ID(lv試験.SelectedItems(0).Text)

        Dim psOfficeUnlock As psOfficeUnlock = Me.psOfficeUnlocksObject.FindBySubjectID(科目.科目ID)

        psOfficeUnlock.PowerPointUnlock = Me.ckPowerPointロック解除.Checked
    End Sub

    ''' <summary>
    ''' Shared by the button and by double-clicking a row. Each selected row is toggled separately:
    ''' an unlocked subject is locked, and anything else is unlocked.
    ''' </summary>
    Private Sub btn試験のロックと解除_Click(sender As Object, e As EventArgs) Handles btn試験のロックと解除.Click, lv試験.DoubleClick
        If lv試験.SelectedItems.Count = 0 Then
            MsgBox(CommonCode.GetResourceString("r161119091610021", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If

        For Each Item As ListViewItem In lv試験.SelectedItems
            If Me.psTestUnlocksObject.IsUnlocked(Item.Text, IxleTia.ps運用ツール.ServerTime) Then
                Me.psTestUnlocksObject.Lock(Item.Text)
            Else
                Me.psTestUnlocksObject.Unlock(Item.Text)
            End If
        Next

        ' Rebinding refreshes the state and time columns, clears the selection and selects the
        ' first row again.
        lv試験バインド()

    End Sub

    Private Sub ck自動ロック_CheckedChanged(sender As Object, e As EventArgs) Handles ck自動ロック.CheckedChanged
        ' The new setting is stored before rebinding, so the displayed states are recomputed with
        ' it.
        psTestUnlocksObject.AutomaticLock = Me.ck自動ロック.Checked

        lv試験バインド()
    End Sub

    Private Sub cmb自動ロック時間_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb自動ロック時間.SelectedIndexChanged
        ' The combo box text is passed through as entered; a rebind follows so the displayed
        ' states reflect the new period.
        psTestUnlocksObject.AutomaticLockMinites = cmb自動ロック時間.Text

        lv試験バインド()
    End Sub


    Private Sub lv試験_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lv試験.ColumnClick
        ' Only the sort column changes here. The order stays ascending and the mode stays as set
        ' when the columns were built.
        lv試験ItemSorter.Column = e.Column

        Me.lv試験.Sort()
    End Sub
#End Region

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Setting DialogResult closes the dialog when it is shown modally. The unlock objects keep
        ' whatever the handlers have written to them.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub


End Class
