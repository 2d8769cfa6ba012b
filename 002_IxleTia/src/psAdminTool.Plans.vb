' ps管理ツール: the 学習計画 tab, what the administrator sees of the users' study plans (one user at a time,
' 前へ/次へ), their submission, the calendar of the plans' tasks and the course's schedules.
Partial Public Class ps管理ツール

    ''' <summary>The first day of the month the calendar shows.</summary>
    Private 表示月 As Date

    ''' <summary>
    ''' The user picked in the combo box. TryCast gives Nothing when no item is selected, and the
    ''' callers check for that case.
    ''' </summary>
    Private ReadOnly Property 計画の利用者 As psService.利用者
        Get
            Return TryCast(cmb学習計画利用者.SelectedItem, psService.利用者)
        End Get
    End Property

    Private ReadOnly Property 選択学習計画 As psService.学習計画
        Get
            If lv学習計画.SelectedItems.Count = 0 Then Return Nothing
            ' Finds the plan by comparing its ID as text with the first selected item's Text. That
            ' text is the first column that 学習計画バインド fills with 学習計画ID.
            Return 学習計画c.FirstOrDefault(Function(x) CStr(x.学習計画ID) = lv学習計画.SelectedItems(0).Text)
        End Get
    End Property

    Private Sub 学習計画タブバインド()
        ' Keeps the user shown before the rebind, so that the refilled combo box can select the
        ' same user again.
        Dim 前 = 計画の利用者?.利用者ID
        ' A Date field starts as Date's default value. So the first bind opens on the current
        ' month and selects today.
        If 表示月 = Nothing Then
            表示月 = New Date(Today.Year, Today.Month, 1)
            SelectedDay = Today
        End If
        cmb学習計画利用者.DisplayMember = "利用者名"
        cmb学習計画利用者.Items.Clear()
        cmb学習計画利用者.Items.AddRange(コース利用者c)
        ' FindIndex gives -1 when the earlier user is gone or none was shown, and Math.Max turns
        ' that into the first user. The items were just cleared, so setting the index raises
        ' SelectedIndexChanged, and that binds the plans too.
        If コース利用者c.Length <> 0 Then cmb学習計画利用者.SelectedIndex = Math.Max(0, Array.FindIndex(コース利用者c, Function(x) x.利用者ID = 前.GetValueOrDefault))
        ' The tasks' place in their plan: the n-th task of a subject is its n-th clear's goal.
        For Each g In 学習計画タスクc.GroupBy(Function(x) x.学習計画ID.GetValueOrDefault & vbTab & x.科目ID)
            ' Tasks are grouped by plan and subject, with the key joined by a tab. Example: three
            ' tasks of one subject in one plan get 回目 1, 2, 3 by due date and 総回数 3 each.
            Dim n = 0
            For Each t In g.OrderBy(Function(x) x.期日)
                n += 1
                t.回目 = n
                t.総回数 = g.Count
                ' 問題数 is 0 when the subject is not found among the subjects.
                t.問題数 = If(Dalrorio.科目c.FindBy科目ID(t.科目ID)?.問題ALLc.Count, 0)
            Next
        Next
        学習計画バインド()
    End Sub

    Private Sub cmb学習計画利用者_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb学習計画利用者.SelectedIndexChanged
        学習計画バインド()
    End Sub

    Private Sub btn学習計画利用者前へ_Click(sender As Object, e As EventArgs) Handles btn学習計画利用者前へ.Click
        ' The bound check keeps the index in range. The index change raises SelectedIndexChanged,
        ' which rebinds for the new user.
        If cmb学習計画利用者.SelectedIndex > 0 Then cmb学習計画利用者.SelectedIndex -= 1
    End Sub

    Private Sub btn学習計画利用者次へ_Click(sender As Object, e As EventArgs) Handles btn学習計画利用者次へ.Click
        If cmb学習計画利用者.SelectedIndex < cmb学習計画利用者.Items.Count - 1 Then cmb学習計画利用者.SelectedIndex += 1
    End Sub

    ''' <summary>The plans of the user shown (ck未提出の学習計画を表示しない leaves out those not submitted).</summary>
    Private Function 利用者の学習計画() As psService.学習計画()
        Dim u = 計画の利用者
        If u Is Nothing Then Return {}
        ' The newest plan by 作成日 comes first. With the box unchecked, every plan of the user is
        ' listed.
        Return 学習計画c.Where(Function(x) x.利用者ID = u.利用者ID AndAlso (Not ck未提出の学習計画を表示しない.Checked OrElse x.提出済.GetValueOrDefault)).OrderByDescending(Function(x) x.作成日).ToArray
    End Function

    Private Function タスク行(ByVal t As psService.学習計画タスク) As ListViewItem
        ' The goal status column is filled only for an administrator login. Other logins see it
        ' blank.
        Dim 状況 = If(psApp.ログイン区分 = ログイン区分.管理者, t.目標達成ステータス文字列表現, "")
        ' The first column holds the task ID, and the last one holds the plan ID.
        Return 行(t.学習計画タスクID, 科目名(t.科目ID), t.期日?.ToString("yyyy/MM/dd"), 状況, t.学習計画ID)
    End Function

    Private Sub 学習計画バインド()
        Dim 選択 = 選択学習計画?.学習計画ID
        Dim 計画 = 利用者の学習計画()
        lv学習計画.Items.Clear()
        For Each k In 計画
            Dim item = 行(k.学習計画ID, k.作成日?.ToString("yyyy/MM/dd"), If(k.提出済.GetValueOrDefault, "提出済", ""), k.提出日?.ToString("yyyy/MM/dd"))
            ' Restores the earlier selection. With none, GetValueOrDefault compares with 0, so no
            ' item is selected unless a plan has ID 0.
            item.Selected = k.学習計画ID = 選択.GetValueOrDefault
            lv学習計画.Items.Add(item)
        Next
        lbl学習計画がありません.Visible = 計画.Length = 0
        lv学習計画タスクALL.Items.Clear()
        ' The ALL list holds every task of the listed plans, by due date, whichever plan is
        ' selected.
        For Each t In 学習計画タスクc.Where(Function(x) 計画.Any(Function(k) k.学習計画ID = x.学習計画ID.GetValueOrDefault)).OrderBy(Function(x) x.期日)
            lv学習計画タスクALL.Items.Add(タスク行(t))
        Next
        lbl学習計画を選択してくださいALL.Visible = lv学習計画タスクALL.Items.Count = 0
        学習計画タスクバインド()
        カレンダー描画()
    End Sub

    Private Sub lv学習計画_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv学習計画.SelectedIndexChanged
        学習計画タスクバインド()
    End Sub

    Private Sub 学習計画タスクバインド()
        Dim k = 選択学習計画
        lv学習計画タスク.Items.Clear()
        If k IsNot Nothing Then
            For Each t In 学習計画タスクc.Where(Function(x) x.学習計画ID.GetValueOrDefault = k.学習計画ID).OrderBy(Function(x) x.期日)
                lv学習計画タスク.Items.Add(タスク行(t))
            Next
        End If
        lbl学習計画を選択してください.Visible = k Is Nothing
        ' Only one of the two submission buttons is active, depending on 提出済. Both are off when
        ' m_ローカル is set, as is deletion.
        btn学習計画提出済にする.Enabled = k IsNot Nothing AndAlso Not k.提出済.GetValueOrDefault AndAlso Not m_ローカル
        btn学習計画提出取消.Enabled = k IsNot Nothing AndAlso k.提出済.GetValueOrDefault AndAlso Not m_ローカル
        btn学習計画削除.Enabled = k IsNot Nothing AndAlso Not m_ローカル
    End Sub

    Private Sub btn学習計画提出済にする_Click(sender As Object, e As EventArgs) Handles btn学習計画提出済にする.Click
        学習計画の提出(True)
    End Sub

    Private Sub btn学習計画提出取消_Click(sender As Object, e As EventArgs) Handles btn学習計画提出取消.Click
        学習計画の提出(False)
    End Sub

    Private Sub 学習計画の提出(ByVal 提出済 As Boolean)
        Dim k = 選択学習計画
        If k Is Nothing Then MsgBox("学習計画を選択してください") : Exit Sub
        k.提出済 = 提出済
        ' Submitting stamps the current time, and cancelling clears the date.
        k.提出日 = If(提出済, Now, CType(Nothing, Date?))
        ' The changed plan object is sent to the service. The rebind below then brings the list
        ' and the buttons up to date.
        ServiceClientRun.再試行(Sub(sc) sc.RunSub1(Of psService.学習計画)(AddressOf psApp.Service.Update学習計画, k, "学習計画を更新しています"))
        学習計画バインド()
    End Sub

    Private Sub btn学習計画削除_Click(sender As Object, e As EventArgs) Handles btn学習計画削除.Click
        Dim k = 選択学習計画
        If k Is Nothing Then MsgBox("学習計画を選択してください") : Exit Sub
        If MsgBox("学習計画を削除します。よろしいですか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        ' After the service deletes the plan, the local arrays drop the plan and its tasks, so the
        ' tab rebinds without reloading.
        ServiceClientRun.再試行(Sub(sc) sc.RunSub1(Of Integer())(AddressOf psApp.Service.DeleteRange学習計画, {k.学習計画ID}, "学習計画を削除しています"))
        学習計画c = 学習計画c.Where(Function(x) x.学習計画ID <> k.学習計画ID).ToArray
        学習計画タスクc = 学習計画タスクc.Where(Function(x) x.学習計画ID.GetValueOrDefault <> k.学習計画ID).ToArray
        学習計画バインド()
    End Sub

    Private Sub btn学習計画テンプレート_Click(sender As Object, e As EventArgs) Handles btn学習計画テンプレート.Click
        Using dlg As New ps学習計画テンプレート(CurrentCourseID, コース科目c)
            dlg.ShowDialog()
        End Using
    End Sub

#Region "カレンダーとスケジュール"
    Private Function カレンダー(ByVal 種類 As String, ByVal i As Integer) As Label
        ' The calendar labels are found by kind plus index, e.g. "D1" to "D42" for days, "T1" to
        ' "T42" for their text, and "Y1" to "Y7" for weekday headers.
        Return DirectCast(pnCalender.Controls(種類 & i), Label)
    End Function

    Private Function 日のスケジュール(ByVal d As Date) As psService.スケジュール()
        ' Only schedules of the current course that have a date count, and they are compared by
        ' date alone.
        Return スケジュールc.Where(Function(x) x.コースID.GetValueOrDefault = CurrentCourseID AndAlso x.スケジュール日.HasValue AndAlso x.スケジュール日.Value.Date = d.Date).ToArray
    End Function

    Private Function 日のタスク(ByVal d As Date) As psService.学習計画タスク()
        ' Only tasks of the plans listed for the user count, so the unsubmitted filter applies to
        ' the calendar as well.
        Dim 計画 = 利用者の学習計画()
        Return 学習計画タスクc.Where(Function(x) x.期日.HasValue AndAlso x.期日.Value.Date = d.Date AndAlso 計画.Any(Function(k) k.学習計画ID = x.学習計画ID.GetValueOrDefault)).ToArray
    End Function

    ''' <summary>Six weeks from the Sunday before the month's first day: the day (D), and its tasks and schedules (T).</summary>
    Private Sub カレンダー描画()
        年.Text = CStr(表示月.Year)
        月.Text = CStr(表示月.Month)
        ' Steps back to the Sunday on or before the first day. Example: a month starting on a
        ' Wednesday (DayOfWeek 3) begins the grid three days earlier.
        FirstDay = 表示月.AddDays(-CInt(表示月.DayOfWeek))
        For i = 1 To 7
            カレンダー("Y", i).Text = WeekdayName(i, True)
        Next
        For i = 1 To 42
            Dim d = FirstDay.AddDays(i - 1)
            Dim lblD = カレンダー("D", i), lblT = カレンダー("T", i)
            lblD.Text = CStr(d.Day)
            lblD.Tag = d
            lblT.Tag = d
            ' Days outside the shown month are grayed.
            lblD.ForeColor = If(d.Month = 表示月.Month, Color.Black, Color.Gray)
            ' Schedules come first, marked with ★, then the subject names of the tasks, one per
            ' line.
            lblT.Text = String.Join(vbCrLf, 日のスケジュール(d).Select(Function(x) "★" & x.スケジュール内容).Concat(日のタスク(d).Select(Function(x) 科目名(x.科目ID))))
            ' The selected day is highlighted, and its text label takes the same color.
            lblD.BackColor = If(d = SelectedDay, selectedColor, defaultColor)
            lblT.BackColor = lblD.BackColor
        Next
        Dim タスク = 日のタスク(SelectedDay)
        lblこの日のタスク.Text = SelectedDay.ToString("M/d") & "のタスク：" & If(タスク.Length = 0, "なし", String.Join("、", タスク.Select(Function(x) 科目名(x.科目ID))))
        Dim s = 日のスケジュール(SelectedDay)
        lblスケジュール.Text = "スケジュール：" & If(s.Length = 0, "なし", String.Join("、", s.Select(Function(x) x.スケジュール内容)))
    End Sub

    Private Sub カレンダー_MouseDown(sender As Object, e As MouseEventArgs)
        Dim d = DirectCast(sender, Control).Tag
        ' Labels whose Tag is not a Date, which the drawing never sets on the weekday headers, are
        ' ignored.
        If Not TypeOf d Is Date Then Exit Sub
        SelectedDay = CDate(d)
        カレンダー描画()
    End Sub

    Private Sub cmdPrev_Click(sender As Object, e As EventArgs) Handles cmdPrev.Click
        表示月 = 表示月.AddMonths(-1)
        カレンダー描画()
    End Sub

    Private Sub CmdNext_Click(sender As Object, e As EventArgs) Handles CmdNext.Click
        表示月 = 表示月.AddMonths(1)
        カレンダー描画()
    End Sub

    ''' <summary>The selected day's schedule of the course: added, or changed when the day has one.</summary>
    Private Sub btnスケジュール追加と変更_Click(sender As Object, e As EventArgs) Handles btnスケジュール追加と変更.Click, menuTスケジュール追加.Click
        ' Only the first schedule of the day is edited, even if the day has more than one.
        Dim s = 日のスケジュール(SelectedDay).FirstOrDefault
        Using dlg As New psスケジュール入力
            dlg.Text = SelectedDay.ToString("yyyy/MM/dd") & "のスケジュール"
            dlg.txtスケジュール.Text = s?.スケジュール内容
            If dlg.ShowDialog <> DialogResult.OK Then Exit Sub
            If s Is Nothing Then
                s = New psService.スケジュール With {.コースID = CurrentCourseID, .スケジュール日 = SelectedDay.Date, .スケジュール内容 = dlg.txtスケジュール.Text}
                ' Copies s before s is reassigned in the same statement, so the lambda sends the
                ' new object and not a variable it is overwriting.
                Dim 追加 = s
                ' The object that the service returns replaces the local one and is added to the
                ' local array.
                s = ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of psService.スケジュール, psService.スケジュール)(AddressOf psApp.Service.Addスケジュール, 追加, "スケジュールを登録しています"))
                スケジュールc = スケジュールc.Concat({s}).ToArray
            Else
                s.スケジュール内容 = dlg.txtスケジュール.Text
                Dim 変更 = s
                ' The existing object is changed in place in スケジュールc and sent to the service.
                ServiceClientRun.再試行(Sub(sc) sc.RunSub1(Of psService.スケジュール)(AddressOf psApp.Service.Updateスケジュール, 変更, "スケジュールを更新しています"))
            End If
        End Using
        カレンダー描画()
    End Sub

    Private Sub btnスケジュール削除_Click(sender As Object, e As EventArgs) Handles btnスケジュール削除.Click, menuTスケジュール削除.Click
        Dim s = 日のスケジュール(SelectedDay)
        If s.Length = 0 Then MsgBox("この日のスケジュールはありません") : Exit Sub
        If MsgBox(SelectedDay.ToString("yyyy/MM/dd") & "のスケジュールを削除します。よろしいですか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        ' Deletion takes every schedule of the day, not only the one the edit button opens, and
        ' removes them locally by ID after the service call.
        Dim ids = s.Select(Function(x) x.スケジュールID).ToArray
        ServiceClientRun.再試行(Sub(sc) sc.RunSub1(Of Integer())(AddressOf psApp.Service.DeleteRangeスケジュール, ids, "スケジュールを削除しています"))
        スケジュールc = スケジュールc.Where(Function(x) Not ids.Contains(x.スケジュールID)).ToArray
        カレンダー描画()
    End Sub
#End Region

End Class
