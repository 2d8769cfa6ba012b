' ps学習計画: the learner's study plans. The plans (new, wizard, delete, submit and its cancelling), their
' tasks (added on the day chosen on the calendar for every subject of the course or the one chosen,
' deleted, due dates moved), the plan and task lists and the month calendar, all through the premium
' service (Get学習計画, Add学習計画, Update学習計画, DeleteRange学習計画 and the 学習計画タスク operations).
Partial Public Class ps学習計画

    ''' <summary>The first day of the month the calendar shows, and the day chosen on it.</summary>
    Private 表示月 As Date
    ''' <summary>
    ''' Holds a date with no time part, as do the calendar cells' Tags, so the equality tests
    ''' against 期日.Value.Date and the calendar days in 表示更新 and カレンダー描画 match whole days.
    ''' </summary>
    Private SelectedDay As Date
    ''' <summary>The task list whose menu (Context学習計画タスク) was opened last.</summary>
    Private メニューのタスク一覧 As ListView
    ''' <summary>
    ''' Starts empty, so 日のスケジュール works before loading and stays empty for a learner with no course,
    ''' since 学習計画読み込み returns before reading schedules in that case.
    ''' </summary>
    Private スケジュールc As psService.スケジュール() = {}

    ''' <summary>
    ''' The chosen day and shown month must be set, and the data loaded, before the lists are built
    ''' and the first 表示更新 draws them.
    ''' </summary>
    Private Sub ps学習計画_Load(sender As Object, e As EventArgs) Handles Me.Load
        Icon = DalrorioIcon
        表示月 = New Date(Today.Year, Today.Month, 1)
        SelectedDay = Today
        学習計画読み込み()

        ' Called with Nothing, as after a plan is deleted, so the plan list is filled before its
        ' sorter is attached.
        lv学習計画バインド(Nothing)
        ' The plan list starts sorted on column 1 as dates, newest first; ColumnModes gives each
        ' column's compare mode, which 一覧_ColumnClick relies on when it changes only Column.
        lv学習計画.ListViewItemSorter = New ListViewItemComparer(1, SortOrder.Descending, ListViewItemComparer.ComparerMode.DateTime) With {
            .ColumnModes = {ListViewItemComparer.ComparerMode.Integer, ListViewItemComparer.ComparerMode.DateTime, ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.DateTime}}
        ' Both task lists get the same five columns, sorted ascending by due date (column 2). The
        ' zero-width ID column is what 選択タスク and 一覧のタスク match against 学習計画タスクID.
        For Each lv In {lv学習計画タスク, lv学習計画タスクALL}
            CommonCode.ListViewビルドヘルパー(lv, New ListViewItemComparer(2, SortOrder.Ascending, ListViewItemComparer.ComparerMode.DateTime), New Dictionary(Of ColumnHeader, ListViewItemComparer.ComparerMode) From {
                {New ColumnHeader With {.Text = "学習計画タスクID", .Width = 0}, ListViewItemComparer.ComparerMode.Integer},
                {New ColumnHeader With {.Text = "科目", .Width = 200}, ListViewItemComparer.ComparerMode.String},
                {New ColumnHeader With {.Text = "期日", .Width = 90}, ListViewItemComparer.ComparerMode.DateTime},
                {New ColumnHeader With {.Text = "回目", .Width = 50}, ListViewItemComparer.ComparerMode.String},
                {New ColumnHeader With {.Text = "状況", .Width = 120}, ListViewItemComparer.ComparerMode.String}})
        Next

        ' Each item is a KeyValuePair of subject ID and name; "Value" shows the name, and the
        ' add-task handler reads the Key back.
        cmb科目タスク.DisplayMember = "Value"
        cmb科目タスク.Items.AddRange(コース科目c.Select(Function(x) CObj(New KeyValuePair(Of String, String)(x, 科目名(x)))).ToArray)
        ' With no course subjects nothing is selected, and the add-task handler then asks for a
        ' subject.
        If cmb科目タスク.Items.Count <> 0 Then cmb科目タスク.SelectedIndex = 0

        ' 42 cells are six weeks of seven days; each cell is a pair of labels named D1..D42 and
        ' T1..T42, and both share one handler that reads the date from Tag.
        For i = 1 To 42
            AddHandler カレンダー("D", i).MouseDown, AddressOf カレンダー_MouseDown
            AddHandler カレンダー("T", i).MouseDown, AddressOf カレンダー_MouseDown
        Next

        ' Selects the plan with the latest 作成日; with no plans FirstOrDefault gives Nothing, and ?.
        ' passes Nothing on.
        lv学習計画バインド(psApp.学習計画c.OrderByDescending(Function(x) x.作成日).FirstOrDefault?.学習計画ID)
        表示更新()
    End Sub

