''' <summary>
''' Shows the server's subject list and replaces it with the local subject master. On load the form
''' downloads the subjects into m_科目, adds the three list columns, then binds one row per subject,
''' with 〇 for an exam subject. A ServiceClientRunException is swallowed, so binding then shows
''' whatever m_科目 holds; other exceptions are rethrown. Sync copies every local master entry into
''' service objects, deletes the server subjects by the IDs in m_科目, and empties m_科目 before adding.
''' If deletion fails, the old rows stay. If the add fails after deletion, the list shows empty
''' instead of rows that were deleted. Otherwise it holds what the server returned.
''' </summary>
Public Class ps科目
    Private Sub lv科目_ビルド()
        lv科目.Columns.Add("科目ID", 100, HorizontalAlignment.Left)
        lv科目.Columns.Add("科目名", 200, HorizontalAlignment.Left)
        lv科目.Columns.Add("試験", 60, HorizontalAlignment.Center)
    End Sub
    Private m_科目() As psService.科目
    Private Sub lv科目_バインド()
        lv科目.Items.Clear()
        If m_科目 Is Nothing Then Exit Sub
        For Each i As psService.科目 In m_科目
            Dim o As New ListViewItem(i.科目ID)
            o.SubItems.Add(i.科目名)
            If i.試験 = True Then
                o.SubItems.Add("〇")
            Else
                o.SubItems.Add("")
            End If
            Me.lv科目.Items.Add(o)
        Next
    End Sub

    Private Sub btn閉じる_Click(sender As Object, e As EventArgs) Handles btn閉じる.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Async Sub ps科目_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = DalrorioIcon
        AllControls設定(Me, Nothing, False)

        Dim service As New ServiceClientRun
        Try
            Me.m_科目 = Await service.RunFuncAsync(Of psService.科目())(AddressOf psApp.Service.GetSubjectsAsync, "科目をダウンロードしています")
        Catch ex As ServiceClientRunException
        Catch ex As Exception
            Throw ex
        End Try
        lv科目_ビルド()
        lv科目_バインド()
    End Sub

    Private Async Sub btn同期_Click(sender As Object, e As EventArgs) Handles btn同期.Click
        Dim insert科目 As New List(Of psService.科目)
        For Each i As 科目マスター In Dalrorio.科目マスターc
            Dim o As New psService.科目
            o.科目ID = i.科目ID
            o.科目名 = i.科目名
            o.試験 = i.試験
            o.OfficeVersion = i.OfficeVersion
            insert科目.Add(o)
        Next

        Dim service As New ServiceClientRun
        Try
            '削除してから追加しないと同じキーで追加できないので削除する前にサーバー側の情報を引き出さないといけない
            If Me.m_科目 IsNot Nothing Then
                Await service.RunSub1Async(Of String())(AddressOf psApp.Service.DeleteSubjectsAsync, Me.m_科目.Select(Function(x) x.科目ID).ToArray, "科目を削除しています")
            End If
            Me.m_科目 = New psService.科目() {}

            Me.m_科目 = Await service.RunFunc1Async(Of psService.科目(), psService.科目())(AddressOf psApp.Service.AddRangeSubjectAsync, insert科目.ToArray, "科目を追加しています")
        Catch ex As ServiceClientRunException
        Catch ex As Exception
            Throw ex
        End Try
        lv科目_バインド()
    End Sub
End Class
