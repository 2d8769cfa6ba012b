' ps運用ツール (operator tool), course tab (コース登録): new, update and deletion of courses, their CSV upload and download, the
' course's users, and locking and unlocking its exams (psTestUnlocks / psOfficeUnlocks of the course).
Partial Public Class ps運用ツール

    ''' <summary>On while the Office boxes show the selected exam's state (their handlers then write nothing).</summary>
    Private m_試験バインド中 As Boolean

    ''' <summary>
    ''' Shared guard for the course tab: with no course selected it shows the message and returns
    ''' False.
    ''' </summary>
    Private Function コースを選択している() As Boolean
        If lvコースc.SelectedItems.Count <> 0 Then Return True
        MsgBox("コースを選択してください。")
        Return False
    End Function

    ''' <summary>
    ''' Every selection change rebuilds the course details, the exam locks and the user list for the
    ''' newly selected course (or clears them).
    ''' </summary>
    Private Sub lvコースc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvコースc.SelectedIndexChanged
        コース詳細_データバインド()
        lv試験バインド()
        lv利用者c_データバインド()
    End Sub

    Private Sub lvコースc_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lvコースc.ColumnClick
        ' The clicked column is handed to the shared sorter before Sort, so the comparer orders by
        ' that column.
        lvコースItemSorter.Column = e.Column
        lvコースc.Sort()
    End Sub

    Private Sub lv利用者c_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lv利用者c.ColumnClick
        lv利用者cItemSorter.Column = e.Column
        lv利用者c.Sort()
    End Sub

    ''' <summary>The users of the selected course and their number.</summary>
    Private Sub lv利用者c_データバインド()
        ' The list is cleared first, so with no course selected it stays empty and the count shows
        ' 0.
        lv利用者c.Items.Clear()
        Dim c = 選択コース
        Dim 利用者c As psService.利用者() = {}
        If c IsNot Nothing Then
            Dim sc As New ServiceClientRun
            ' GetUsersByCourseID is retried until it succeeds.
            Do : Try
                    利用者c = sc.RunFunc1(Of Integer, psService.利用者())(AddressOf psApp.Service.GetUsersByCourseID, c.コースID, "")
                    Exit Do
                Catch ex As ServiceClientRunException
                End Try : Loop
        End If
        For Each u In 利用者c
            lv利用者c.Items.Add(New ListViewItem({CStr(u.利用者ID), u.利用者ログインID, u.利用者名}))
        Next
        lbl人数.Text = "人数：" & 利用者c.Length
    End Sub

    Private Sub btnツールc_Click(sender As Object, e As EventArgs) Handles btnツールc.Click
        ' A Y offset of minus the menu's height puts the menu's bottom edge at the button's top,
        ' so it opens above the button.
        Contextツールc.Show(btnツールc, New Point(0, -Contextツールc.Height))
    End Sub

    Private Sub btn新規c_Click(sender As Object, e As EventArgs) Handles btn新規c.Click
        ' InputBox returns an empty string on cancel, so cancelling and a blank name both end
        ' here.
        Dim コース名 = InputBox("コース名", Text).Trim
        If コース名 = "" Then Exit Sub
        ' The duplicate check compares the trimmed name with the names in psApp.コースc.
        If psApp.コースc.Any(Function(x) x.コース名 = コース名) Then MsgBox("同じコース名がすでに登録されています。") : Exit Sub
        コース一覧を更新(コース登録(コース名).コースID)
    End Sub

    ''' <summary>Registers a course of the school with the defaults a school's first course gets (psご利用申し込み).</summary>
    Private Function コース登録(ByVal コース名 As String) As psService.コース
        ' Besides the name and school, the course gets the school's subjects, empty exam locks
        ' (psTestUnlocks = ""), a weekly mail on 定期メール曜日値 1 and 未利用日数 7.
        Dim Course As New psService.コース With {.スクールID = psApp.スクールID, .コース名 = コース名, .メールサポート有効 = False,
            .一度ナレローを使ってみませんかメール = True, .ナレローを使っていますかメール = True, .お久しぶりですメール = True,
            .習熟度Cの問題が無くなりましたメール = True, .すべての問題の習熟度がAになりましたメール = True, .管理者にもメールを送信する = True,
            .定期メール曜日 = True, .定期メール曜日値 = 1, .定期メール毎日 = False, .定期メール日付 = False, .定期メール日付値 = "",
            .定期メール月初 = False, .定期メール月末 = False, .未利用日数 = 7, .登録日 = Date.UtcNow, .コース科目 = psApp.スクール.スクール科目, .psTestUnlocks = ""}
        Dim sc As New ServiceClientRun
        Do : Try
                ' The course returned by AddCourseReturn replaces the local one, so callers get
                ' the server's コースID, which btn新規c uses to select the new row.
                Course = sc.RunFunc1(Of psService.コース, psService.コース)(AddressOf psApp.Service.AddCourseReturn, Course, "コースを登録しています")
                Exit Do
            Catch ex As ServiceClientRunException
            End Try : Loop
        ' Each new course is appended to psApp.コースc at once, so later name checks in the same run
        ' already see it.
        psApp.コースc = psApp.コースc.Concat({Course}).ToArray
        Return Course
    End Function

    ''' <summary>Courses from a CSV without headings, one コース名 a row; names the school has already are skipped.</summary>
    Private Sub menuコース情報をアップロード_Click(sender As Object, e As EventArgs) Handles menuコース情報をアップロード.Click
        Dim strMsg = "次のようなCSVファイルを指定してください" & vbCrLf & "見出しなし" & vbCrLf & "1列目：コース名" & vbCrLf & vbCrLf &
                     "（CSVファイルの例）" & vbCrLf & "1年A組" & vbCrLf & "1年B組"
        If MsgBox(strMsg, MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        Dim dialog As New OpenFileDialog With {.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal),
            .Filter = GetResourceString("r161119162138681", "IxleTia.LocalizeResourceString") & "(*.CSV;*.csv)|*.CSV;*.csv|" & GetResourceString("r161116110224828", "IxleTia.LocalizeResourceString") & "(*.*)|*.*",
            .FilterIndex = 1, .Title = "アップロードするコース情報のCSVファイルを選択", .RestoreDirectory = True, .CheckFileExists = True, .CheckPathExists = True}
        If dialog.ShowDialog <> DialogResult.OK Then Exit Sub
        ' Nothing means the file could not be read, and an empty list means it has no rows. Each
        ' case has its own message.
        Dim list = CSVToList_エンコード取得(dialog.FileName)
        If list Is Nothing Then MsgBox(GetResourceString("r161119162242855", "IxleTia.LocalizeResourceString")) : Exit Sub
        If list.Count = 0 Then MsgBox(GetResourceString("r161119162646650", "IxleTia.LocalizeResourceString"), MsgBoxStyle.Information) : Exit Sub
        ' A single bad row (not exactly one column, or a blank name) stops the whole upload before
        ' anything is registered.
        If list.Any(Function(r) r.Length <> 1 OrElse r(0).Trim = "") Then MsgBox("CSVファイルの列の数が正しくありません。各行をコース名の1列にしてください。", MsgBoxStyle.Information) : Exit Sub
        ' Names are trimmed before Distinct, so "1年A組" and " 1年A組 " become one course. Each new
        ' name is registered with its own call.
        For Each 名前 In list.Select(Function(r) r(0).Trim).Distinct.ToArray
            If Not psApp.コースc.Any(Function(x) x.コース名 = 名前) Then コース登録(名前)
        Next
        コース一覧を更新(Nothing)
        MsgBox(GetResourceString("r161119162303008", "IxleTia.LocalizeResourceString"))
    End Sub

    ''' <summary>The course list as shown (CourseInfo.csv), as the administrators' list is written.</summary>
    Private Sub menuコース情報をダウンロード_Click(sender As Object, e As EventArgs) Handles menuコース情報をダウンロード.Click
        一覧をCSVファイルに保存(lvコースc, "CourseInfo.csv", "コース一覧をCSVファイルに保存")
    End Sub

    ''' <summary>Lists the courses again (selecting コースID) with the course lists of the user tab.</summary>
    Private Sub コース一覧を更新(ByVal コースID As Integer?)
        ' Passing Nothing leaves every row unselected. Otherwise only the row whose text equals
        ' the コースID is selected.
        lvコースc_データバインド()
        For Each item As ListViewItem In lvコースc.Items
            item.Selected = コースID.HasValue AndAlso CStr(コースID.Value) = item.Text
        Next
        利用者絞り込み_バインド()
        利用者ページ_バインド()
    End Sub

    ''' <summary>The selected course's name and settings (the exam locks with them).</summary>
    Private Sub btn更新c_Click(sender As Object, e As EventArgs) Handles btn更新c.Click
        If Not コースを選択している() Then Exit Sub
        If txtコース名c.Text.Trim = "" Then MsgBox("コース名を設定してください。") : Exit Sub
        Dim c = 選択コース
        ' The trimmed name is saved, matching the empty check above.
        c.コース名 = txtコース名c.Text.Trim
        c.過去の試験結果を表示する = ck過去の試験結果を表示する.Checked
        c.試験直後に試験結果を表示しない = ck試験直後に試験結果を表示しない.Checked
        c.習熟度をダウンさせる = ck習熟度をダウンさせる.Checked
        c.習熟度の連続アップを許可する = ck習熟度の連続アップを許可する.Checked
        c.ダミー = ckダミー.Checked
        c.目標正答確率指定有効 = ck目標正答確率を指定する.Checked
        c.目標正答確率指定値 = TrackBar目標正答確率指定値.Value
        コース更新(c)
        コース一覧を更新(c.コースID)
    End Sub

    ''' <summary>UpdateCourse, with the course's unlock objects written back into its strings.</summary>
    Private Sub コース更新(ByVal c As psService.コース)
        ' The unlock objects are serialized back into the string fields first, so changes made to
        ' the objects are part of the update that is sent.
        c.psTestUnlocks = DataContractシリアル化ToString(c.psTestUnlocksObject)
        c.psOfficeUnlocks = DataContractシリアル化ToString(c.psOfficeUnlocksObject)
        Dim sc As New ServiceClientRun
        ' UpdateCourse is retried until it succeeds.
        Do : Try
                sc.RunSub1(Of psService.コース)(AddressOf psApp.Service.UpdateCourse, c, GetResourceString("r161119165036236", "IxleTia.LocalizeResourceString"))
                Exit Do
            Catch ex As ServiceClientRunException
            End Try : Loop
    End Sub

    ''' <summary>The selected courses; their administrator links go with them.</summary>
    Private Sub btn削除c_Click(sender As Object, e As EventArgs) Handles btn削除c.Click, menu削除c.Click
        If Not コースを選択している() Then Exit Sub
        If MsgBox("選択したコースを削除します。コースの利用者は、コースに属さない利用者になります。よろしいですか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        ' The IDs are read from the rows' text, and that text is the コースID.
        Dim コースID = lvコースc.SelectedItems.Cast(Of ListViewItem).Select(Function(x) CInt(x.Text)).ToArray
        Dim sc As New ServiceClientRun
        ' Deletion and the re-reading of the course-administrator links share one retry block, so
        ' a failed re-read sends the deletion again as well.
        Do : Try
                sc.RunSub1(Of Integer())(AddressOf psApp.Service.DeleteCourses, コースID, GetResourceString("r161120054703795", "IxleTia.LocalizeResourceString"))
                コース管理者c = sc.RunFunc1(Of String, psService.コース管理者())(AddressOf psApp.Service.GetCourseAdministratorsBySchoolID, psApp.スクールID, "")
                Exit Do
            Catch ex As ServiceClientRunException
            End Try : Loop
        ' The local course list is filtered rather than re-read. The admin tab is then rebound
        ' because コース管理者c was replaced.
        psApp.コースc = psApp.コースc.Where(Function(x) Not コースID.Contains(x.コースID)).ToArray
        コース一覧を更新(Nothing)
        lv管理者a_データバインド()
    End Sub

#Region "試験のロックと解除"
    ''' <summary>Each selected exam flips between locked and unlocked for the selected course, which is saved.</summary>
    Private Sub btn試験のロックと解除_Click(sender As Object, e As EventArgs) Handles btn試験のロックと解除.Click, lv試験.DoubleClick
        ' Exams are listed only while a course is selected (lv試験バインド clears the list otherwise),
        ' so a selected exam means 選択コース is set.
        If lv試験.SelectedItems.Count = 0 Then
            MsgBox(GetResourceString("r161119091610021", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If
        Dim c = 選択コース
        ' ServerTime is set to now so that IsUnlocked judges each exam against the current time.
        ServerTime = Date.UtcNow
        For Each item As ListViewItem In lv試験.SelectedItems
            ' Each selected exam flips on its own: an unlocked exam is locked and a locked one
            ' unlocked. So a mixed selection swaps states rather than setting them all alike.
            If c.psTestUnlocksObject.IsUnlocked(item.Text, ServerTime) Then
                c.psTestUnlocksObject.Lock(item.Text)
            Else
                c.psTestUnlocksObject.Unlock(item.Text)
            End If
        Next
        コース更新(c)
        ' The IDs are kept before the rebind clears the list, and afterwards the same exams are
        ' selected again.
        Dim 選択 = lv試験.SelectedItems.Cast(Of ListViewItem).Select(Function(x) x.Text).ToArray
        lv試験バインド()
        For Each item As ListViewItem In lv試験.Items
            item.Selected = 選択.Contains(item.Text)
        Next
    End Sub

    ''' <summary>The dialog of the same name on the selected course's locks; OK saves them.</summary>
    Private Sub menu試験のロックと解除_Click(sender As Object, e As EventArgs) Handles menu試験のロックと解除.Click
        If Not コースを選択している() Then Exit Sub
        Dim c = 選択コース
        ' The dialog works on its own lists, filled from the course's entries. Cancelling
        ' therefore leaves the course's lists as they were.
        Dim dlg As New ps試験のロックと解除 With {.Owner = Me, .Text = c.コース名}
        dlg.psTestUnlocksObject.Unlocks.AddRange(c.psTestUnlocksObject.Unlocks)
        dlg.psTestUnlocksObject.AutomaticLock = c.psTestUnlocksObject.AutomaticLock
        dlg.psTestUnlocksObject.AutomaticLockMinites = c.psTestUnlocksObject.AutomaticLockMinites
        dlg.psOfficeUnlocksObject.Unlocks.AddRange(c.psOfficeUnlocksObject.Unlocks)
        ' The clock is set before the dialog opens, so its lock states use the current time.
        ServerTime = Date.UtcNow
        If dlg.ShowDialog <> DialogResult.OK Then Exit Sub
        ' The dialog's objects are written straight into the course's strings.
        c.psTestUnlocks = DataContractシリアル化ToString(dlg.psTestUnlocksObject)
        c.psOfficeUnlocks = DataContractシリアル化ToString(dlg.psOfficeUnlocksObject)
        ' The course's objects are cleared before コース更新, which writes the objects back into the
        ' strings. With the old objects still held, that step would put the previous locks back
        ' over the new strings.
        c.psTestUnlocksObjectをクリア()
        c.psOfficeUnlocksObjectをクリア()
        コース更新(c)
        コース詳細_データバインド()
        lv試験バインド()
    End Sub

    Private Sub lv試験_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lv試験.ColumnClick
        ' Sorting works the same way as for the course list.
        lv試験ItemSorter.Column = e.Column
        lv試験.Sort()
    End Sub

    ''' <summary>The Office boxes show the selected exam's per-Office unlocks; only CAT exams have them.</summary>
    Private Sub lv試験_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv試験.SelectedIndexChanged
        ' 科目 is Nothing when no exam is selected. Only the first selected exam is shown.
        Dim 科目 = If(lv試験.SelectedItems.Count = 0, Nothing, Dalrorio.科目マスターc.FindBy科目ID(lv試験.SelectedItems(0).Text))
        ' Only CAT exams look up a per-Office entry. For any other exam u stays Nothing and every
        ' box is unchecked.
        Dim u = If(科目 IsNot Nothing AndAlso 科目.CAT, 選択コース.psOfficeUnlocksObject.Unlocks.FirstOrDefault(Function(x) x.SubjectID = 科目.科目ID), Nothing)
        ' The flag stays on while the boxes are set, so the CheckedChanged handler skips saving
        ' for changes made here.
        m_試験バインド中 = True
        ckOfficeごとにロックを解除する.Enabled = 科目 IsNot Nothing AndAlso 科目.CAT
        ckOfficeごとにロックを解除する.Checked = u IsNot Nothing AndAlso u.OfficeUnlockEnabled
        ckWordロック解除.Checked = u IsNot Nothing AndAlso u.WordUnlock
        ckExcelロック解除.Checked = u IsNot Nothing AndAlso u.ExcelUnlock
        ckPowerPointロック解除.Checked = u IsNot Nothing AndAlso u.PowerPointUnlock
        ' The Word, Excel and PowerPoint boxes can be used only while per-Office unlocking is
        ' checked.
        For Each ck In {ckWordロック解除, ckExcelロック解除, ckPowerPointロック解除}
            ck.Enabled = ckOfficeごとにロックを解除する.Checked
        Next
        m_試験バインド中 = False
    End Sub

    ''' <summary>Writes the Office boxes into the selected exam's entry of the course and saves the course.</summary>
    Private Sub ckOfficeロック解除_CheckedChanged(sender As Object, e As EventArgs) Handles ckOfficeごとにロックを解除する.CheckedChanged, ckWordロック解除.CheckedChanged, ckExcelロック解除.CheckedChanged, ckPowerPointロック解除.CheckedChanged
        ' The enabled state follows the main box even while the boxes are being bound, before the
        ' flag test below.
        For Each ck In {ckWordロック解除, ckExcelロック解除, ckPowerPointロック解除}
            ck.Enabled = ckOfficeごとにロックを解除する.Checked
        Next
        ' Changes made by binding, or with no exam selected, are not written.
        If m_試験バインド中 OrElse lv試験.SelectedItems.Count = 0 Then Exit Sub
        Dim c = 選択コース
        ' The entry of the first selected exam takes all four box values, and then the whole
        ' course is saved.
        Dim u = c.psOfficeUnlocksObject.FindBySubjectID(lv試験.SelectedItems(0).Text)
        u.OfficeUnlockEnabled = ckOfficeごとにロックを解除する.Checked
        u.WordUnlock = ckWordロック解除.Checked
        u.ExcelUnlock = ckExcelロック解除.Checked
        u.PowerPointUnlock = ckPowerPointロック解除.Checked
        コース更新(c)
    End Sub
#End Region

End Class
