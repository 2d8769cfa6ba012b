' Lists the related questions for the current question and lets the user pick one to jump to. If
' the current question is itself a related one, it lists the related questions of the question it
' came from. リスト再描画 fills one row per related question and, on themed systems, builds one group
' table per column before grouping by the subject-name column. A header click toggles the sort
' order and regroups by the clicked column. Choosing a row either shows that row's status message
' or records the jump target and returns OK.
Option Explicit On

Public Class frm_関連問題
    ''' <summary>
    ''' Every grouping step is skipped when visual themes are not present, and then groupTables is
    ''' never built.
    ''' </summary>
    Dim isRunningXPOrLater As Boolean = OSFeature.Feature.IsPresent(OSFeature.Themes)
    ''' <summary>
    ''' One Hashtable per column, mapping a cell's text to the ListViewGroup that holds all rows
    ''' with that text.
    ''' </summary>
    Private groupTables As Hashtable()
    ''' <summary>
    ''' Index of the column rows are grouped by; each refresh resets it to 3, the subject-name
    ''' subitem.
    ''' </summary>
    Private groupColumn As Integer
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.Location = New Point(画面情報.幅 - 530, 画面情報.高さ - 330)

    End Sub
    Public Sub リスト再描画()
        myListView.Items.Clear()
        groupColumn = 3
        myListView.CheckBoxes = False
        myListView.ShowGroups = True
        AddHandler myListView.ColumnClick, AddressOf myListView_ColumnClick


        Dim temp関連問題c As 関連問題c
        ' For a related question, the origin question's list is shown, so its sibling related
        ' questions appear.
        If Dalrorio.問題c.現在の問題.関連問題かどうか Then
            temp関連問題c = Dalrorio.問題c.関連元の問題.関連問題c
        Else
            temp関連問題c = Dalrorio.問題c.現在の問題.関連問題c
        End If

        ' 1-based row number shown in the first column, e.g. the third related question shows "3".
        Dim i As Integer = 1
        For Each temp関連問題 As 関連問題 In temp関連問題c
            Dim lvItem02 As ListViewItem = New ListViewItem(CStr(i))
            lvItem02.UseItemStyleForSubItems = True
            Dim lvsItem02 As ListViewItem.ListViewSubItem = New ListViewItem.ListViewSubItem(lvItem02, CStr(temp関連問題.関連先の問題ID))
            lvItem02.SubItems.Add(lvsItem02)
            lvsItem02 = New ListViewItem.ListViewSubItem(lvItem02, temp関連問題.学習内容)
            lvItem02.SubItems.Add(lvsItem02)
            lvsItem02 = New ListViewItem.ListViewSubItem(lvItem02, temp関連問題.科目名)
            lvItem02.SubItems.Add(lvsItem02)
            lvsItem02 = New ListViewItem.ListViewSubItem(lvItem02, temp関連問題.関連先の科目ID)
            lvItem02.SubItems.Add(lvsItem02)
            ' Subitem 5 holds the question order that the jump handler parses with CInt.
            lvsItem02 = New ListViewItem.ListViewSubItem(lvItem02, CStr(temp関連問題.関連の出題順))
            lvItem02.SubItems.Add(lvsItem02)
            ' Subitem 6 holds the status text; any non-empty text there makes the jump handler
            ' show a message instead of jumping.
            lvsItem02 = New ListViewItem.ListViewSubItem(lvItem02, temp関連問題.科目ステータス区分表示)
            If temp関連問題.科目ステータス区分 <> 科目ステータス区分.通常 Then
                lvItem02.ForeColor = Color.Gray
            End If
            lvItem02.SubItems.Add(lvsItem02)

            myListView.Items.Add(lvItem02)
            i += 1
        Next
        If isRunningXPOrLater Then
            ' ReDim takes an upper bound, so Count columns give Count+1 slots and the last slot
            ' stays Nothing.
            ReDim groupTables(myListView.Columns.Count)
            For col As Integer = 0 To myListView.Columns.Count - 1
                groupTables(col) = CreateGroupsTable(col)
            Next
            SetGroups(groupColumn)
        End If
    End Sub

    Private Sub myListView_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs)
        ' Determine whether the sort order should be changed.

        If myListView.Sorting = SortOrder.Descending OrElse _
           isRunningXPOrLater And e.Column <> groupColumn Then
            myListView.Sorting = SortOrder.Ascending
        Else
            myListView.Sorting = SortOrder.Descending
        End If

        ' Save the new group column number.
        groupColumn = e.Column

        ' If running on XP or later, change the groups.
        If isRunningXPOrLater Then SetGroups(e.Column)
    End Sub

    Private Class ListViewGroupSorter
        Implements IComparer
        Private order As SortOrder
        ' Initialize  the sort order.
        Public Sub New( _
            ByVal theOrder As SortOrder)
            order = theOrder
        End Sub ' New

        ' Compare the header group names.
        Public Function Compare( _
            ByVal x As Object, ByVal y As Object) As Integer _
            Implements IComparer.Compare

            ' The comparison uses the group header text, and descending order negates the result.
            Dim result As Integer = String.Compare( _
                DirectCast(x, ListViewGroup).Header, _
                DirectCast(y, ListViewGroup).Header)

            If order = SortOrder.Ascending Then
                Return result
            Else
                Return -result
            End If
        End Function ' Compare
    End Class ' ListViewGroupSorter

    Private Sub SetGroups(ByVal column As Integer)
        myListView.Groups.Clear()

        ' Use this custom class to display the groups 
        ' sorted by the group header.
        Dim groups() As ListViewGroup = _
            New ListViewGroup(groupTables(column).Count - 1) {}

        ' Groups come out of the Hashtable in no set order, so they are sorted by header before
        ' being added.
        groupTables(column).Values.CopyTo(groups, 0)
        Array.Sort(groups, New ListViewGroupSorter(SortOrder.Ascending))
        myListView.Groups.AddRange(groups)

        For Each lvi As ListViewItem In myListView.Items
            Dim column_value As String = lvi.SubItems(column).Text
            ' Every cell value finds a group because the table was built from these same items.
            lvi.Group = CType(groupTables(column)(column_value), ListViewGroup)
        Next lvi
    End Sub
    Private Function CreateGroupsTable( _
    ByVal column As Integer) As Hashtable
        Dim table As New Hashtable

        For Each lvi As ListViewItem In myListView.Items
            Dim column_value As String = lvi.SubItems(column).Text

            ' Rows with equal text share one group, e.g. three rows with the same subject give one
            ' group.
            If Not table.Contains(column_value) Then
                table.Add(column_value, _
                    New ListViewGroup(column_value, _
                    HorizontalAlignment.Left))
            End If
        Next lvi

        Return table
    End Function
    '-------------------------------------------------------------------------
    Private Sub frm_関連問題_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Dalrorio.DalrorioIcon

        ' Places the form near the bottom-right of the screen, overriding the position set in the
        ' constructor.
        Me.Location = New Point(画面情報.幅 - (Me.Width - 10 + 8), 画面情報.高さ - (Me.Height - 13 + 10))


        リスト再描画()

        DalrorioSettings.AllControls設定(Me, Nothing, Dalrorio.問題c.現在の問題.関連問題かどうか)
    End Sub

    Private Sub btn関連問題_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn関連問題.Click, btnGO.Click, myListView.DoubleClick
        ' Without a selection, the dialog result is Cancel and nothing is changed.
        If myListView.SelectedItems.Count = 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Return

        End If
        Dim frmWait As New WaitingForm
        frmWait.msg.Text = CommonCode.GetResourceString("r161119091820271", "IxleTia.LocalizeResourceString")
        frmWait.Show()
        frmWait.Refresh()


        ' A non-empty status is shown as a message, and the dialog stays open with the current
        ' question unchanged.
        If myListView.SelectedItems(0).SubItems(6).Text <> "" Then

            frmWait.Close()
            MsgBox(myListView.SelectedItems(0).SubItems(6).Text, MsgBoxStyle.Information, CommonCode.GetResourceString("r161119091919851", "IxleTia.LocalizeResourceString"))
            Return
        Else

            ' The origin's order and related list are stored only when leaving an ordinary
            ' question, so moving between related questions keeps the first origin.
            If Dalrorio.問題c.現在の問題.関連問題かどうか = False Then
                Dalrorio.問題c.関連元の出題順 = Dalrorio.問題c.現在の問題.出題順
                Dalrorio.問題c.関連問題Add(Dalrorio.問題c.現在の問題.関連問題c)
            End If

            Dalrorio.問題c.現在の出題順 = CInt(myListView.SelectedItems(0).SubItems(5).Text)

            frmWait.Close()


            Me.DialogResult = Windows.Forms.DialogResult.OK
            Return
        End If
    End Sub

    Private Sub frm_ジャンプ_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Closing the form reactivates the application's main window.
        Dalrorio.App構造.App操作.Appアクティブ()

    End Sub


    Private Sub btn閉じる_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn閉じる.Click, btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