#Region "共通"

    ''' <summary>The learner's plans and their tasks, the course's plan templates and schedules, read from the service.</summary>
    Private Sub 学習計画読み込み()
        Dim u = psApp.利用者
        ' When 再試行 returns Nothing the list becomes empty, so the LINQ below and elsewhere never
        ' meets Nothing.
        psApp.学習計画c = If(ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of Integer, psService.学習計画())(AddressOf psApp.Service.Get学習計画, u.利用者ID, "学習計画を取得しています")), {})
        Dim ids = psApp.学習計画c.Select(Function(x) x.学習計画ID).ToArray
        ' The tasks of every plan are read in one call, keyed by the plan IDs just read.
        psApp.学習計画タスクc = If(ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of Integer(), psService.学習計画タスク())(AddressOf psApp.Service.GetRange学習計画タスク, ids, "")), {})
        psApp.学習計画バインド()
        ' With no course there are no templates or schedules to read, so those lists keep their
        ' earlier values.
        If u.コースID Is Nothing Then Exit Sub
        psApp.学習計画テンプレートc = If(ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of Integer, psService.学習計画テンプレート())(AddressOf psApp.Service.Get学習計画テンプレート, u.コースID.Value, "")), {})
        Dim tids = psApp.学習計画テンプレートc.Select(Function(x) x.学習計画テンプレートID).ToArray
        psApp.学習計画タスクテンプレートc = If(ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of Integer(), psService.学習計画タスクテンプレート())(AddressOf psApp.Service.GetRange学習計画タスクテンプレート, tids, "")), {})
        スケジュールc = If(ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of Integer, psService.スケジュール())(AddressOf psApp.Service.Getスケジュール, u.コースID.Value, "")), {})
    End Sub

    ''' <summary>The course's subjects: the chosen ones of コース科目, or all the school's subjects.</summary>
    Private ReadOnly Property コース科目c As String()
        Get
            Dim c = psApp.コース
            ' A custom list is used only when the flag is set and the string is not empty; it is
            ' split on commas without trimming, so "M1,M2" gives {"M1","M2"}.
            If c IsNot Nothing AndAlso c.コース科目を指定する.GetValueOrDefault AndAlso c.コース科目 <> "" Then Return c.コース科目.Split(","c)
            Return psApp.スクール科目c
        End Get
    End Property

    Private Shared Function 科目名(ByVal 科目ID As String) As String
        ' Falls back to the ID itself when the master list is missing or has no such subject.
        Return If(Dalrorio.科目マスターc?.FindBy科目ID(科目ID)?.科目名, 科目ID)
    End Function

    Private ReadOnly Property 選択学習計画 As psService.学習計画
        Get
            If lv学習計画.SelectedItems.Count = 0 Then Return Nothing
            ' The first column's text is the plan ID as a string; with several rows selected only
            ' the first counts.
            Return psApp.学習計画c.FirstOrDefault(Function(x) CStr(x.学習計画ID) = lv学習計画.SelectedItems(0).Text)
        End Get
    End Property

    Private Function 計画のタスク(ByVal k As psService.学習計画) As psService.学習計画タスク()
        If k Is Nothing Then Return {}
        ' A task with no plan ID counts as plan 0; tasks with no due date sort before dated ones.
        Return psApp.学習計画タスクc.Where(Function(x) x.学習計画ID.GetValueOrDefault = k.学習計画ID).OrderBy(Function(x) x.期日).ToArray
    End Function

    Private Shared Function 選択タスク(ByVal lv As ListView) As psService.学習計画タスク()
        ' First throws if a listed ID is no longer in 学習計画タスクc, so every change to that array is
        ' followed by 表示更新, which rebuilds the lists.
        Return lv.SelectedItems.Cast(Of ListViewItem).Select(Function(i) psApp.学習計画タスクc.First(Function(x) CStr(x.学習計画タスクID) = i.Text)).ToArray
    End Function

    Private Shared Function 一覧のタスク(ByVal lv As ListView) As psService.学習計画タスク()
        ' Takes every row of the list, not only the selected ones.
        Return lv.Items.Cast(Of ListViewItem).Select(Function(i) psApp.学習計画タスクc.First(Function(x) CStr(x.学習計画タスクID) = i.Text)).ToArray
    End Function

    ''' <summary>A submitted plan stays as it was submitted, unless 提出済ロックを無効にする lifts the lock.</summary>
    Private Function 変更できる(ByVal k As psService.学習計画) As Boolean
        If k Is Nothing Then
            MsgBox("学習計画を選択してください。")
            Return False
        End If
        ' A plan whose 提出済 is Nothing counts as not submitted.
        If k.提出済.GetValueOrDefault AndAlso Not 提出済ロックを無効にする Then
            MsgBox("提出済の学習計画は変更できません。")
            Return False
        End If
        Return True
    End Function

    ''' <summary>The selected plan's tasks (all of them, and those of the chosen day) and the calendar.</summary>
    Private Sub 表示更新()
        ' The n-th task of a subject in a plan is the goal of its n-th clear.
        For Each g In psApp.学習計画タスクc.GroupBy(Function(x) x.学習計画ID.GetValueOrDefault & vbTab & x.科目ID)
            ' Numbering runs over every plan's tasks, grouped by plan ID and subject. Example:
            ' three tasks of one subject due 4/1, 4/8 and 4/15 become 1/3, 2/3 and 3/3. It is
            ' redone on each refresh because adding, deleting or moving tasks changes it.
            Dim n = 0
            For Each t In g.OrderBy(Function(x) x.期日)
                n += 1
                t.回目 = n
                t.総回数 = g.Count
            Next
        Next
        Dim k = 選択学習計画
        Dim タスク = 計画のタスク(k)
        タスク一覧バインド(lv学習計画タスクALL, タスク)
        タスク一覧バインド(lv学習計画タスク, タスク.Where(Function(x) x.期日.HasValue AndAlso x.期日.Value.Date = SelectedDay).ToArray)
        ' The hint labels show only while no plan is selected.
        lbl学習計画を選択してくださいALL.Visible = k Is Nothing
        lbl学習計画を選択してください.Visible = k Is Nothing
        lblこの日のタスク.Text = SelectedDay.ToString("M/d") & "のタスク"
        カレンダー描画(タスク)
    End Sub

    Private Shared Sub タスク一覧バインド(ByVal lv As ListView, ByVal タスク As psService.学習計画タスク())
        lv.Items.Clear()
        For Each t In タスク
            ' The columns follow the order of the headers built in Load: ID, subject name, due
            ' date, n/total, status text.
            lv.Items.Add(New ListViewItem({CStr(t.学習計画タスクID), 科目名(t.科目ID), Format(t.期日, "yyyy/MM/dd"), t.回目 & "/" & t.総回数, t.目標達成ステータス文字列表現}))
        Next
    End Sub

    ''' <summary>Adds the plan and its tasks (科目ID, 期日) to the service and the local lists, and selects it.</summary>
    Private Sub 学習計画作成(ByVal タスク As IEnumerable(Of KeyValuePair(Of String, Date)))
        ' Sent with no ID; the plan the service returns carries the ID used from here on.
        Dim k As New psService.学習計画 With {.利用者ID = psApp.利用者.利用者ID, .作成日 = Now, .提出済 = False, .提出日 = Nothing}
        Dim nk = ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of psService.学習計画, psService.学習計画)(AddressOf psApp.Service.Add学習計画, k, CommonCode.GetResourceString("r161122095532097", "IxleTia.LocalizeResourceString")))
        ' If adding fails, no tasks are added and the selection is unchanged.
        If nk Is Nothing Then Exit Sub
        ' The returned plan goes into psApp.学習計画c so 選択学習計画 can find it without reloading.
        CommonCode.配列の末尾に値を追加(Of psService.学習計画)(psApp.学習計画c, nk)
        タスク追加(nk, タスク)
        lv学習計画バインド(nk.学習計画ID)
        表示更新()
    End Sub

    Private Sub タスク追加(ByVal k As psService.学習計画, ByVal タスク As IEnumerable(Of KeyValuePair(Of String, Date)))
        Dim kt = タスク.Select(Function(x) New psService.学習計画タスク With {.学習計画ID = k.学習計画ID, .科目ID = x.Key, .期日 = x.Value}).ToArray
        ' An empty task list makes no call; the plain new-plan button passes an empty list.
        If kt.Length = 0 Then Exit Sub
        Dim nt = ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of psService.学習計画タスク(), psService.学習計画タスク())(AddressOf psApp.Service.AddRange学習計画タスク, kt, "タスクを登録しています"))
        If nt Is Nothing Then Exit Sub
        ' The tasks the service returns, with their IDs, are the ones kept, so later deletes and
        ' moves can find them by 学習計画タスクID.
        CommonCode.配列の末尾に値を追加(Of psService.学習計画タスク)(psApp.学習計画タスクc, nt)
        psApp.学習計画バインド()
    End Sub

    Private Sub タスク削除(ByVal タスク As psService.学習計画タスク())
        If タスク.Length = 0 Then
            MsgBox("削除するタスクを選択してください。")
            Exit Sub
        End If
        ' Asks for confirmation with the count of tasks about to be removed.
        If MsgBox(タスク.Length & "件のタスクを削除します。よろしいですか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        Dim ids = タスク.Select(Function(x) x.学習計画タスクID).ToArray
        ServiceClientRun.再試行(Function(sc)
                  sc.RunSub1(Of Integer())(AddressOf psApp.Service.DeleteRange学習計画タスク, ids, "タスクを削除しています")
                  Return True
              End Function)
        ' The local array drops the same IDs, so the lists rebuilt by 表示更新 no longer show them.
        psApp.学習計画タスクc = psApp.学習計画タスクc.Where(Function(x) Not ids.Contains(x.学習計画タスクID)).ToArray
        表示更新()
    End Sub

    ''' <summary>The tasks' due date moves to the day chosen in ps日付選択 (today or later).</summary>
    Private Sub 期日移動(ByVal タスク As psService.学習計画タスク())
        If タスク.Length = 0 Then
            MsgBox("期日を移動するタスクを選択してください。")
            Exit Sub
        End If
        Dim 期日 As Date
        Using dlg As New ps日付選択
            dlg.Text = "新しい期日を選択してください"
            ' Presets the dialog to the first task's date only when that date is today or later; a
            ' task with no date gives Date.MinValue and is not preset.
            If タスク(0).期日.GetValueOrDefault >= Today Then dlg.MonthCalendar1.SetDate(タスク(0).期日.Value)
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            期日 = dlg.MonthCalendar1.SelectionStart.Date
        End Using
        For Each t In タスク
            ' The task objects are the same ones held in 学習計画タスクc, so setting 期日 here already
            ' updates the local data that 表示更新 redraws.
            t.期日 = 期日
        Next
        ServiceClientRun.再試行(Function(sc)
                  sc.RunSub1(Of psService.学習計画タスク())(AddressOf psApp.Service.UpdateRange学習計画タスク, タスク, "タスクの期日を移動しています")
                  Return True
              End Function)
        表示更新()
    End Sub

    Private Sub 学習計画の提出(ByVal 提出済 As Boolean)
        Dim k = 選択学習計画
        ' False cancels a submission: only a submitted plan qualifies, and the lock check in 変更できる
        ' is skipped.
        If Not 提出済 Then
            If k Is Nothing OrElse Not k.提出済.GetValueOrDefault Then MsgBox("提出済の学習計画を選択してください。") : Exit Sub
        ElseIf Not 変更できる(k) Then
            Exit Sub
        End If
        k.提出済 = 提出済
        ' The cast makes the If yield Date?, so cancelling clears 提出日; without it Nothing would
        ' become Date.MinValue.
        k.提出日 = If(提出済, Now, CType(Nothing, Date?))
        ServiceClientRun.再試行(Function(sc)
                  sc.RunSub1(Of psService.学習計画)(AddressOf psApp.Service.Update学習計画, k, If(提出済, "学習計画を提出しています", "提出を取り消しています"))
                  Return True
              End Function)
        ' Rebinding keeps the same plan selected while the list shows its new submitted state.
        lv学習計画バインド(k.学習計画ID)
        表示更新()
    End Sub
