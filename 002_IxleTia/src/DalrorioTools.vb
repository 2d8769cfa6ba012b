''' <summary>
''' Shows and edits stored sync times in a list with one row for the program and one row per subject
''' in Dalrorio.科目c, and a time left blank when it is Nothing. To change times, the user selects
''' rows and presses the change button or double-clicks. A small dialog with a date picker then
''' opens. The picked value is serialized to one XML file per selected row in the SyncTime folder,
''' and the application restarts. A CSV export writes the latest, program and per-subject times to
''' CurrentSyncTime.csv in a chosen folder.
''' </summary>
Public Class 同期時刻
    Private Sub 同期時刻_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = Dalrorio.DalrorioIcon

        DalrorioSettings.AllControls設定(Me, New Control() {}, False)

        lv同期時刻_バインド()

    End Sub
    Private Sub lv同期時刻_バインド()
        Dim lvi As ListViewItem

        ' The item text "program" is what btn変更_Click checks to write Program.SyncTime.xml instead
        ' of a subject file.
        lvi = New ListViewItem("program")
        lvi.SubItems.Add("プログラム")
        lvi.SubItems.Add(CommonCode.NothingToAnyValue(Dalrorio.ProgramSyncTimeLocal, ""))
        lv同期時刻.Items.Add(lvi)

        For Each target As 科目 In Dalrorio.科目c
            ' The subject ID becomes the item text, which btn変更_Click uses as the file name, e.g.
            ' ID "A1" is saved to A1.SyncTime.xml.
            lvi = New ListViewItem(target.科目ID)
            lvi.SubItems.Add(target.科目マスター.科目名)
            lvi.SubItems.Add(CommonCode.NothingToAnyValue(target.SubjectSyncTimeLocal, ""))
            lv同期時刻.Items.Add(lvi)
        Next
    End Sub


    Private Sub btn変更_Click(sender As Object, e As EventArgs) Handles btn変更.Click
        If lv同期時刻.SelectedItems.Count = 0 Then
            MsgBox("対象を選択してください")
            Exit Sub
        End If

        Using frm As New Form
        frm.StartPosition = FormStartPosition.CenterScreen
        Dim dtp As New DateTimePicker
        dtp.MinDate = New DateTime(1985, 6, 20)
        ' Dates after today cannot be picked.
        dtp.MaxDate = DateTime.Today
        dtp.CustomFormat = "MMMM dd, yyyy - dddd"
        dtp.Format = DateTimePickerFormat.Custom
        dtp.ShowCheckBox = False
        dtp.ShowUpDown = False
        frm.Controls.Add(dtp)
        Dim btn As New Button
        btn.Top = dtp.Height + 4
        btn.Text = "OK"
        btn.DialogResult = DialogResult.OK
        frm.Controls.Add(btn)
        ' Closing the dialog any other way writes nothing and skips the restart.
        If frm.ShowDialog <> DialogResult.OK Then Exit Sub

        ' Every selected row gets the same picked value.
        For Each lvi As ListViewItem In lv同期時刻.SelectedItems

            If lvi.Text = "program" Then
                CommonCode.DataContractシリアル化(Of Nullable(Of DateTime))(New Nullable(Of DateTime)(dtp.Value), Dalrorio.GetPath(DalrorioPath.SyncTime, "") + "\Program.SyncTime.xml")

            Else
                CommonCode.DataContractシリアル化(Of Nullable(Of DateTime))(New Nullable(Of DateTime)(dtp.Value), Dalrorio.GetPath(DalrorioPath.SyncTime, "") + "\" + lvi.Text + ".SyncTime.xml")
            End If
        Next
        End Using

        ' The list is not rebound here, and the restart only runs after OK.
        Application.Restart()

    End Sub

    Private Sub lv同期時刻_DoubleClick(sender As Object, e As EventArgs) Handles lv同期時刻.DoubleClick
        ' The handler ignores its arguments, so Nothing is passed.
        btn変更_Click(Nothing, Nothing)
    End Sub

    Private Sub btnCSV出力_Click(sender As Object, e As EventArgs) Handles btnCSV出力.Click
        Dim fld As New FolderBrowserDialog

        If fld.ShowDialog <> DialogResult.OK Then Exit Sub
        Dim dt As New DataTable("CurrentSyncTime")
        dt.Columns.Add("科目ID")
        dt.Columns.Add("科目名")
        dt.Columns.Add("SyncTime")
        Dim dr As DataRow
        dr = dt.NewRow
        ' Unlike the list, the CSV starts with an extra LatestSyncTime row.
        dr("科目ID") = "LatestSyncTime"
        dr("科目名") = "LatestSyncTime"
        dr("SyncTime") = CommonCode.NothingToAnyValue(Dalrorio.LatestSynctimeLocal, "")
        dt.Rows.Add(dr)
        dr = dt.NewRow
        dr("科目ID") = "ProgramSynctime"
        dr("科目名") = "ProgramSynctime"
        dr("SyncTime") = CommonCode.NothingToAnyValue(Dalrorio.ProgramSyncTimeLocal, "")
        dt.Rows.Add(dr)
        For Each target As 科目 In Dalrorio.科目c
            dr = dt.NewRow
            dr("科目ID") = target.科目ID
            dr("科目名") = target.科目マスター.科目名
            dr("SyncTime") = CommonCode.NothingToAnyValue(target.SubjectSyncTimeLocal, "")
            dt.Rows.Add(dr)

        Next

        CommonCode.DataTableToCSV(dt, fld.SelectedPath + "\CurrentSyncTime.csv", "", False)
        MsgBox("出力しました")

    End Sub
End Class
