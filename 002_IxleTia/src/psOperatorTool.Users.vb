' ps運用ツール (operator tool), user tab (利用者登録): the filtered, paged user list (UserCondition2,
' 利用者表示数 a page), the user's details, new users (dialog, roster or CSV), deletion, course,
' password, mail, renewal and purchase-check menus: the twins of the administrator tab's handlers.
Imports System.IO

Partial Public Class ps運用ツール

    ''' <summary>
    ''' Page size of the user list: it is the condition's Take, the multiplier for Skip, and the
    ''' step of the page labels in cmbFilter.
    ''' </summary>
    Private Const 利用者表示数 As Integer = 100
    ''' <summary>The user roster CSV (HKCU 利用者名簿パス), as psApp.管理者名簿 is for administrators.</summary>
    Private Shared _利用者名簿 As List(Of String())

    ''' <summary>
    ''' Maps each selected row back to a user of the current page by comparing the row's text (the
    ''' hidden ID column) with CStr of each 利用者ID. First throws when no match is found, so this must
    ''' only be read while the rows on screen come from _利用者c.
    ''' </summary>
    Private ReadOnly Property 選択利用者c As psService.利用者()
        Get
            Return lv利用者u.SelectedItems.Cast(Of ListViewItem).Select(Function(i) _利用者c.First(Function(x) CStr(x.利用者ID) = i.Text)).ToArray
        End Get
    End Property

    ''' <summary>
    ''' Guard at the top of most handlers. It shows the prompt and returns False when no row is
    ''' selected, so callers can exit at once.
    ''' </summary>
    Private Function 利用者を選択している() As Boolean
        If lv利用者u.SelectedItems.Count <> 0 Then Return True
        MsgBox("利用者を選択してください。")
        Return False
    End Function

