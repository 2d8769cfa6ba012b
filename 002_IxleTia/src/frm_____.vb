' Shows every item of Dalrorio.問題c as one row of a ListView and lets the user pick a row to jump
' to. The picked row's 出題順 is read from 選択された出題順 after the dialog returns OK. Load positions the
' form relative to 画面情報 and then builds the rows in リスト再描画. On theme-capable systems, the
' per-column group tables are built from those rows, so the rows must exist first. Header clicks
' then flip the sort order and regroup the rows. Clicking a row's first cell toggles its ふせん image
' and writes the new value back through Setふせん.
Imports DalrorioEngine
Imports Common
Public Class frm_ジャンプ
    ''' <summary>
    ''' Gates all grouping work: when this is False, groupTables stays unfilled and SetGroups is
    ''' never called.
    ''' </summary>
    Private isRunningXPOrLater As Boolean = OSFeature.Feature.IsPresent(OSFeature.Themes)
    ''' <summary>
    ''' Holds one Hashtable per column, mapping a cell text to the ListViewGroup for that text; the
    ''' tables are filled in リスト再描画.
    ''' </summary>
    Private groupTables() As Hashtable
    ''' <summary>
    ''' Starts at 0, so rows are first grouped by the ID column; myListView_ColumnClick also
    ''' compares against it to choose the sort direction.
    ''' </summary>
    Private groupColumn As Integer
    ''' <summary>
    ''' Assigned only when a row is accepted; on Cancel it keeps its previous value.
    ''' </summary>
    Private m_選択された出題順 As Integer

    Public Sub New()
        InitializeComponent()
        ' This first position is overwritten in Load, once the form's final size is known.
        Me.Location = New Drawing.Point(画面情報.幅 - 530, 画面情報.高さ - 330)
    End Sub

    Readonly Property 選択された出題順 As Integer
        Get
            Return m_選択された出題順
        End Get
    End Property

    Private Sub frm_ジャンプ_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.Icon = DalrorioIcon
        ' For a 520 by 320 form this gives Point(幅 - 518, 高さ - 317), anchoring the dialog near the
        ' bottom-right of 画面情報.
        Me.Location = New Drawing.Point(画面情報.幅 - (Me.Width - 10 + 8), 画面情報.高さ - (Me.Height - 13 + 10))
        リスト再描画()
        AllControls設定(Me, Nothing, False)
    End Sub

    ''' <summary>
    ''' Serves double-click and both jump buttons. The row text is the 問題ID, which is used to look
    ''' up the item's 出題順. Setting DialogResult closes a dialog shown with ShowDialog.
    ''' </summary>
    Private Sub btnジャンプ_Click(sender As Object, e As System.EventArgs) Handles myListView.DoubleClick, btnGO.Click, btnジャンプ.Click
        If myListView.SelectedItems.Count Then
            m_選択された出題順 = Dalrorio.問題c.FindBy問題ID(CInt(myListView.SelectedItems(0).Text)).出題順
            Me.DialogResult = DialogResult.OK
        Else
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub frm_ジャンプ_Closed(sender As Object, e As System.EventArgs) Handles MyBase.Closed
        ' Runs on every close, whether the result is OK or Cancel.
        Dalrorio.App構造.App操作.Appアクティブ()
    End Sub

    Private Sub btn閉じる_Click(sender As Object, e As System.EventArgs) Handles btnClose.Click, btn閉じる.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Only the cell named ふせん (SubItems(0), set in リスト再描画) toggles. State image 1 means the flag
    ''' is on and 0 means off, and the row's 問題ID identifies the item to update.
    ''' </summary>
    Private Sub myListView_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles myListView.MouseClick
        Dim Item As ListViewItem = myListView.GetItemAt(e.X, e.Y)
        Dim subitem As ListViewItem.ListViewSubItem = Item.GetSubItemAt(e.X, e.Y)
        If subitem IsNot Nothing AndAlso subitem.Name = "ふせん" Then
            If Item.StateImageIndex = 0 Then
                Item.StateImageIndex = 1
                Dalrorio.ふせんc.Setふせん(CType(Item.Text, Integer), True)
            Else
                Item.StateImageIndex = 0
                Dalrorio.ふせんc.Setふせん(CType(Item.Text, Integer), False)
            End If
        End If
    End Sub

    Private Sub リスト再描画()
        ' With CheckBoxes off, StateImageIndex picks its image from ImageList1: 0 for no ふせん and 1
        ' for ふせん.
        Me.myListView.CheckBoxes = False
        Me.myListView.StateImageList = ImageList1
        myListView.Items.Clear()
        myListView.Columns.Clear()
        '非表示にする列には幅0を与える
        myListView.Columns.Add(CommonCode.GetResourceString("r161117054319714", "IxleTia.LocalizeResourceString"), 50, HorizontalAlignment.Left)
        myListView.Columns.Add(CommonCode.GetResourceString("r161117054347407", "IxleTia.LocalizeResourceString"), 60, HorizontalAlignment.Center)
        myListView.Columns.Add(CommonCode.GetResourceString("r161116135459917", "IxleTia.LocalizeResourceString"), 250, HorizontalAlignment.Left)
        myListView.Columns.Add(CommonCode.GetResourceString("r161117054555625", "IxleTia.LocalizeResourceString"), 0, HorizontalAlignment.Left)
        myListView.Columns.Add(CommonCode.GetResourceString("r161117054723422", "IxleTia.LocalizeResourceString"), 60, HorizontalAlignment.Left)
        myListView.Columns.Add(CommonCode.GetResourceString("r161117054814163", "IxleTia.LocalizeResourceString"), 60, HorizontalAlignment.Left)
        myListView.Columns.Add(CommonCode.GetResourceString("r161116175449611", "IxleTia.LocalizeResourceString"), 60, HorizontalAlignment.Left)
        myListView.Columns.Add(CommonCode.GetResourceString("r161117054854812", "IxleTia.LocalizeResourceString"), 60, HorizontalAlignment.Right)
        myListView.Columns.Add(CommonCode.GetResourceString("r161116175835676", "IxleTia.LocalizeResourceString"), 0, HorizontalAlignment.Left)
        myListView.Columns.Add(CommonCode.GetResourceString("r161117054635094", "IxleTia.LocalizeResourceString"), 50, HorizontalAlignment.Center)
        myListView.Columns.Add(CommonCode.GetResourceString("r161118153325338", "IxleTia.LocalizeResourceString"), 50, HorizontalAlignment.Center)

        ' Attached in code rather than with Handles; the handler sorts and regroups.
        AddHandler myListView.ColumnClick, AddressOf myListView_ColumnClick

        ' Row index to scroll into view, taken as the current item's 出題順 - 1; for example, 出題順 5
        ' gives index 4.
        Dim 順番 As Integer = 0
        For Each P As 問題 In Dalrorio.問題c
            Dim 新しい行 As New ListViewItem(CStr(P.問題ID))
            新しい行.UseItemStyleForSubItems = False '個々のSubItemに色を付けるために必要
            If P.ふせん Then
                新しい行.StateImageIndex = 1
            Else
                新しい行.StateImageIndex = 0
            End If

            新しい行.SubItems(0).Name = "ふせん" 'ListView_MouseClickで使う

            Dim aListViewItem As System.Windows.Forms.ListViewItem.ListViewSubItem
            Dim 状態stg As String = ""

            ' Only the 習熟度 values A, B and C get colours; any other text keeps the default
            ' colours.
            aListViewItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(新しい行, CStr(P.習熟度))
            Select Case aListViewItem.Text
                Case "A"
                    aListViewItem.ForeColor = MasterLevelA_ForeColor
                    aListViewItem.BackColor = MasterLevelA_BackColor
                Case "B"
                    aListViewItem.ForeColor = MasterLevelB_ForeColor
                    aListViewItem.BackColor = MasterLevelB_BackColor
                Case "C"
                    aListViewItem.ForeColor = MasterLevelC_ForeColor
                    aListViewItem.BackColor = MasterLevelC_BackColor
            End Select
            新しい行.SubItems.Add(aListViewItem)

            aListViewItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(新しい行, CStr(P.学習内容))
            新しい行.SubItems.Add(aListViewItem)

            aListViewItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(新しい行, CStr(P.学習分野名))
            新しい行.SubItems.Add(aListViewItem)

            Select Case P.問題状態
                Case 問題状態区分.未解答
                    状態stg = ""
                Case 問題状態区分.解答済
                    状態stg = CommonCode.GetResourceString("r161117055443044", "IxleTia.LocalizeResourceString")
                Case 問題状態区分.スキップ中
                    状態stg = CommonCode.GetResourceString("r161117055514489", "IxleTia.LocalizeResourceString")
            End Select
            aListViewItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(新しい行, 状態stg)
            新しい行.SubItems.Add(aListViewItem)

            ' ○ appears only for a 解答済 item without 不正解あり; an unanswered or skipped item shows
            ' nothing.
            If P.問題状態 = 問題状態区分.解答済 Then
                If Not P.不正解あり Then
                    状態stg = "○"
                Else
                    状態stg = "×"
                End If
            Else
                状態stg = ""
            End If
            aListViewItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(新しい行, 状態stg)
            新しい行.SubItems.Add(aListViewItem)

            If P.解説を見た Then
                状態stg = CommonCode.GetResourceString("r161117055559245", "IxleTia.LocalizeResourceString")
            Else
                状態stg = ""
            End If
            aListViewItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(新しい行, 状態stg)
            新しい行.SubItems.Add(aListViewItem)

            ' A time of 0 is left blank instead of being formatted.
            If P.問題滞在時間 = 0 Then
                状態stg = ""
            Else
                状態stg = 経過時間の文字列表現_日本語(P.問題滞在時間)
            End If
            aListViewItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(新しい行, 状態stg)
            新しい行.SubItems.Add(aListViewItem)

            ' An 出題順 of 0 is shown blank.
            If P.出題順 = 0 Then
                状態stg = ""
            Else
                状態stg = CStr(P.出題順)
            End If
            aListViewItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(新しい行, 状態stg)
            新しい行.SubItems.Add(aListViewItem)

            ' Shows only whether a コメント exists, as "*", not its text.
            If P.コメント <> "" Then
                aListViewItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(新しい行, "*")
            Else
                aListViewItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(新しい行, "")
            End If
            新しい行.SubItems.Add(aListViewItem)

            ' Marks the current item, selects its row and records its scroll index.
            If P.問題ID = Dalrorio.問題c.現在の問題.問題ID Then
                状態stg = CommonCode.GetResourceString("r161118153325338", "IxleTia.LocalizeResourceString")
                順番 = P.出題順 - 1
                新しい行.Selected = True 'このタイミングで行を選択
            Else
                状態stg = ""
            End If
            aListViewItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(新しい行, 状態stg)
            新しい行.SubItems.Add(aListViewItem)

            myListView.Items.Add(新しい行)
        Next
        myListView.ShowGroups = False

        ' Group tables are built only after every row has been added, because they read the cell
        ' texts. Grouping is then applied for groupColumn.
        If isRunningXPOrLater Then
            ReDim groupTables(myListView.Columns.Count)
            For cx As Integer = 0 To myListView.Columns.Count - 1
                groupTables(cx) = CreateGroupsTable(cx)
            Next
            SetGroups(groupColumn)
        End If
        ' An empty list shows the label instead of scrolling.
        If myListView.Items.Count = 0 Then
            lbl問題ありません.Visible = True
        Else
            myListView.EnsureVisible(順番)
            myListView.Focus()
            lbl問題ありません.Visible = False
        End If

    End Sub

    Private Sub myListView_ColumnClick( _
                ByVal sender As Object, _
                ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        ' And binds tighter than OrElse. The order becomes Ascending if it was Descending, or if
        ' themes are present and a different column was clicked; otherwise it becomes Descending.
        ' Clicking the same column twice therefore alternates the order. ListView.Sorting orders
        ' rows by their item text.
        If myListView.Sorting = SortOrder.Descending OrElse isRunningXPOrLater And e.Column <> groupColumn Then
            myListView.Sorting = SortOrder.Ascending
        Else
            myListView.Sorting = SortOrder.Descending
        End If
        groupColumn = e.Column
        If isRunningXPOrLater Then SetGroups(e.Column)
    End Sub

    ''' <summary>
    ''' Groups are always added in ascending header order, whatever the row sort order is. Each row
    ''' is placed by looking up its cell text in that column's table.
    ''' </summary>
    Private Sub SetGroups(ByVal column As Integer)
        myListView.Groups.Clear()
        Dim theTable As Hashtable = groupTables(column)
        Dim theGroups(theTable.Count - 1) As ListViewGroup
        theTable.Values.CopyTo(theGroups, 0)
        Array.Sort(theGroups, New ListViewGroupSorter(SortOrder.Ascending))
        myListView.Groups.AddRange(theGroups)
        For Each lvi As ListViewItem In myListView.Items
            Dim groupName As String = lvi.SubItems(column).Text
            ' For column 2 the lookup key is only the first character of the cell text.
            If column = 2 Then groupName = groupName.Substring(0, 1)
            lvi.Group = CType(theTable(groupName), ListViewGroup)
        Next
    End Sub

    ''' <summary>
    ''' Creates one group per distinct cell text; rows with equal text share a group, and an empty
    ''' text gets a group with an empty header.
    ''' </summary>
    Private Function CreateGroupsTable(ByVal column As Integer) As Hashtable
        Dim table As New Hashtable
        For Each lvi As ListViewItem In myListView.Items
            Dim groupName As String = lvi.SubItems(column).Text
            If Not table.Contains(groupName) Then table.Add(groupName, New ListViewGroup(groupName, HorizontalAlignment.Left))
        Next
        Return table
    End Function

    ''' <summary>
    ''' Orders groups by Header so that SetGroups can sort the group array before adding it.
    ''' </summary>
    Private Class ListViewGroupSorter
        Implements IComparer

        Private order As SortOrder

        Public Sub New(ByVal theOrder As SortOrder)
            order = theOrder
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            ' With headers "A" and "B", result is negative, so A comes first when ascending; the
            ' descending order negates the result to reverse this.
            Dim result As Integer = String.Compare(DirectCast(x, ListViewGroup).Header, DirectCast(y, ListViewGroup).Header)
            If order = SortOrder.Ascending Then
                Return result
            Else
                Return -result
            End If
        End Function
    End Class
End Class
