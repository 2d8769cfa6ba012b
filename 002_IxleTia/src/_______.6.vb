''' <summary>
''' Dialog that lists content entries derived from the current subject's guide files and lets the
''' user choose either all content or specific checked entries before confirming.
''' </summary>
Public Class 解説印刷の設定

    Private Sub frm_リセット_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = DalrorioIcon

        DalrorioSettings.AllControls設定(Me, {Me.cklコンテンツリスト}, False)

        Dim コンテンツリスト As New List(Of String)

        ' Only files whose names start with the current subject ID followed by a dot are scanned.
        For Each ファイルパス As String In IO.Directory.GetFiles(GetPath(DalrorioPath.Guide, ""), Dalrorio.科目.科目ID & ".*")
            ' The fourth dot-separated part of each file name, passed through 文字列から数字を除去, becomes
            ' one content entry.
            Dim コンテンツ = 文字列から数字を除去(IO.Path.GetFileName(ファイルパス).Split(".")(3))
            コンテンツリスト.Add(コンテンツ)
        Next

        ' Distinct makes each content entry appear once in the checklist.
        For Each コンテンツ In コンテンツリスト.Distinct
            cklコンテンツリスト.Items.Add(コンテンツ)
        Next
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' Choosing specific content needs at least one checked entry; otherwise a message shows
        ' and the dialog stays open.
        If rb指定する.Checked = True AndAlso cklコンテンツリスト.CheckedItems.Count = 0 Then
            MsgBox(GetResourceString("r161119130110516", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub キャンセル_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 閉じる.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub rbすべてのコンテンツ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbすべてのコンテンツ.CheckedChanged
        ' The checklist is enabled only while the specify option is selected.
        cklコンテンツリスト.Enabled = rb指定する.Checked
    End Sub

End Class