#Region "一覧と絞り込み"
    ''' <summary>
    ''' Rebuilds the columns and a fresh sorter that starts on column 0, ascending, in integer mode.
    ''' The ColumnModes entries, the columns added below and the subitem order in 利用者ページ_バインド must
    ''' stay in the same order: ID as an integer, four strings, then the date.
    ''' </summary>
    Private Sub lv利用者u_ビルド()
        lv利用者u.Columns.Clear()
        ' A new comparer is made on each build, so any earlier sort column is dropped.
        lv利用者ItemSorter = New ListViewItemComparer(0, SortOrder.Ascending, ListViewItemComparer.ComparerMode.Integer)
        lv利用者ItemSorter.ColumnModes = {ListViewItemComparer.ComparerMode.Integer, ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.String,
                                          ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.DateTime}
        lv利用者u.ListViewItemSorter = lv利用者ItemSorter
        ' Width 0 hides the ID column. Its text is still each row's key for 選択利用者c and for
        ' reselecting rows after an update.
        lv利用者u.Columns.Add("利用者ID", 0)
        lv利用者u.Columns.Add("ログインID", 100)
        lv利用者u.Columns.Add("利用者名", 120)
        lv利用者u.Columns.Add("学部", 100)
        lv利用者u.Columns.Add(GetResourceString("r161119164632730", "IxleTia.LocalizeResourceString"), 100)
        lv利用者u.Columns.Add(GetResourceString("r161119155800615", "IxleTia.LocalizeResourceString"), 120)
    End Sub

    ''' <summary>The filter's and the detail's course and faculty lists.</summary>
    Private Sub 利用者絞り込み_バインド()
        ' The -1 entry heads the list as the "no course" choice. Callers turn -1 into Nothing
        ' before it reaches the service.
        Dim コース = New List(Of KeyValuePair(Of Integer?, String)) From {New KeyValuePair(Of Integer?, String)(-1, GetResourceString("r161119174830062", "IxleTia.LocalizeResourceString"))}
        コース.AddRange(psApp.コースc.Select(Function(x) New KeyValuePair(Of Integer?, String)(x.コースID, x.コース名)))
        ' Each combo box gets its own ToArray copy. WinForms ties the selection of controls bound
        ' to the same DataSource object, so one shared array would make the filter and the detail
        ' box follow each other.
        For Each cmb In {cmbFilterコース, cmb利用者コース}
            cmb.DataSource = コース.ToArray
            cmb.ValueMember = "Key"
            cmb.DisplayMember = "Value"
        Next
        学部_バインド()
    End Sub

    ''' <summary>
    ''' Index 0 of the filter list is the blank item, meaning no faculty filter. The union of the
    ''' registered faculties and _利用者学部c drops duplicate names, and If(…, {}) lets either list be
    ''' Nothing.
    ''' </summary>
    Private Sub 学部_バインド()
        cmbFilter学部.Items.Clear()
        cmbFilter学部.Items.Add("")
        cmbFilter学部.Items.AddRange(If(学部c, {}).Select(Function(x) x.学部名).Union(If(_利用者学部c, {})).ToArray)
        cmb学部_データバインド()
    End Sub

    ''' <summary>The condition from the filter boxes; the list starts again at its first page.</summary>
    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        ' SelectedValue is the KeyValuePair key. The -1 "no course" entry becomes Nothing, so the
        ' condition sets no course filter.
        Dim コースID As Integer? = CType(cmbFilterコース.SelectedValue, Integer?)
        _Condition = New psService.UserCondition2 With {.利用者ログインID = txtFilterログインID.Text, .利用者名 = txtFilter利用者名.Text,
            .学部名 = cmbFilter学部.Text, .コースID = If(コースID = -1, Nothing, コースID), .Take = 利用者表示数}
        ' A new condition always starts at the first page, whatever page was shown before.
        _CurrentUserPage = 0
        lv利用者u_データバインド()
    End Sub

    ''' <summary>Counts the users of the condition, lists its pages in cmbFilter and shows the current page.</summary>
    Private Sub lv利用者u_データバインド()
        ' With no condition built yet, every user of the school is counted, one page at a time.
        If _Condition Is Nothing Then _Condition = New psService.UserCondition2 With {.Take = 利用者表示数}
        Dim sc As New ServiceClientRun
        ' Retry pattern used throughout: a ServiceClientRunException is swallowed and the call
        ' repeats until it succeeds. Any other exception leaves the loop and the method.
        Do : Try
                _利用者数 = sc.RunFunc2(Of String, psService.UserCondition2, Integer)(AddressOf psApp.Service.GetCountUsers2, psApp.スクールID, _Condition, "")
                Exit Do
            Catch ex As ServiceClientRunException
            End Try : Loop
        ' While this flag is set, cmbFilter_SelectedIndexChanged ignores the Clear and the
        ' SelectedIndex change below, so the page is loaded only once, by the last call.
        m_データバインド中 = True
        cmbFilter.Items.Clear()
        ' One label per page. For 250 users, (250-1)\100 = 2 gives pages 0–2: "1 - 100 / 250",
        ' "101 - 200 / 250", "201 - 250 / 250". With 0 users, (0-1)\100 is 0 in integer division,
        ' so there is one item, "0 - 0 / 0".
        For p = 0 To Math.Max(0, (_利用者数 - 1) \ 利用者表示数)
            cmbFilter.Items.Add(Math.Min(p * 利用者表示数 + 1, _利用者数) & " - " & Math.Min((p + 1) * 利用者表示数, _利用者数) & " / " & _利用者数)
        Next
        ' Pulls the page back when the count shrinks. For example, page 2 after deletions leave
        ' 150 users becomes page 1.
        _CurrentUserPage = Math.Min(_CurrentUserPage, cmbFilter.Items.Count - 1)
        cmbFilter.SelectedIndex = _CurrentUserPage
        m_データバインド中 = False
        利用者ページ_バインド()
    End Sub

    ''' <summary>
    ''' Needs _Condition to be set already (by btnFilter or lv利用者u_データバインド). Page 2 gives Skip 200
    ''' with Take 100.
    ''' </summary>
    Private Sub 利用者ページ_バインド()
        _Condition.Skip = _CurrentUserPage * 利用者表示数
        Dim sc As New ServiceClientRun
        Do : Try
                _利用者c = sc.RunFunc2(Of String, psService.UserCondition2, psService.利用者())(AddressOf psApp.Service.GetUsersByCondition2, psApp.スクールID, _Condition, "")
                Exit Do
            Catch ex As ServiceClientRunException
            End Try : Loop
        ' Rows are rebuilt from _利用者c. A course ID with no entry in psApp.コースc, or no course,
        ' shows as "" through If(x, ""). Registration dates are shown in local time; new users get
        ' Date.UtcNow.
        lv利用者u.Items.Clear()
        For Each u In If(_利用者c, {})
            Dim item As New ListViewItem(CStr(u.利用者ID))
            item.SubItems.AddRange({u.利用者ログインID, u.利用者名, u.学部名, psApp.コースc.FirstOrDefault(Function(x) u.コースID.Equals(x.コースID))?.コース名,
                                    If(u.登録日.HasValue, CStr(u.登録日.Value.ToLocalTime), "")}.Select(Function(x) If(x, "")).ToArray)
            lv利用者u.Items.Add(item)
        Next
        利用者詳細_データバインド()
    End Sub

    ''' <summary>
    ''' Skips the rebuild inside lv利用者u_データバインド and the -1 index left by Items.Clear.
    ''' </summary>
    Private Sub cmbFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFilter.SelectedIndexChanged
        If m_データバインド中 OrElse cmbFilter.SelectedIndex < 0 Then Exit Sub
        _CurrentUserPage = cmbFilter.SelectedIndex
        利用者ページ_バインド()
    End Sub

    ''' <summary>
    ''' The navigation buttons only move cmbFilter's index. SelectedIndexChanged then loads the
    ''' page.
    ''' </summary>
    Private Sub btnFilterFirst_Click(sender As Object, e As EventArgs) Handles btnFilterFirst.Click
        cmbFilter.SelectedIndex = 0
    End Sub

    Private Sub btnFilterPrevious_Click(sender As Object, e As EventArgs) Handles btnFilterPrevious.Click
        ' Stays at 0 on the first page.
        cmbFilter.SelectedIndex = Math.Max(0, cmbFilter.SelectedIndex - 1)
    End Sub

    Private Sub btnFilterNext_Click(sender As Object, e As EventArgs) Handles btnFilterNext.Click
        ' Stays on the last page rather than going past the item count.
        cmbFilter.SelectedIndex = Math.Min(cmbFilter.Items.Count - 1, cmbFilter.SelectedIndex + 1)
    End Sub

    Private Sub btnFilterLast_Click(sender As Object, e As EventArgs) Handles btnFilterLast.Click
        ' With the single item shown for zero users, this is index 0.
        cmbFilter.SelectedIndex = cmbFilter.Items.Count - 1
    End Sub

    ''' <summary>
    ''' Only the rows of the current page are sorted. The comparer uses the mode that ColumnModes
    ''' gives the clicked column.
    ''' </summary>
    Private Sub lv利用者u_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lv利用者u.ColumnClick
        lv利用者ItemSorter.Column = e.Column
        lv利用者u.Sort()
    End Sub

    ''' <summary>
    ''' Any change of selection, including reselection after an update, refreshes the detail boxes.
    ''' </summary>
    Private Sub lv利用者u_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv利用者u.SelectedIndexChanged
        利用者詳細_データバインド()
    End Sub

    ''' <summary>
    ''' With no selection, the ID box shows the prompt and the other boxes are emptied. With several
    ''' rows selected, only the first one is shown.
    ''' </summary>
    Private Sub 利用者詳細_データバインド()
        If lv利用者u.SelectedItems.Count = 0 Then
            txt利用者IDu.Text = "利用者を選択してください。"
            For Each t In {txt利用者ログインIDu, txt利用者名u, txt利用者パスワードu, txt利用者メールアドレス1u, txt利用者メールアドレス2u, txt登録日u}
                t.Text = ""
            Next
            ' Index 0 is the -1 "no course" entry once the list is bound; an empty list gets -1.
            cmb利用者コース.SelectedIndex = If(cmb利用者コース.Items.Count = 0, -1, 0)
            cmb学部.SelectedIndex = 0
            Exit Sub
        End If
        Dim u = 選択利用者c(0)
        txt利用者IDu.Text = u.利用者ID
        txt利用者ログインIDu.Text = u.利用者ログインID
        txt利用者名u.Text = u.利用者名
        txt利用者パスワードu.Text = u.利用者パスワード
        txt利用者メールアドレス1u.Text = u.利用者メールアドレス1
        txt利用者メールアドレス2u.Text = u.利用者メールアドレス2
        txt登録日u.Text = GetResourceString("r161119155800615", "IxleTia.LocalizeResourceString") & "：" & If(u.登録日.HasValue, CStr(u.登録日.Value.ToLocalTime), "")
        ' A user without a course selects the -1 entry.
        cmb利用者コース.SelectedValue = If(u.コースID, -1)
        ' A faculty name missing from the combo box is added, so the user's own value can still be
        ' shown and saved back.
        If u.学部名 <> "" AndAlso Not cmb学部.Items.Contains(u.学部名) Then cmb学部.Items.Add(u.学部名)
        ' IndexOf returns -1 for a name that is not found, so Max falls back to the first item.
        cmb学部.SelectedIndex = Math.Max(0, cmb学部.Items.IndexOf(If(u.学部名, "")))
    End Sub
#End Region

#Region "登録・更新・削除"
    Private Sub btn新規u_Click(sender As Object, e As EventArgs) Handles btn新規u.Click
        ' For a school that registers no personal data, New uploads the roster file instead of
        ' opening the dialog. Login IDs are hashed and names left blank.
        If psApp.スクール.個人情報を登録しない.GetValueOrDefault Then
            利用者名簿をバインド()
            If _利用者名簿 Is Nothing Then
                ' Picking a roster here only loads it. Nothing is uploaded until New is pressed
                ' again.
                If MsgBox("利用者名簿が読み込まれていません。利用者名簿を指定しますか？", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then btn利用者名簿_Click(Nothing, Nothing)
                Exit Sub
            End If
            If 利用者アップロード(_利用者名簿, True) Then MsgBox(GetResourceString("r161119160146307", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If
        Dim dlg As New ps新規登録利用者 With {.Owner = Me}
        If dlg.ShowDialog <> DialogResult.OK Then Exit Sub
        Dim コースID As Integer? = CType(dlg.cmb利用者コース.SelectedValue, Integer?)
        ' Builds one row in the CSV column order (login ID, name, course ID, faculty), so the
        ' dialog and the CSV share the same checks and defaults.
        Dim row = {dlg.txt利用者ログインID.Text, dlg.txt利用者名.Text, If(コースID Is Nothing OrElse コースID = -1, "", CStr(コースID)), dlg.cmb学部.Text}
        利用者アップロード(New List(Of String()) From {row}, False)
    End Sub

    ''' <summary>
    ''' Registers the rows (ログインID, 利用者名[, コースID[, 学部]]) not yet registered, as 管理者アップロード does:
    ''' the year's registration limit and, with 利用期限有効, a PS利用権 grant are checked first; units of 50.
    ''' </summary>
    Private Function 利用者アップロード(ByVal list As List(Of String()), ByVal 個人情報を登録しない As Boolean) As Boolean
        ' Every row is validated before any service call, so one bad row stops the whole upload
        ' with nothing sent.
        Try
            For Each row In list
                If row.Count < 2 OrElse row.Count > 4 Then
                    MsgBox("CSVファイルの列の数が正しくありません。各行を2列から4列にしてください。", MsgBoxStyle.Information)
                    Return False
                End If
                ' The course column must be blank or equal the string form of a known course ID.
                ' This is also what lets CInt below always get a number.
                If row.Count >= 3 AndAlso row(2) <> "" AndAlso Not psApp.コースc.Any(Function(x) CStr(x.コースID) = row(2)) Then
                    MsgBox("コースIDが不適切です：" & row(2))
                    Return False
                End If
            Next
            If list.Count = 0 Then
                MsgBox(GetResourceString("r161119162646650", "IxleTia.LocalizeResourceString"), MsgBoxStyle.Information)
                Return False
            End If

            ' All login IDs of the school are fetched once, so rows already registered are skipped
            ' instead of failing.
            Dim sc As New ServiceClientRun
            Dim 登録済ログインIDs() As String
            Do : Try
                    登録済ログインIDs = sc.RunFunc1(Of String, String())(AddressOf psApp.Service.GetUserLoginIDBySchoolID, psApp.スクールID, "")
                    Exit Do
                Catch ex As ServiceClientRunException
                End Try : Loop

            Dim 追加利用者s As New List(Of psService.利用者)
            For Each row In list
                ' With hashing on, MD5暗号化 of the roster value is compared and stored, so a roster
                ' that is read again skips the users it already added. Duplicate rows in the list
                ' are also skipped: rows u1, u1, u2 with u2 already registered add only one u1.
                Dim ログインID = If(個人情報を登録しない, MD5暗号化(row(0)), row(0))
                If 登録済ログインIDs.Contains(ログインID) OrElse 追加利用者s.Any(Function(x) x.利用者ログインID = ログインID) Then Continue For
                ' Starts from the shared defaults, then overwrites the name, password and mail
                ' addresses. The password stays blank when the school lets users set their own;
                ' otherwise it is an 8-character generated one.
                Dim 利用者 = 既定の利用者新規作成(psApp.スクールID, ログインID)
                利用者.利用者名 = If(個人情報を登録しない, "", row(1))
                利用者.利用者パスワード = If(psApp.スクール.利用者本人がパスワードを設定する.GetValueOrDefault, "", パスワード生成(8))
                利用者.利用者メールアドレス1 = ""
                利用者.利用者メールアドレス2 = ""
                If row.Count >= 3 AndAlso row(2) <> "" Then 利用者.コースID = CInt(row(2))
                If row.Count = 4 Then 利用者.学部名 = row(3)
                追加利用者s.Add(利用者)
            Next

            ' The limit is compared with the users actually to be added, after skipping. Nothing
            ' means no limit applies.
            Dim 可能数 = 利用者登録可能数
            If 可能数.HasValue AndAlso 追加利用者s.Count > 可能数.Value Then
                MsgBox("利用者登録可能数を超えています（登録：" & 追加利用者s.Count & "、可能数：" & 可能数.Value & "）")
                Return False
            End If
            Dim 利用権 As psService.PS利用権 = Nothing
            ' PS利用権チェック returns Nothing on failure. Its 表 is either a message to show or "Cancel"
            ' when the operator backed out. Each new user takes the grant's month count.
            If psApp.スクール.利用期限有効.GetValueOrDefault Then
                Dim 表 As String = ""
                利用権 = PS利用権チェック(追加利用者s.Count, 表)
                If 利用権 Is Nothing Then
                    If 表 <> "Cancel" Then MsgBox(表)
                    Return False
                End If
                追加利用者s.ForEach(Sub(x) x.利用月数 = 利用権.利用月数)
            End If

            Dim 追加済利用者s As New List(Of psService.利用者)
            ' Sends 50 users per call, so 120 users make three calls of 50, 50 and 20. Each unit
            ' retries on its own, and the users the service returns are collected.
            Dim split As New ServiceClientRunFuncUnits(Of psService.利用者, psService.利用者())(追加利用者s.ToArray, 50)
            For i = 0 To split.Units.Length - 1
                Do : Try
                        追加済利用者s.AddRange(split.RunFuncUnits(New Func(Of String, String, psService.利用者(), psService.利用者())(AddressOf psApp.Service.AddUsersReturn),
                            i, GetResourceString("r161120054703795", "IxleTia.LocalizeResourceString")))
                        Exit Do
                    Catch ex As ServiceClientRunException
                    End Try : Loop
            Next
            ' Grant use, the registration count and the logs all follow the returned users, not
            ' the list that was sent.
            If 利用権 IsNot Nothing AndAlso 追加済利用者s.Count <> 0 Then PS利用済登録For利用者(利用権, 追加済利用者s.ToArray, "新規")
            利用者登録数を加算(追加済利用者s.Count)
            利用者管理者登録ログを追加(追加済利用者s.Select(Function(u) New psService.利用者管理者登録ログ With {
                .利用者管理者区分 = "利用者", .利用者管理者ID = u.利用者ID, .スクールID = u.スクールID, .利用者管理者ログインID = u.利用者ログインID,
                .利用者管理者名 = u.利用者名, .登録日 = Date.UtcNow, .継続 = False, .利用月数 = u.利用月数}).ToArray)

            ' Recounts and rebuilds the pages, so the new users appear in the counts.
            lv利用者u_データバインド()
            ヘッダー_バインド()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return False
        End Try
    End Function

    ''' <summary>Name, login ID (unused by any other user or administrator), course and faculty of the selected user.</summary>
    Private Sub btn更新u_Click(sender As Object, e As EventArgs) Handles btn更新u.Click
        ' Edits the first selected user's object with the detail boxes, then sends it.
        If Not 利用者を選択している() Then Exit Sub
        Dim u = 選択利用者c(0)
        Dim ログインID = txt利用者ログインIDu.Text
        ' A blank login ID is refused.
        If ログインID = "" Then MsgBox(GetResourceString("r161120085914014", "IxleTia.LocalizeResourceString")) : Exit Sub
        ' Checks are made only when the login ID changed. "administrator" is refused in any letter
        ' case.
        If ログインID <> u.利用者ログインID Then
            If LCase(ログインID) = "administrator" Then MsgBox(GetResourceString("r161122133759153", "IxleTia.LocalizeResourceString")) : Exit Sub
            Dim sc As New ServiceClientRun
            Dim 既存 As Integer?, 既存管理者 As Integer?
            ' Both lookups sit in one retry block, so a failure repeats both. The ID must be free
            ' among both the school's users and its administrators.
            Do : Try
                    既存 = sc.RunFunc2(Of String, String, Integer?)(AddressOf psApp.Service.GetUserIDByLoginID, psApp.スクールID, ログインID, "")
                    既存管理者 = sc.RunFunc2(Of String, String, Integer?)(AddressOf psApp.Service.GetAdminIDByLoginID, psApp.スクールID, ログインID, "")
                    Exit Do
                Catch ex As ServiceClientRunException
                End Try : Loop
            If 既存.HasValue Then MsgBox(GetResourceString("r161119163545932", "IxleTia.LocalizeResourceString")) : Exit Sub
            If 既存管理者.HasValue Then MsgBox(GetResourceString("r161119163515006", "IxleTia.LocalizeResourceString")) : Exit Sub
        End If
        u.利用者ログインID = ログインID
        u.利用者名 = txt利用者名u.Text
        ' The -1 "no course" entry is stored as Nothing.
        Dim コースID As Integer? = CType(cmb利用者コース.SelectedValue, Integer?)
        u.コースID = If(コースID Is Nothing OrElse コースID = -1, Nothing, コースID)
        u.学部名 = cmb学部.Text
        利用者更新({u}, GetResourceString("r161120054759681", "IxleTia.LocalizeResourceString"))
    End Sub

    ''' <summary>Sends the users (UpdateUsers, units of 50) and shows the page again.</summary>
    Private Sub 利用者更新(ByVal 利用者c As psService.利用者(), ByVal msg As String)
        ' Sends the users 50 per UpdateUsers call, each unit retried on its own.
        Dim split As New ServiceClientRunUnits(Of psService.利用者)(利用者c, 50)
        For p = 0 To split.Units.Length - 1
            Do : Try
                    split.RunUnits(AddressOf psApp.Service.UpdateUsers, p, msg)
                    Exit Do
                Catch ex As ServiceClientRunException
                End Try : Loop
        Next
        ' Only the current page is reloaded, without recounting, so the page labels stay as they
        ' were. The rows selected before are selected again by matching their ID text, which also
        ' refreshes the details.
        Dim 選択 = lv利用者u.SelectedItems.Cast(Of ListViewItem).Select(Function(x) x.Text).ToArray
        利用者ページ_バインド()
        For Each item As ListViewItem In lv利用者u.Items
            item.Selected = 選択.Contains(item.Text)
        Next
        lv利用者c_データバインド()
    End Sub

    ''' <summary>
    ''' Deletes the selected users after a confirmation that gives their count.
    ''' </summary>
    Private Sub btn削除u_Click(sender As Object, e As EventArgs) Handles btn削除u.Click, menu削除u.Click
        If Not 利用者を選択している() Then Exit Sub
        If MsgBox("選択した利用者（" & lv利用者u.SelectedItems.Count & "人）を削除します。よろしいですか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        利用者削除(選択利用者c.Select(Function(x) x.利用者ID).ToArray)
    End Sub

    ''' <summary>Every user of the current condition (all pages).</summary>
    Private Sub menuすべて削除u_Click(sender As Object, e As EventArgs) Handles menuすべて削除u.Click
        ' Copies only the filter fields, leaving out the Take and Skip of the current page, so the
        ' users fetched are those of the whole filtered list rather than one page.
        If _利用者数 = 0 Then Exit Sub
        If MsgBox("一覧のすべての利用者（" & _利用者数 & "人）を削除します。よろしいですか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        Dim 条件 As New psService.UserCondition2 With {.利用者ログインID = _Condition.利用者ログインID, .利用者名 = _Condition.利用者名, .学部名 = _Condition.学部名, .コースID = _Condition.コースID}
        Dim sc As New ServiceClientRun
        Dim 全員 As psService.利用者()
        Do : Try
                全員 = sc.RunFunc2(Of String, psService.UserCondition2, psService.利用者())(AddressOf psApp.Service.GetUsersByCondition2, psApp.スクールID, 条件, "")
                Exit Do
            Catch ex As ServiceClientRunException
            End Try : Loop
        利用者削除(全員.Select(Function(x) x.利用者ID).ToArray)
    End Sub

    ''' <summary>
    ''' Deletes the IDs 50 per call. The full rebind then recounts and moves the page back if the
    ''' current one no longer exists.
    ''' </summary>
    Private Sub 利用者削除(ByVal 利用者ID() As Integer)
        Dim split As New ServiceClientRunUnits(Of Integer)(利用者ID, 50)
        For p = 0 To split.Units.Length - 1
            Do : Try
                    split.RunUnits(AddressOf psApp.Service.DeleteUsers, p, GetResourceString("r161120054703795", "IxleTia.LocalizeResourceString"))
                    Exit Do
                Catch ex As ServiceClientRunException
                End Try : Loop
        Next
        lv利用者u_データバインド()
        lv利用者c_データバインド()
    End Sub
#End Region

#Region "ツール"
    ''' <summary>
    ''' A Y offset of minus the menu's height opens the menu above the button rather than over it.
    ''' </summary>
    Private Sub btnツールu_Click(sender As Object, e As EventArgs) Handles btnツールu.Click
        Contextツールu.Show(btnツールu, New Point(0, -Contextツールu.Height))
    End Sub

    ''' <summary>
    ''' Blanks the password of every selected user, then sends them all in one update.
    ''' </summary>
    Private Sub menuパスワードをリセットu_Click(sender As Object, e As EventArgs) Handles menuパスワードをリセットu.Click
        If Not 利用者を選択している() Then Exit Sub
        If MsgBox("選択した利用者のパスワードをリセットします。よろしいですか？", vbOKCancel) <> MsgBoxResult.Ok Then Exit Sub
        Dim c = 選択利用者c
        For Each u In c
            u.利用者パスワード = ""
        Next
        利用者更新(c, "パスワードをリセットしています")
    End Sub

    ''' <summary>
    ''' Blanks both mail addresses of every selected user.
    ''' </summary>
    Private Sub menuメールアドレスをリセットu_Click(sender As Object, e As EventArgs) Handles menuメールアドレスをリセットu.Click
        If Not 利用者を選択している() Then Exit Sub
        If MsgBox("選択した利用者のメールアドレスをリセットします。よろしいですか？", vbOKCancel) <> MsgBoxResult.Ok Then Exit Sub
        Dim c = 選択利用者c
        For Each u In c
            u.利用者メールアドレス1 = ""
            u.利用者メールアドレス2 = ""
        Next
        利用者更新(c, GetResourceString("r161119165036236", "IxleTia.LocalizeResourceString"))
    End Sub

    ''' <summary>A user belongs to one course: the course chosen in ps選択 replaces the selected users' course.</summary>
    Private Sub menuコースを登録u_Click(sender As Object, e As EventArgs) Handles menuコースを登録u.Click
        ' ps選択 is set up for a single choice. Its hidden first column holds the course ID as text,
        ' which is parsed back below.
        If Not 利用者を選択している() Then Exit Sub
        Dim Form1 As New ps選択
        Form1.Text = GetResourceString("r170131082750836", "IxleTia.LocalizeResourceString")
        Form1.lblMsg.Text = "選択した利用者に登録するコースを選択してください。"
        Form1.ck後で登録する.Visible = False
        Form1.lv選択.MultiSelect = False
        Form1.lv選択.Columns.Add(GetResourceString("r161116105643723", "IxleTia.LocalizeResourceString"), 0)
        Form1.lv選択.Columns.Add(GetResourceString("r161119164632730", "IxleTia.LocalizeResourceString"), 175)
        For Each row In psApp.コースc
            Form1.lv選択.Items.Add(New ListViewItem({CStr(row.コースID), row.コース名}))
        Next
        ' Cancelling, or pressing OK with no row chosen, changes nothing.
        If Form1.ShowDialog <> DialogResult.OK OrElse Form1.lv選択.SelectedItems.Count = 0 Then Exit Sub
        Dim c = 選択利用者c
        For Each u In c
            u.コースID = CInt(Form1.lv選択.SelectedItems(0).Text)
        Next
        利用者更新(c, GetResourceString("r161120054759681", "IxleTia.LocalizeResourceString"))
    End Sub

    ''' <summary>
    ''' Sets the course of every selected user to Nothing.
    ''' </summary>
    Private Sub menuコースを取消u_Click(sender As Object, e As EventArgs) Handles menuコースを取消u.Click
        If Not 利用者を選択している() Then Exit Sub
        If MsgBox("選択した利用者のコースの登録を取り消します。よろしいですか？", vbOKCancel) <> MsgBoxResult.Ok Then Exit Sub
        Dim c = 選択利用者c
        For Each u In c
            u.コースID = Nothing
        Next
        利用者更新(c, GetResourceString("r161119164803908", "IxleTia.LocalizeResourceString"))
    End Sub

    ''' <summary>The selected users' mastery, clears and bonus points in the school's subjects.</summary>
    Private Sub menu学習情報を削除u_Click(sender As Object, e As EventArgs) Handles menu学習情報を削除u.Click
        ' For each user, the mastery of each subject, then the clears and the bonuses of all
        ' subjects, are deleted in one retry block. A failure repeats every step for that user.
        If Not 利用者を選択している() Then Exit Sub
        If MsgBox("選択した利用者の学習情報（習熟度、クリア、ボーナスポイント）を削除します。よろしいですか？", vbOKCancel) <> MsgBoxResult.Ok Then Exit Sub
        Dim 科目c = psApp.スクール科目c
        Dim sc As New ServiceClientRun
        For Each u In 選択利用者c
            Do : Try
                    For Each 科目ID In 科目c
                        sc.RunSub2(Of Integer, String)(AddressOf psApp.Service.Delete習熟度, u.利用者ID, 科目ID, "")
                    Next
                    sc.RunSub2(Of Integer, String())(AddressOf psApp.Service.Deleteクリア, u.利用者ID, 科目c, "")
                    sc.RunSub2(Of Integer, String())(AddressOf psApp.Service.Deleteボーナス, u.利用者ID, 科目c, "")
                    Exit Do
                Catch ex As ServiceClientRunException
                End Try : Loop
        Next
        MsgBox("学習情報を削除しました。")
    End Sub

    ''' <summary>
    ''' A school that registers no personal data refuses this upload by throwing, since its rows
    ''' would need hashing, and this path passes False.
    ''' </summary>
    Private Sub menu利用者情報をアップロード_Click(sender As Object, e As EventArgs) Handles menu利用者情報をアップロード.Click
        If psApp.スクール.個人情報を登録しない.GetValueOrDefault Then
            Throw New Exception(GetResourceString("r161119160809638", "IxleTia.LocalizeResourceString"))
        End If
        Dim strMsg = "次のようなCSVファイルを指定してください" & vbCrLf & "見出しなし" & vbCrLf &
                     "1列目：ログインID" & vbCrLf & "2列目：利用者名" & vbCrLf & "3列目：コースID（省略可）" & vbCrLf & "4列目：学部（省略可）" & vbCrLf & vbCrLf &
                     "（CSVファイルの例）" & vbCrLf & "u0001,山田　太郎,2001,文学部" & vbCrLf & "u0002,田中　次郎,2001" & vbCrLf & "u0003,鈴木　三郎"
        If MsgBox(strMsg, MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        Dim dialog As New OpenFileDialog With {.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal),
            .Filter = GetResourceString("r161119162138681", "IxleTia.LocalizeResourceString") & "(*.CSV;*.csv)|*.CSV;*.csv|" & GetResourceString("r161116110224828", "IxleTia.LocalizeResourceString") & "(*.*)|*.*",
            .FilterIndex = 1, .Title = GetResourceString("r161121120155465", "IxleTia.LocalizeResourceString"), .RestoreDirectory = True, .CheckFileExists = True, .CheckPathExists = True}
        If dialog.ShowDialog <> DialogResult.OK Then Exit Sub
        ' Nothing from the reader is treated as an unreadable file.
        Dim list = CSVToList_エンコード取得(dialog.FileName)
        If list Is Nothing Then
            MsgBox(GetResourceString("r161119162242855", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If
        ' Uploads the rows with hashing off. The grant list is refreshed only where grants are in
        ' use.
        If 利用者アップロード(list, False) Then
            If psApp.スクール.利用期限有効.GetValueOrDefault Then lvPS利用権_バインド()
            MsgBox(GetResourceString("r161119162303008", "IxleTia.LocalizeResourceString"))
        End If
    End Sub

    ''' <summary>The users of the list as shown (UserInfo.csv).</summary>
    Private Sub menu利用者情報をダウンロード_Click(sender As Object, e As EventArgs) Handles menu利用者情報をダウンロード.Click
        一覧をCSVファイルに保存(lv利用者u, "UserInfo.csv", "利用者一覧をCSVファイルに保存")
    End Sub

    ''' <summary>A list as shown, to the CSV file chosen (starting in Documents).</summary>
    Private Sub 一覧をCSVファイルに保存(ByVal lv As ListView, ByVal ファイル名 As String, ByVal タイトル As String)
        ' Writes the rows of the given ListView as they are shown (the current page, in its
        ' current sort order) to the chosen file. An existing file is overwritten only after the
        ' dialog's prompt.
        Dim Form1 As New SaveFileDialog With {.FileName = ファイル名, .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal),
            .Filter = GetResourceString("r161119162138681", "IxleTia.LocalizeResourceString") & "(*.csv)|*.csv|" & GetResourceString("r161116110224828", "IxleTia.LocalizeResourceString") & "(*.*)|*.*",
            .FilterIndex = 1, .Title = タイトル, .RestoreDirectory = True, .OverwritePrompt = True, .CheckPathExists = True}
        If Form1.ShowDialog() = DialogResult.OK Then
            CommonCode.ExportCSVFromListViewItems(lv, Form1.FileName, Nothing, Nothing, True, Nothing)
            MsgBox(GetResourceString("r161119171449464", "IxleTia.LocalizeResourceString"))
        End If
    End Sub

    ''' <summary>Staff: every user of the school with all its fields.</summary>
    Private Sub menuCSV出力u_staff_Click(sender As Object, e As EventArgs) Handles menuCSV出力u_staff.Click
        ' An empty path means no destination was chosen.
        Dim path = CommonCode.CSV出力先を取得("UserInfo_" & psApp.スクールID)
        If path = "" Then Exit Sub
        Dim sc As New ServiceClientRun
        Dim 全員 As psService.利用者()
        Do : Try
                全員 = sc.RunFunc1(Of String, psService.利用者())(AddressOf psApp.Service.GetUsersBySchoolID, psApp.スクールID, GetResourceString("r161120054718465", "IxleTia.LocalizeResourceString"))
                Exit Do
            Catch ex As ServiceClientRunException
            End Try : Loop
        ' An off-screen ListView is filled only to reuse the CSV exporter. The column names and
        ' the object array must stay in the same order, and Nothing fields become "".
        Using lv As New ListView
            For Each c In {"利用者ID", "スクールID", "ログインID", "利用者名", "パスワード", "メールアドレス1", "メールアドレス2", "学部", "コースID", "登録日", "利用月数", "購入チェック", "購入チェック製品", "購入チェック済製品"}
                lv.Columns.Add(c)
            Next
            For Each u In 全員
                lv.Items.Add(New ListViewItem(New Object() {u.利用者ID, u.スクールID, u.利用者ログインID, u.利用者名, u.利用者パスワード, u.利用者メールアドレス1, u.利用者メールアドレス2,
                                               u.学部名, u.コースID, u.登録日, u.利用月数, u.購入チェック, u.購入チェック製品, u.購入チェック済製品}.Select(Function(x) If(x Is Nothing, "", x.ToString)).ToArray))
            Next
            CommonCode.ExportCSVFromListViewItems(lv, path)
        End Using
        MsgBox(GetResourceString("r161119171449464", "IxleTia.LocalizeResourceString"))
    End Sub
#End Region

#Region "購入チェック"
    ''' <summary>
    ''' Turns on the purchase check for the selected users.
    ''' </summary>
    Private Sub menu購入チェックを有効にする_Click(sender As Object, e As EventArgs) Handles menu購入チェックを有効にする.Click
        購入チェック設定(Sub(u) u.購入チェック = True)
    End Sub

    ''' <summary>
    ''' Turns off the purchase check for the selected users.
    ''' </summary>
    Private Sub menu購入チェックを無効にする_Click(sender As Object, e As EventArgs) Handles menu購入チェックを無効にする.Click
        購入チェック設定(Sub(u) u.購入チェック = False)
    End Sub

    ''' <summary>The products checked so far are forgotten: the users are checked again.</summary>
    Private Sub menu購入チェック済製品を取り消す_Click(sender As Object, e As EventArgs) Handles menu購入チェック済製品を取り消す.Click
        ' The confirmation appears only when rows are selected. With none, 購入チェック設定 shows the
        ' selection prompt instead.
        If lv利用者u.SelectedItems.Count <> 0 AndAlso MsgBox("選択した利用者の購入チェック済製品を取り消します。よろしいですか？", vbOKCancel) <> MsgBoxResult.Ok Then Exit Sub
        購入チェック設定(Sub(u) u.購入チェック済製品 = "")
    End Sub

    Private Sub menu購入チェック製品の変更u_Click(sender As Object, e As EventArgs) Handles menu購入チェック製品の変更u.Click
        If Not 利用者を選択している() Then Exit Sub
        ' The first selected user's value is the default. An empty result, from Cancel or a
        ' cleared box, changes nothing, so this menu cannot set the value to blank.
        Dim 製品 = InputBox("購入チェック製品", Text, 選択利用者c(0).購入チェック製品)
        If 製品 = "" Then Exit Sub
        購入チェック設定(Sub(u) u.購入チェック製品 = 製品)
    End Sub

    Private Sub menu購入チェック済製品の変更u_Click(sender As Object, e As EventArgs) Handles menu購入チェック済製品の変更u.Click
        If Not 利用者を選択している() Then Exit Sub
        ' As above: the first selected user's value is the default, and an empty result changes
        ' nothing.
        Dim 製品 = InputBox("購入チェック済製品", Text, 選択利用者c(0).購入チェック済製品)
        If 製品 = "" Then Exit Sub
        購入チェック設定(Sub(u) u.購入チェック済製品 = 製品)
    End Sub

    ''' <summary>
    ''' Applies the same setting to every selected user, then sends them all in one update.
    ''' </summary>
    Private Sub 購入チェック設定(ByVal 設定 As Action(Of psService.利用者))
        If Not 利用者を選択している() Then Exit Sub
        Dim c = 選択利用者c
        Array.ForEach(c, 設定)
        利用者更新(c, GetResourceString("r161120054759681", "IxleTia.LocalizeResourceString"))
    End Sub

    ''' <summary>
    ''' Shows the school's settings next to the first selected user's. Unset flags show as False
    ''' through GetValueOrDefault.
    ''' </summary>
    Private Sub menu購入チェック情報表示u_Click(sender As Object, e As EventArgs) Handles menu購入チェック情報表示u.Click
        If Not 利用者を選択している() Then Exit Sub
        Dim u = 選択利用者c(0)
        MsgBox("スクールの購入チェック：" & psApp.スクール.購入チェック.GetValueOrDefault & vbCrLf & "スクールの購入チェック製品：" & psApp.スクール.購入チェック製品 & vbCrLf &
               "購入チェック：" & u.購入チェック.GetValueOrDefault & vbCrLf & "購入チェック製品：" & u.購入チェック製品 & vbCrLf & "購入チェック済製品：" & u.購入チェック済製品,
               MsgBoxStyle.Information, u.利用者ログインID)
    End Sub

    Private Sub menu購入チェックシリアルNO検索u_Click(sender As Object, e As EventArgs) Handles menu購入チェックシリアルNO検索u.Click
        ' Opens the serial number search as a modal dialog.
        Dim frm = New シリアルNO検索
        frm.ShowDialog()
    End Sub
#End Region

#Region "利用期限"
    Private Sub menu利用期限継続u_Click(sender As Object, e As EventArgs) Handles menu利用期限継続u.Click
        ' This menu is allowed only for schools with 利用期限継続有効. The staff item below skips that
        ' check.
        If Not psApp.スクール.利用期限継続有効.GetValueOrDefault Then MsgBox("このスクールでは利用期限継続を利用できません。") : Exit Sub
        利用者利用期限継続()
    End Sub

    ''' <summary>
    ''' Staff renewal with no check of the school's 利用期限継続有効.
    ''' </summary>
    Private Sub menu利用期限継続u_staff_Click(sender As Object, e As EventArgs) Handles menu利用期限継続u_staff.Click
        利用者利用期限継続()
    End Sub

    ''' <summary>Staff: the renewal from before PS利用権 grants, the registration date a year on whatever the school's 利用期限有効.</summary>
    Private Sub menu利用期限継続u_staff_old_Click(sender As Object, e As EventArgs) Handles menu利用期限継続u_staff_old.Click
        利用者利用期限継続(True)
    End Sub

    ''' <summary>
    ''' The twin of the administrators' renewal: with 利用期限有効 a PS利用権 grant adds its months, otherwise
    ''' the registration date moves a year on (always, 登録日で継続); logged in 利用者管理者登録ログ.
    ''' </summary>
    Private Sub 利用者利用期限継続(Optional ByVal 登録日で継続 As Boolean = False)
        ' Where grants are in use and the renewal is not by date, the grant check takes the place
        ' of the confirmation. Otherwise the operator confirms, with the count of users.
        If Not 利用者を選択している() Then Exit Sub
        Dim c = 選択利用者c
        Dim 利用権 As psService.PS利用権 = Nothing
        If psApp.スクール.利用期限有効.GetValueOrDefault AndAlso Not 登録日で継続 Then
            Dim 表 As String = ""
            利用権 = PS利用権チェック(c.Length, 表)
            If 利用権 Is Nothing Then
                If 表 <> "Cancel" Then MsgBox(表)
                Exit Sub
            End If
        ElseIf MsgBox("選択した利用者（" & c.Length & "人）の利用期限を継続します。よろしいですか？", vbOKCancel) <> MsgBoxResult.Ok Then
            Exit Sub
        End If
        ' The logs are built from the users' values before the change. 0 months is passed when no
        ' grant was taken.
        Dim ログc = c.Select(Function(u) Get利用者管理者継続ログFrom利用者(u, If(利用権?.利用月数, 0), 登録日で継続)).ToArray
        ' Logs and users share the same index, so each user takes its own log's after-values.
        For i = 0 To c.Length - 1
            c(i).登録日 = ログc(i).継続後登録日
            c(i).利用月数 = ログc(i).継続後利用月数
        Next
        利用者更新(c, GetResourceString("r161120054759681", "IxleTia.LocalizeResourceString"))
        ' Grant use is recorded only after the users were sent, and the logs come last.
        If 利用権 IsNot Nothing Then
            PS利用済登録For利用者(利用権, c, "継続")
            lvPS利用権_バインド()
        End If
        利用者管理者登録ログを追加(ログc)
    End Sub

    ''' <summary>
    ''' The log starts with equal before and after values. Only the branch taken moves one of them.
    ''' </summary>
    Private Function Get利用者管理者継続ログFrom利用者(ByVal u As psService.利用者, ByVal 利用月数 As Integer, Optional ByVal 登録日で継続 As Boolean = False) As psService.利用者管理者登録ログ
        Dim ログ = New psService.利用者管理者登録ログ With {.利用者管理者区分 = "利用者", .利用者管理者ID = u.利用者ID, .スクールID = u.スクールID,
            .利用者管理者ログインID = u.利用者ログインID, .利用者管理者名 = u.利用者名, .管理者区分 = "", .登録日 = Date.UtcNow, .継続 = True,
            .継続前登録日 = u.登録日, .継続後登録日 = u.登録日, .継続前利用月数 = u.利用月数, .継続後利用月数 = u.利用月数}
        ' This branch depends on the user's own PS利用権有効, not on the school's setting. For example,
        ' 12 months plus a 6-month grant gives 18. Otherwise the registration date moves 365 days
        ' on, and a user with no date keeps it unchanged.
        If u.PS利用権有効 AndAlso Not 登録日で継続 Then
            ログ.利用月数 = 利用月数
            ログ.継続後利用月数 = u.利用月数 + 利用月数
        ElseIf u.登録日.HasValue Then
            ログ.継続後登録日 = u.登録日.Value.AddDays(365)
        End If
        Return ログ
    End Function

    ''' <summary>
    ''' Records one use (count 1) per user, with the user's ID as text and 新規継続区分 telling new from
    ''' renewal.
    ''' </summary>
    Private Sub PS利用済登録For利用者(ByVal 利用権 As psService.PS利用権, ByVal 利用者s As psService.利用者(), ByVal 新規継続区分 As String)
        PS利用済登録(利用権, 利用者s.Select(Function(u) New psService.PS利用済 With {
                .PS利用権ID = 利用権.PS利用権ID, .利用日 = Date.UtcNow, .利用済数 = 1, .利用者管理者ID = CStr(u.利用者ID),
                .利用者管理者区分 = "利用者", .新規継続区分 = 新規継続区分, .管理者名 = u.利用者名}).ToArray)
    End Sub

    ''' <summary>Staff: the selected users' registration date.</summary>
    Private Sub menu登録日変更u_staff_Click(sender As Object, e As EventArgs) Handles menu登録日変更u_staff.Click
        ' The first selected user's date is the default. Nothing means cancelled, and every
        ' selected user gets the same date.
        If Not 利用者を選択している() Then Exit Sub
        Dim 日付 = 登録日入力(選択利用者c(0).登録日)
        If 日付 Is Nothing Then Exit Sub
        Dim c = 選択利用者c
        For Each u In c
            u.登録日 = 日付
        Next
        利用者更新(c, GetResourceString("r161120054759681", "IxleTia.LocalizeResourceString"))
    End Sub
#End Region

#Region "利用者名簿"
    ''' <summary>
    ''' The chosen path is stored under the current user's registry key, so the roster is found
    ''' again in later sessions.
    ''' </summary>
    Private Sub btn利用者名簿_Click(sender As Object, e As EventArgs) Handles btn利用者名簿.Click
        Dim display = "利用者名簿は、次の形式のCSVファイルで作成してください。" & vbNewLine & "1列目：ログインID、2列目：利用者名（見出しなし）" & vbNewLine &
                      "（例）" & vbNewLine & "0001,山田　太郎" & vbNewLine & "0002,田中　次郎"
        If MsgBox(display, vbOKCancel) <> MsgBoxResult.Ok Then Exit Sub
        Dim dialog As New OpenFileDialog With {.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal),
            .Filter = GetResourceString("r161119162138681", "IxleTia.LocalizeResourceString") & "(*.CSV;*.csv)|*.CSV;*.csv|" & GetResourceString("r161116110224828", "IxleTia.LocalizeResourceString") & "(*.*)|*.*",
            .FilterIndex = 1, .Title = "利用者名簿のCSVファイルを選択", .RestoreDirectory = True, .CheckFileExists = True, .CheckPathExists = True}
        If dialog.ShowDialog() = DialogResult.OK Then
            ' Saves the path before loading it, since 利用者名簿をバインド reads the path from the registry.
            Dalrorio.SetRegistry(サブキー区分.CurrentUser_Dalrorio, "利用者名簿パス", dialog.FileName)
            利用者名簿をバインド()
        End If
    End Sub

    ''' <summary>
    ''' Clears the roster first, so a missing or unreadable file leaves it Nothing. The label then
    ''' shows the path or the reason.
    ''' </summary>
    Private Sub 利用者名簿をバインド()
        _利用者名簿 = Nothing
        Dim パス As String = Dalrorio.GetRegistry(サブキー区分.CurrentUser_Dalrorio, "利用者名簿パス", "")
        If File.Exists(パス) Then
            lbl利用者名簿パス.Text = パス
            _利用者名簿 = CSVToList_エンコード取得(パス)
            If _利用者名簿 Is Nothing Then lbl利用者名簿パス.Text = "（利用者名簿を読み込めませんでした）"
        Else
            lbl利用者名簿パス.Text = "（利用者名簿は指定されていません）"
        End If
    End Sub

    ''' <summary>
    ''' Needs a loaded roster. It edits the file's raw text, writes it back to the stored path and
    ''' reads it again.
    ''' </summary>
    Private Sub btn利用者名簿編集_Click(sender As Object, e As EventArgs) Handles btn利用者名簿編集.Click
        If _利用者名簿 Is Nothing Then MsgBox("利用者名簿が読み込まれていません。") : Exit Sub
        Dim パス As String = Dalrorio.GetRegistry(サブキー区分.CurrentUser_Dalrorio, "利用者名簿パス", "")
        Dim Form1 As New ps名簿
        Form1.Text = "利用者名簿の編集"
        Form1.txt名簿.Text = CommonCode.テキストファイルを読み込み(パス, True)
        If Form1.ShowDialog() = DialogResult.OK Then
            CommonCode.テキストファイルに書き込み(Form1.txt名簿.Text, パス)
            利用者名簿をバインド()
        End If
    End Sub
#End Region

    ''' <summary>Registers a faculty (ps学部) and lists it in the user's and the filter's faculty lists.</summary>
    Private Sub btn学部登録u_Click(sender As Object, e As EventArgs) Handles btn学部登録u.Click
        ' After a faculty is registered, both faculty lists are rebuilt and the new trimmed name
        ' is selected, falling back to the first item.
        Dim frm As New ps学部 With {.Owner = Me}
        If frm.ShowDialog() <> DialogResult.OK Then Exit Sub
        学部_バインド()
        cmb学部.SelectedIndex = Math.Max(0, cmb学部.Items.IndexOf(frm.txt学部名.Text.Trim))
    End Sub

End Class
