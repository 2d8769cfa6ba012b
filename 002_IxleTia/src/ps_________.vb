''' <summary>
''' A modal picker that lists subjects whose master is not flagged 試験, shows the questions of the
''' selected subject, and returns the ticked ones as "subjectID-questionID" strings. On load both
''' list views get their columns and sorters first, then the subject list is filled. The question
''' list is refilled each time the subject selection changes. OK closes the dialog only when a
''' subject is selected and at least one question is ticked, which the result property relies on.
''' </summary>
Public Class ps常に正解にする問題を追加
  Private lv科目ItemSorter As ListViewItemComparer
  Private lv問題ItemSorter As ListViewItemComparer
  Private Sub ps常に正解にする問題_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
    Me.Icon = Dalrorio.DalrorioIcon
    DalrorioSettings.AllControls設定(Me, New Control() {}, False)
    lv科目ビルド()
    lv問題ビルド()
    lv科目バインド()
    ' At load no subject is selected yet, so this call only empties the question list.
    lv問題バインド()
  End Sub

  Private Sub lv科目ビルド()
    lv科目.Items.Clear()
    lv科目.Columns.Clear()
    ' The comparer starts on column 0 ascending; a later column click changes only its Column.
    lv科目ItemSorter = New ListViewItemComparer(0, SortOrder.Ascending, ListViewItemComparer.ComparerMode.String)

    Dim sh As New Dictionary(Of ColumnHeader, ListViewItemComparer.ComparerMode)
    sh.Add(New ColumnHeader With {.Text = "科目ID", .Width = 50, .TextAlign = HorizontalAlignment.Left}, ListViewItemComparer.ComparerMode.String)
    sh.Add(New ColumnHeader With {.Text = "科目名", .Width = 200, .TextAlign = HorizontalAlignment.Left}, ListViewItemComparer.ComparerMode.String)
    CommonCode.ListViewビルドヘルパー(lv科目, lv科目ItemSorter, sh)
  End Sub
  Private Sub lv科目バインド()
    For Each t科目 As 科目 In Dalrorio.科目c
      If t科目.科目マスター.試験 Then Continue For
      Dim lvi As New ListViewItem(t科目.科目ID)
      lvi.SubItems.Add(t科目.科目マスター.科目名)
      lv科目.Items.Add(lvi)
    Next
  End Sub

  Private Sub lv問題ビルド()
    lv問題.Items.Clear()
    lv問題.Columns.Clear()
    lv問題ItemSorter = New ListViewItemComparer(0, SortOrder.Ascending, ListViewItemComparer.ComparerMode.String)

    Dim i5 As Integer = 60
    Dim sh As New Dictionary(Of ColumnHeader, ListViewItemComparer.ComparerMode)
    ' Question IDs compare as integers, so "10" sorts after "9" rather than before "2".
    sh.Add(New ColumnHeader With {.Text = "問題ID", .Width = 50, .TextAlign = HorizontalAlignment.Left}, ListViewItemComparer.ComparerMode.Integer)
    sh.Add(New ColumnHeader With {.Text = "学習内容", .Width = 300, .TextAlign = HorizontalAlignment.Left}, ListViewItemComparer.ComparerMode.String)
    CommonCode.ListViewビルドヘルパー(lv問題, lv問題ItemSorter, sh)
  End Sub
  Private Sub lv問題バインド()
    lv問題.Items.Clear()
    If lv科目.SelectedItems.Count = 0 Then Return
    Dim 科目ID As String = lv科目.SelectedItems(0).Text
    Dim 科目i As 科目 = Dalrorio.科目c.FindBy科目ID(科目ID)

    ' Questions flagged 出題しない are left out of the list.
    For Each t問題 As 問題 In 科目i.問題ALLc
      Dim lvi As New ListViewItem(CStr(t問題.問題ID))
      If t問題.出題しない Then Continue For
      lvi.SubItems.Add(t問題.学習内容)
      lv問題.Items.Add(lvi)
    Next
  End Sub
  ''' <summary>
  ''' Each entry joins the selected subject's ID and the ticked question's ID, so subject "A1" with
  ''' question 12 gives "A1-12". Read it only after OK, when a selection is guaranteed.
  ''' </summary>
  Public ReadOnly Property 常に正解にする問題ID() As String()
    Get
      Dim r As New List(Of String)
      For Each lvi As ListViewItem In lv問題.CheckedItems
        r.Add(lv科目.SelectedItems(0).Text & "-" & lvi.Text)
      Next
      Return r.ToArray
    End Get
  End Property
  Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
    If lv科目.SelectedItems.Count = 0 Then
      MsgBox("科目を選択してください")
      Return
    End If
    If lv問題.CheckedItems.Count = 0 Then
      MsgBox("問題を選択してください")
      Return
    End If
    ' Setting DialogResult closes the modal dialog and reports OK to the caller.
    Me.DialogResult = System.Windows.Forms.DialogResult.OK
  End Sub
  Private Sub lv科目_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lv科目.SelectedIndexChanged
    lv問題バインド()
  End Sub
  Private Sub lv科目_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles lv科目.ColumnClick
    lv科目ItemSorter.Column = e.Column
    lv科目.Sort()
  End Sub

  Private Sub lv問題_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles lv問題.ColumnClick
    lv問題ItemSorter.Column = e.Column
    lv問題.Sort()
  End Sub
End Class