#End Region

#Region "学習計画"
    Private Sub btn学習計画新規_Click(sender As Object, e As EventArgs) Handles btn学習計画新規.Click, menu学習計画新規.Click
        ' A plan needs a course; without one a message shows and nothing is created.
        If psApp.利用者.コースID Is Nothing Then
            MsgBox(CommonCode.GetResourceString("r161122102827103", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If
        学習計画作成({})
    End Sub

    ''' <summary>
    ''' A plan from the subjects chosen (ps選択) and the last due date (ps日付選択): one task a subject,
    ''' due dates spread evenly from today to that date in the order chosen.
    ''' </summary>
    Private Sub btn学習計画作成ウィザード_Click(sender As Object, e As EventArgs) Handles btn学習計画作成ウィザード.Click
        If psApp.利用者.コースID Is Nothing Then
            MsgBox(CommonCode.GetResourceString("r161122102827103", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If
        Dim 科目c As String()
        Using dlg As New ps選択()
            dlg.Text = "学習計画作成ウィザード"
            dlg.ck後で登録する.Visible = False
            dlg.lblMsg.Text = "学習計画に入れる科目を選択してください。" & vbCrLf & CommonCode.GetResourceString("r161120085716849", "IxleTia.LocalizeResourceString")
            dlg.lv選択.Columns.Add("科目ID", 0)
            dlg.lv選択.Columns.Add("科目名", 300)
            For Each id In コース科目c
                dlg.lv選択.Items.Add(New ListViewItem({id, 科目名(id)}))
            Next
            ' Cancelling, or choosing no subject, ends the wizard without a plan.
            If dlg.ShowDialog(Me) <> DialogResult.OK OrElse dlg.lv選択.SelectedItems.Count = 0 Then Exit Sub
            科目c = dlg.lv選択.SelectedItems.Cast(Of ListViewItem).Select(Function(x) x.Text).ToArray
        End Using
        Dim 最終期日 As Date
        Using dlg As New ps日付選択
            dlg.Text = "最後のタスクの期日を選択してください"
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            最終期日 = dlg.MonthCalendar1.SelectionStart.Date
        End Using
        ' Example: 10 days to the last date and three subjects give Today+3, +6 and +10 (10×1\3,
        ' 10×2\3, 10×3\3), so the last task always falls on 最終期日. Subjects follow SelectedItems
        ' order; a date before today makes 日数 negative and the due dates fall in the past.
        Dim 日数 = (最終期日 - Today).Days
        学習計画作成(科目c.Select(Function(x, i) New KeyValuePair(Of String, Date)(x, Today.AddDays(日数 * (i + 1) \ 科目c.Length))))
    End Sub

    Private Sub btn学習計画削除_Click(sender As Object, e As EventArgs) Handles btn学習計画削除.Click, menu学習計画削除.Click
        Dim k = 選択学習計画
        If Not 変更できる(k) Then Exit Sub
        If MsgBox("学習計画を削除します。よろしいですか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        ServiceClientRun.再試行(Function(sc)
                  sc.RunSub1(Of Integer())(AddressOf psApp.Service.DeleteRange学習計画, {k.学習計画ID}, "学習計画を削除しています")
                  Return True
              End Function)
        ' After the service delete, the plan and all its tasks leave the local arrays, and no plan
        ' is selected.
        psApp.学習計画c = psApp.学習計画c.Where(Function(x) x.学習計画ID <> k.学習計画ID).ToArray
        psApp.学習計画タスクc = psApp.学習計画タスクc.Where(Function(x) x.学習計画ID.GetValueOrDefault <> k.学習計画ID).ToArray
        lv学習計画バインド(Nothing)
        表示更新()
    End Sub

    Private Sub btn学習計画提出_Click(sender As Object, e As EventArgs) Handles btn学習計画提出.Click, menu学習計画提出.Click
        学習計画の提出(True)
    End Sub

    Private Sub menu学習計画提出取消_Click(sender As Object, e As EventArgs) Handles menu学習計画提出取消.Click
        学習計画の提出(False)
    End Sub

    Private Sub lv学習計画_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv学習計画.SelectedIndexChanged
        表示更新()
    End Sub

    Private Sub 一覧_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lv学習計画.ColumnClick, lv学習計画タスク.ColumnClick, lv学習計画タスクALL.ColumnClick
        Dim lv = DirectCast(sender, ListView)
        ' Only Column changes; the cast needs each of these three lists' sorter to be a
        ' ListViewItemComparer.
        DirectCast(lv.ListViewItemSorter, ListViewItemComparer).Column = e.Column
        lv.Sort()
    End Sub
#End Region

#Region "タスク"
    ''' <summary>On the chosen day: a task for every subject of the course, or for the subject chosen in cmb科目タスク.</summary>
    Private Sub btn学習計画タスク追加_Click(sender As Object, e As EventArgs) Handles btn学習計画タスク追加.Click, menu学習計画タスク追加.Click, menuT追加.Click
        Dim k = 選択学習計画
        If Not 変更できる(k) Then Exit Sub
        ' By default every course subject gets a task, all due on SelectedDay; with subjects M1,
        ' M2 and M3 that makes three tasks.
        Dim 科目c = コース科目c
        If rb科目タスク_科目を指定する.Checked Then
            If cmb科目タスク.SelectedItem Is Nothing Then MsgBox("科目を選択してください。") : Exit Sub
            科目c = {DirectCast(cmb科目タスク.SelectedItem, KeyValuePair(Of String, String)).Key}
        End If
        タスク追加(k, 科目c.Select(Function(x) New KeyValuePair(Of String, Date)(x, SelectedDay)))
        表示更新()
    End Sub

    Private Sub btn学習計画タスク削除_Click(sender As Object, e As EventArgs) Handles btn学習計画タスク削除.Click
        ' Deletes the selected tasks of the chosen day's list.
        If 変更できる(選択学習計画) Then タスク削除(選択タスク(lv学習計画タスク))
    End Sub

    Private Sub btn学習計画タスク削除ALL_Click(sender As Object, e As EventArgs) Handles btn学習計画タスク削除ALL.Click
        ' Deletes the selected tasks of the plan-wide list.
        If 変更できる(選択学習計画) Then タスク削除(選択タスク(lv学習計画タスクALL))
    End Sub

    ''' <summary>A right click on a task list opens its menu (Context学習計画タスク) for that list.</summary>
    Private Sub タスク一覧_MouseDown(sender As Object, e As MouseEventArgs) Handles lv学習計画タスク.MouseDown, lv学習計画タスクALL.MouseDown
        If e.Button <> MouseButtons.Right Then Exit Sub
        メニューのタスク一覧 = DirectCast(sender, ListView)
        Context学習計画タスク.Show(メニューのタスク一覧, e.Location)
    End Sub

    Private Sub menu学習計画タスク削除_Click(sender As Object, e As EventArgs) Handles menu学習計画タスク削除.Click
        ' Falls back to the plan-wide list when the menu was opened without a right click on
        ' either list.
        If 変更できる(選択学習計画) Then タスク削除(選択タスク(If(メニューのタスク一覧, lv学習計画タスクALL)))
    End Sub

    Private Sub menu学習計画タスクすべて削除_Click(sender As Object, e As EventArgs) Handles menu学習計画タスクすべて削除.Click
        If 変更できる(選択学習計画) Then タスク削除(一覧のタスク(If(メニューのタスク一覧, lv学習計画タスクALL)))
    End Sub

    Private Sub menu学習計画タスク期日移動_Click(sender As Object, e As EventArgs) Handles menu学習計画タスク期日移動.Click
        If 変更できる(選択学習計画) Then 期日移動(選択タスク(If(メニューのタスク一覧, lv学習計画タスクALL)))
    End Sub

    ''' <summary>The calendar's menu (ContextT): every task of the chosen day.</summary>
    Private Sub menuTすべて削除_Click(sender As Object, e As EventArgs) Handles menuTすべて削除.Click
        ' lv学習計画タスク holds only the tasks due on SelectedDay, and カレンダー_MouseDown sets that day
        ' before showing this menu, so the clicked day's tasks are the ones affected.
        If 変更できる(選択学習計画) Then タスク削除(一覧のタスク(lv学習計画タスク))
    End Sub

    Private Sub menuTすべて期日移動_Click(sender As Object, e As EventArgs) Handles menuTすべて期日移動.Click
        If 変更できる(選択学習計画) Then 期日移動(一覧のタスク(lv学習計画タスク))
    End Sub
#End Region

#Region "カレンダー"
    Private Function カレンダー(ByVal 種類 As String, ByVal i As Integer) As Label
        Return DirectCast(pnCalender.Controls(種類 & i), Label)
    End Function

    ''' <summary>Six weeks from the Sunday before the month's first day: the day (D), its tasks and the course's schedules (T).</summary>
    Private Sub カレンダー描画(ByVal タスク As psService.学習計画タスク())
        年.Text = CStr(表示月.Year)
        月.Text = CStr(表示月.Month)
        ' Backs up to the Sunday on or before the month's first day: if the 1st is a Wednesday
        ' (DayOfWeek 3), the grid starts three days earlier.
        Dim FirstDay = 表示月.AddDays(-CInt(表示月.DayOfWeek))
        For i = 1 To 42
            Dim d = FirstDay.AddDays(i - 1)
            Dim lblD = カレンダー("D", i), lblT = カレンダー("T", i)
            lblD.Text = CStr(d.Day)
            ' The cell's date goes into both labels' Tag, where カレンダー_MouseDown reads it.
            lblD.Tag = d
            lblT.Tag = d
            ' Days from the neighbouring months show in gray.
            lblD.ForeColor = If(d.Month = 表示月.Month, Color.Black, Color.Gray)
            ' Each schedule comes first, marked ★, then the name of each task's subject, one per
            ' line.
            lblT.Text = String.Join(vbCrLf, 日のスケジュール(d).Select(Function(x) "★" & x.スケジュール内容).Concat(
                タスク.Where(Function(x) x.期日.HasValue AndAlso x.期日.Value.Date = d).Select(Function(x) 科目名(x.科目ID))))
            lblD.BackColor = If(d = SelectedDay, selectedColor, defaultColor)
            lblT.BackColor = lblD.BackColor
        Next
        ' The chosen day may lie outside the shown month; its schedules still show.
        Dim s = 日のスケジュール(SelectedDay)
        lblスケジュール.Text = "スケジュール：" & If(s.Length = 0, "なし", String.Join("、", s.Select(Function(x) x.スケジュール内容)))
    End Sub

    Private Function 日のスケジュール(ByVal d As Date) As psService.スケジュール()
        Return スケジュールc.Where(Function(x) x.スケジュール日.HasValue AndAlso x.スケジュール日.Value.Date = d).ToArray
    End Function

    ''' <summary>A day clicked on the calendar is the chosen day; a right click opens the calendar's menu (ContextT).</summary>
    Private Sub カレンダー_MouseDown(sender As Object, e As MouseEventArgs)
        ' Any mouse button chooses the day; the refresh runs first, so the lists already hold that
        ' day's tasks when the right-click menu opens.
        SelectedDay = CDate(DirectCast(sender, Control).Tag)
        表示更新()
        If e.Button = MouseButtons.Right Then ContextT.Show(DirectCast(sender, Control), e.Location)
    End Sub

    Private Sub cmdPrev_Click(sender As Object, e As EventArgs) Handles cmdPrev.Click
        表示月 = 表示月.AddMonths(-1)
        表示更新()
    End Sub

    Private Sub CmdNext_Click(sender As Object, e As EventArgs) Handles CmdNext.Click
        表示月 = 表示月.AddMonths(1)
        表示更新()
    End Sub
#End Region

End Class
