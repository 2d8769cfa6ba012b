''' <summary>
''' Shows six entries in a list, all preselected, and reports the user's choice through
''' DialogResult: OK or a double-click on the list is accepted only while at least one entry stays
''' selected, and Cancel returns at once.
''' </summary>
Public Class 一括処理設定
    Private Sub 一括処理設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = Dalrorio.DalrorioIcon
        DalrorioSettings.AllControls設定(Me, New Control() {}, False)

        Me.lvアイテム.Items.Add("デモ").Selected = True
        Me.lvアイテム.Items.Add("解説").Selected = True
        Me.lvアイテム.Items.Add("リソース").Selected = True
        Me.lvアイテム.Items.Add("シミュレーション").Selected = True
        Me.lvアイテム.Items.Add("指導書").Selected = True
        Me.lvアイテム.Items.Add("完成例").Selected = True

        Me.lvアイテム.Select()
    End Sub

    ''' <summary>
    ''' Double-clicking the list confirms exactly like the OK button.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click, lvアイテム.DoubleClick
        If Me.lvアイテム.SelectedItems.Count = 0 Then
            MsgBox("アイテムを指定してください")
            Return
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
