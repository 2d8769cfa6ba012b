' ps管理ツール: the カスタム科目 tab, the school's custom subjects (questions picked from the installed
' subjects) and the courses they are published to (a course lists them in コース科目, as
' psService.カスタム科目's indexer reads it).
Partial Public Class ps管理ツール

    ''' <summary>
    ''' Looks the subject up by the first selected row's text (its 科目ID column) in psApp.カスタム科目c. It
    ''' returns Nothing when no row is selected, when the collection is Nothing, or when no ID
    ''' matches. 更新 edits the returned instance in place, and 削除 removes it by reference.
    ''' </summary>
    Private ReadOnly Property 選択カスタム科目 As psService.カスタム科目
        Get
            If lvカスタム科目.SelectedItems.Count = 0 Then Return Nothing
            Return psApp.カスタム科目c?.FirstOrDefault(Function(x) x.科目ID = lvカスタム科目.SelectedItems(0).Text)
        End Get
    End Property

    ''' <summary>The questions of the selected subject as edited here; 更新 sends them.</summary>
    Private m_カスタム問題 As New List(Of カスタム問題)

    ''' <summary>
    ''' Rebuilds the list from psApp.カスタム科目c and then the detail pane. The row values follow the
    ''' columns 一覧ビルド gives lvカスタム科目: 科目ID, 科目名, 試験, 試験時間_分, 問題数. 選択 is the 科目ID to reselect, such
    ''' as a subject just added or updated.
    ''' </summary>
    Private Sub カスタム科目バインド(Optional ByVal 選択 As String = Nothing)
        lvカスタム科目.Items.Clear()
        For Each k In If(psApp.カスタム科目c, {})
            ' The 試験 column reads "試験" only when 試験 holds True. 問題数 counts カスタム問題c and is 0 when
            ' it is Nothing.
            Dim item = 行(k.科目ID, k.科目名, If(k.試験.GetValueOrDefault, "試験", ""), k.試験時間_分, If(k.カスタム問題c, {}).Length)
            item.Selected = k.科目ID = 選択
            lvカスタム科目.Items.Add(item)
        Next
        カスタム科目詳細バインド()
    End Sub

    ''' <summary>
    ''' Every change of selection, clearing it included, reloads the detail pane. That replaces
    ''' m_カスタム問題, so question edits not yet sent with 更新 are dropped.
    ''' </summary>
    Private Sub lvカスタム科目_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvカスタム科目.SelectedIndexChanged
        カスタム科目詳細バインド()
    End Sub

    ''' <summary>
    ''' k(コースID) is the subject's indexer, true when that course publishes it. With no selection the
    ''' fields are emptied, every course is unchecked and the editing area is disabled.
    ''' </summary>
    Private Sub カスタム科目詳細バインド()
        Dim k = 選択カスタム科目
        txtカスタム科目_科目ID.Text = k?.科目ID
        txtカスタム科目_科目名.Text = k?.科目名
        ck試験.Checked = k IsNot Nothing AndAlso k.試験.GetValueOrDefault
        txt試験時間_分.Text = If(k?.試験時間_分 Is Nothing, "", CStr(k.試験時間_分))
        ' The names of the courses that publish k, joined with "、"; empty when nothing is
        ' selected.
        txtカスタム科目_コース.Text = If(k Is Nothing, "", String.Join("、", If(psApp.コースc, {}).Where(Function(c) k(c.コースID)).Select(Function(c) c.コース名)))
        ckl公開するコース.Items.Clear()
        For Each c In If(psApp.コースc, {})
            ' The check items follow the order of psApp.コースc. 更新 pairs check item i with コースc(i),
            ' so the two must stay aligned.
            ckl公開するコース.Items.Add(c.コース名, k IsNot Nothing AndAlso k(c.コースID))
        Next
        ' Sorted by 表示順 so that list position and 表示順 agree once カスタム問題バインド renumbers them.
        m_カスタム問題 = If(k?.カスタム問題c, {}).OrderBy(Function(x) x.表示順).ToList
        カスタム問題バインド()
        ' With no subject selected, questions and courses can't be edited.
        SplitContainerカスタム科目問題メイン.Enabled = k IsNot Nothing
    End Sub

    ''' <summary>
    ''' Only ticks the boxes; nothing changes on the service until 更新.
    ''' </summary>
    Private Sub btn公開するコース_すべて選択_Click(sender As Object, e As EventArgs) Handles btn公開するコース_すべて選択.Click
        For i = 0 To ckl公開するコース.Items.Count - 1
            ckl公開するコース.SetItemChecked(i, True)
        Next
    End Sub

    Private Sub btn公開するコース_すべて解除_Click(sender As Object, e As EventArgs) Handles btn公開するコース_すべて解除.Click
        For i = 0 To ckl公開するコース.Items.Count - 1
            ckl公開するコース.SetItemChecked(i, False)
        Next
    End Sub

    ''' <summary>
    ''' 表示順 is rewritten from list position (1..n) on each bind, so the numbers stay gap-free after
    ''' additions, deletions and moves. For example, after deleting the second of three questions,
    ''' the former third gets 2. 選択 is the zero-based index to select; -1 selects none.
    ''' </summary>
    Private Sub カスタム問題バインド(Optional ByVal 選択 As Integer = -1)
        lvカスタム問題.Items.Clear()
        For i = 0 To m_カスタム問題.Count - 1
            Dim q = m_カスタム問題(i)
            q.表示順 = i + 1
            ' The row text is 表示順, which 削除 and 移動 read back to find the list entries.
            lvカスタム問題.Items.Add(行(q.表示順, q.科目ID, q.問題ID, 科目名(q.科目ID))).Selected = i = 選択
        Next
        ' Shows the count, e.g. "3問" for three questions.
        lbl_lvカスタム問題_msg.Text = If(m_カスタム問題.Count = 0, "問題がありません", m_カスタム問題.Count & "問")
    End Sub

    Private Sub btnカスタム科目_ツール_Click(sender As Object, e As EventArgs) Handles btnカスタム科目_ツール.Click
        ' The negative Y of the menu's height opens it with its bottom at the button's top-left
        ' corner, i.e. above the button.
        Contextカスタム科目.Show(btnカスタム科目_ツール, New Point(0, -Contextカスタム科目.Height))
    End Sub

    ''' <summary>
    ''' A new subject of the school from psカスタム科目 (name, exam and its minutes; 0 minutes when it is no
    ''' exam, since クラウドカスタム科目 reads both values); its questions follow.
    ''' </summary>
    Private Sub btnカスタム科目_新規_Click(sender As Object, e As EventArgs) Handles btnカスタム科目_新規.Click, menuカスタム科目_新規.Click
        ' The new subject is sent at once, with no questions; they are added afterwards and sent
        ' with 更新.
        Using dlg As New psカスタム科目
            If dlg.ShowDialog <> DialogResult.OK Then Exit Sub
            ' A blank name stops here, before anything is sent.
            If dlg.txtカスタム科目_科目名.Text.Trim = "" Then MsgBox("科目名を入力してください") : Exit Sub
            カスタム科目を追加(New psService.カスタム科目 With {.スクールID = psApp.スクールID, .科目名 = dlg.txtカスタム科目_科目名.Text.Trim,
                .試験 = dlg.ck試験.Checked, .試験時間_分 = If(dlg.ck試験.Checked, CInt(dlg.txt試験時間_分.Text), 0), .カスタム問題c = {}})
        End Using
    End Sub

    ''' <summary>
    ''' Shared by 新規 and インポート. The subject the service returns replaces k, so the returned object
    ''' is the one cached and reselected by its 科目ID.
    ''' </summary>
    Private Sub カスタム科目を追加(ByVal k As psService.カスタム科目)
        k = ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of psService.カスタム科目, psService.カスタム科目)(AddressOf psApp.Service.AddCustomSubject, k, "カスタム科目を登録しています"))
        ' A new array with the subject last; a Nothing cache is treated as empty.
        psApp.カスタム科目c = If(psApp.カスタム科目c, {}).Concat({k}).ToArray
        カスタム科目バインド(k.科目ID)
    End Sub

    ''' <summary>Sends the subject as edited, then the courses whose publication of it changed (their コース科目).</summary>
    Private Sub btnカスタム科目_更新_Click(sender As Object, e As EventArgs) Handles btnカスタム科目_更新.Click
        ' Validation comes first, then the subject is sent, then each course whose publication
        ' changed. The course loop reads k(c.コースID), which reflects the courses before they are
        ' edited.
        Dim k = 選択カスタム科目
        If k Is Nothing Then MsgBox("カスタム科目を選択してください") : Exit Sub
        If txtカスタム科目_科目名.Text.Trim = "" Then MsgBox("科目名を入力してください") : Exit Sub
        ' Minutes are required only for an exam; without one they are ignored and sent as 0.
        If ck試験.Checked AndAlso Not IsNumeric(txt試験時間_分.Text) Then MsgBox("試験時間（分）を入力してください") : Exit Sub
        ' A published subject is made from its questions' subjects (クラウドカスタム科目.科目マスターFactory): it needs one at least.
        If ckl公開するコース.CheckedIndices.Count > 0 AndAlso m_カスタム問題.Count = 0 Then MsgBox("問題のないカスタム科目はコースに公開できません") : Exit Sub
        ' k is the instance held in psApp.カスタム科目c, so these assignments update the cached list as
        ' well as what is sent.
        k.科目名 = txtカスタム科目_科目名.Text.Trim
        k.試験 = ck試験.Checked
        k.試験時間_分 = If(ck試験.Checked, CInt(txt試験時間_分.Text), 0)
        ' Questions go in their displayed order, with the 表示順 that カスタム問題バインド assigned.
        k.カスタム問題c = m_カスタム問題.ToArray
        ServiceClientRun.再試行(Sub(sc) sc.RunSub1(Of psService.カスタム科目)(AddressOf psApp.Service.UpdateCustomSubject, k, "カスタム科目を更新しています"))
        Dim コースc = If(psApp.コースc, {})
        ' Check item i stands for course i of psApp.コースc, as bound in the detail pane.
        For i = 0 To コースc.Length - 1
            Dim c = コースc(i), 公開 = ckl公開するコース.GetItemChecked(i)
            ' Only courses whose ticked state differs from their current publication are sent. A
            ' course that is ticked and already publishes the subject is skipped.
            If 公開 = k(c.コースID) Then Continue For
            ' Drops the subject's ID (and any empty entries) from the comma list, then appends it
            ' when publishing. With 科目ID 12, unpublishing "A,12,B" gives "A,B", and publishing on
            ' "A,B" gives "A,B,12".
            Dim 科目 = If(c.コース科目, "").Split({","c}, StringSplitOptions.RemoveEmptyEntries).Where(Function(x) x <> k.科目ID).ToList
            If 公開 Then 科目.Add(k.科目ID)
            c.コース科目 = String.Join(",", 科目)
            コースを更新する(c, "コースを更新しています")
        Next
        カスタム科目バインド(k.科目ID)
        コース設定バインド()
    End Sub

    ''' <summary>
    ''' Removes the subject on the service and from the cache. Courses' コース科目 lists are not edited
    ''' here.
    ''' </summary>
    Private Sub btnカスタム科目_削除_Click(sender As Object, e As EventArgs) Handles btnカスタム科目_削除.Click, menuカスタム科目_削除.Click
        Dim k = 選択カスタム科目
        If k Is Nothing Then MsgBox("カスタム科目を選択してください") : Exit Sub
        If MsgBox("「" & k.科目名 & "」を削除します。よろしいですか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        ' The service takes an array of integer IDs; this call passes one.
        ServiceClientRun.再試行(Sub(sc) sc.RunSub1(Of Integer())(AddressOf psApp.Service.DeleteCustomSubjects, {CInt(k.科目ID)}, "カスタム科目を削除しています"))
        ' Filters by reference, since k is the very object 選択カスタム科目 took from this array.
        psApp.カスタム科目c = psApp.カスタム科目c.Where(Function(x) x IsNot k).ToArray
        カスタム科目バインド()
    End Sub

    ''' <summary>The selected subject (name, exam, questions) as a DataContract XML file, for another school's import.</summary>
    Private Sub menuカスタム科目_エクスポート_Click(sender As Object, e As EventArgs) Handles menuカスタム科目_エクスポート.Click
        Dim k = 選択カスタム科目
        If k Is Nothing Then MsgBox("カスタム科目を選択してください") : Exit Sub
        ' The file name defaults to the subject's name.
        Using dlg As New SaveFileDialog With {.Filter = "XML(*.xml)|*.xml", .FileName = k.科目名 & ".xml", .RestoreDirectory = True}
            If dlg.ShowDialog <> DialogResult.OK Then Exit Sub
            ' The whole object is written, including its スクールID, 科目ID and questions.
            CommonCode.DataContractシリアル化(k, dlg.FileName)
        End Using
    End Sub

    ''' <summary>An exported subject becomes a new subject of this school.</summary>
    Private Sub menuカスタム科目_インポート_Click(sender As Object, e As EventArgs) Handles menuカスタム科目_インポート.Click
        Using dlg As New OpenFileDialog With {.Filter = "XML(*.xml)|*.xml", .CheckFileExists = True, .RestoreDirectory = True}
            If dlg.ShowDialog <> DialogResult.OK Then Exit Sub
            ' Whatever スクールID and 科目ID the file holds, the subject is added to this school. The
            ' one shown afterwards is the object the service returns.
            Dim k = CommonCode.DataContract非シリアル化(Of psService.カスタム科目)(dlg.FileName)
            k.スクールID = psApp.スクールID
            カスタム科目を追加(k)
        End Using
    End Sub

#Region "カスタム問題"
    ''' <summary>Questions of the installed subjects, picked in ps常に正解にする問題を追加 ("科目ID-問題ID").</summary>
    Private Sub btnカスタム問題_追加_Click(sender As Object, e As EventArgs) Handles btnカスタム問題_追加.Click, menuカスタム問題_追加.Click
        ' Questions go into m_カスタム問題, which belongs to the selected subject, so one is required.
        If 選択カスタム科目 Is Nothing Then MsgBox("カスタム科目を選択してください") : Exit Sub
        Using dlg As New ps常に正解にする問題を追加
            dlg.Text = "カスタム問題の追加"
            If dlg.ShowDialog <> DialogResult.OK Then Exit Sub
            ' Each ID is "科目ID-問題ID": p(0) is the subject and p(1) the question number.
            For Each id In dlg.常に正解にする問題ID
                Dim p = id.Split("-"c)
                ' A question already in the list is skipped, so picking it twice keeps one entry.
                ' New entries go last and get their 表示順 at the next bind.
                If m_カスタム問題.Any(Function(x) x.科目ID = p(0) AndAlso x.問題ID = CInt(p(1))) Then Continue For
                m_カスタム問題.Add(New カスタム問題 With {.科目ID = p(0), .問題ID = CInt(p(1))})
            Next
        End Using
        カスタム問題バインド()
    End Sub

    ''' <summary>
    ''' Each selected row's 表示順 finds its entry, which matches list position since the last bind.
    ''' Selecting rows 2 and 4 of 5 leaves three, renumbered 1 to 3. Nothing is sent until 更新.
    ''' </summary>
    Private Sub btnカスタム問題_削除_Click(sender As Object, e As EventArgs) Handles btnカスタム問題_削除.Click, menuカスタム問題_削除.Click
        If lvカスタム問題.SelectedItems.Count = 0 Then MsgBox("問題を選択してください") : Exit Sub
        Dim 表示順 = lvカスタム問題.SelectedItems.Cast(Of ListViewItem).Select(Function(x) CInt(x.Text)).ToList
        m_カスタム問題.RemoveAll(Function(x) 表示順.Contains(x.表示順))
        カスタム問題バインド()
    End Sub

    Private Sub btnカスタム問題_上へ_Click(sender As Object, e As EventArgs) Handles btnカスタム問題_上へ.Click, menuカスタム問題_上へ.Click
        カスタム問題を移動(-1)
    End Sub

    Private Sub btnカスタム問題_下へ_Click(sender As Object, e As EventArgs) Handles btnカスタム問題_下へ.Click, menuカスタム問題_下へ.Click
        カスタム問題を移動(1)
    End Sub

    ''' <summary>Swaps the selected question with its neighbour above (-1) or below (1).</summary>
    Private Sub カスタム問題を移動(ByVal 方向 As Integer)
        ' Only the first selected row moves.
        If lvカスタム問題.SelectedItems.Count = 0 Then MsgBox("問題を選択してください") : Exit Sub
        ' i is the zero-based position from 表示順. Row "3" moving up (-1) gives i = 2 and j = 1.
        Dim i = CInt(lvカスタム問題.SelectedItems(0).Text) - 1, j = i + 方向
        ' Moving the top row up, or the bottom row down, does nothing.
        If j < 0 OrElse j >= m_カスタム問題.Count Then Exit Sub
        Dim q = m_カスタム問題(i)
        m_カスタム問題(i) = m_カスタム問題(j)
        ' Rebinding selects j, so repeated clicks keep moving the same question.
        m_カスタム問題(j) = q
        カスタム問題バインド(j)
    End Sub
#End Region

End Class
