' ps管理ツール: the 利用者情報 tab (the courses' users and their details, the tools on selected users,
' the course roster, faculties, CSV output).
Partial Public Class ps管理ツール

    Private ReadOnly Property 選択利用者ID As Integer()
        Get
            ' The IDs come from each selected row's Text, which this code reads as the 利用者ID. They
            ' follow the ListView's selection order, and an empty selection gives an empty array.
            Return lv利用者.SelectedItems.Cast(Of ListViewItem).Select(Function(x) CInt(x.Text)).ToArray
        End Get
    End Property

    ''' <summary>
    ''' The roster and the faculty list are refreshed before the rows are rebuilt, because each
    ''' row's name comes from 名簿の名前. Clearing the items drops the selection, which 利用者一覧の更新
    ''' restores; the details pane is then rebound for it.
    ''' </summary>
    Private Sub 利用者バインド()
        コース名簿バインド()
        cmb学部バインド()
        lv利用者.Items.Clear()
        For Each u In コース利用者c
            ' A missing コースID is looked up as 0, and a course not found leaves the cell Nothing.
            ' Mail support shows 無効 only when the flag is True, so Nothing counts as 有効. The
            ' registration date is shown in local time, blank when unset.
            lv利用者.Items.Add(行(u.利用者ID, u.利用者ログインID, 名簿の名前(u), u.学部名, psApp.コースc?.FirstOrDefault(Function(x) x.コースID = u.コースID.GetValueOrDefault)?.コース名,
                                  u.利用者メールアドレス1, If(u.メールサポート無効.GetValueOrDefault, "無効", "有効"), u.登録日?.ToLocalTime.ToString("yyyy/MM/dd")))
        Next
        利用者詳細バインド()
    End Sub

    Private Sub lv利用者_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv利用者.SelectedIndexChanged
        利用者詳細バインド()
    End Sub

    Private Sub 利用者詳細バインド()
        ' With several users selected, only the first is shown; with none selected, every field is
        ' cleared.
        Dim u = If(lv利用者.SelectedItems.Count = 0, Nothing, 利用者(CInt(lv利用者.SelectedItems(0).Text)))
        txt利用者IDu.Text = If(u Is Nothing, "", CStr(u.利用者ID))
        txt利用者ログインIDu.Text = u?.利用者ログインID
        txt利用者名.Text = If(u Is Nothing, "", 名簿の名前(u))
        txt利用者パスワード.Text = u?.利用者パスワード
        txt利用者メールアドレス1.Text = u?.利用者メールアドレス1
        txt利用者メールアドレス2.Text = u?.利用者メールアドレス2
        cmb学部.Text = If(u?.学部名, "")
        Label10.Text = If(u Is Nothing, "", psApp.コースc?.FirstOrDefault(Function(x) x.コースID = u.コースID.GetValueOrDefault)?.コース名)
        txt登録日u.Text = If(u?.登録日 Is Nothing, "", GetResourceString("r161119155800615", "IxleTia.LocalizeResourceString") & "：" & u.登録日.Value.ToLocalTime.ToString)
        ' Update stays disabled with no user or while m_ローカル is set, so edits typed here cannot be
        ' sent then.
        btn利用者更新.Enabled = u IsNot Nothing AndAlso Not m_ローカル
    End Sub

    Private Sub btnすべて選択_利用者_Click(sender As Object, e As EventArgs) Handles btnすべて選択_利用者.Click
        For Each item As ListViewItem In lv利用者.Items
            item.Selected = True
        Next
        lv利用者.Focus()
    End Sub

    Private Sub btnすべて解除_利用者_Click(sender As Object, e As EventArgs) Handles btnすべて解除_利用者.Click
        lv利用者.SelectedItems.Clear()
    End Sub

    Private Sub btn利用者情報ツール_Click(sender As Object, e As EventArgs) Handles btn利用者情報ツール.Click
        ' A Y offset of minus the menu's height opens the menu above the button, its bottom edge
        ' at the button's top.
        context利用者ツール.Show(btn利用者情報ツール, New Point(0, -context利用者ツール.Height))
    End Sub

    ''' <summary>
    ''' A user typed in ps新規登録利用者 joins the course chosen there. A school whose registrations
    ''' count against PS利用権 (利用期限有効) registers its users in the operations tool, which checks them.
    ''' </summary>
    Private Sub btn利用者追加_Click(sender As Object, e As EventArgs) Handles btn利用者追加.Click, menu利用者追加.Click
        If psApp.スクール.利用期限有効.GetValueOrDefault Then MsgBox("このスクールの利用者は運用ツールで登録してください") : Exit Sub
        Dim dlg As New ps新規登録利用者 With {.Owner = Me}
        ' The current course is preselected when the dialog loads. It is passed as Integer?, the
        ' same type used when it is read back.
        AddHandler dlg.Load, Sub() dlg.cmb利用者コース.SelectedValue = CType(CurrentCourseID, Integer?)
        If dlg.ShowDialog <> DialogResult.OK Then Exit Sub
        Dim u = ps運用ツール.既定の利用者新規作成(psApp.スクールID, dlg.txt利用者ログインID.Text)
        u.利用者名 = dlg.txt利用者名.Text
        u.学部名 = dlg.cmb学部.Text
        Dim コースID = CType(dlg.cmb利用者コース.SelectedValue, Integer?)
        ' The combo value -1 stands for no course and is stored as Nothing. Such a user is
        ' registered but, lacking a course, never joins the local list below.
        u.コースID = If(コースID = -1, Nothing, コースID)
        Dim 追加 = ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of psService.利用者(), psService.利用者())(AddressOf psApp.Service.AddUsersReturn, {u}, "利用者を登録しています"))
        ' Only the users the service returns are appended, and only when their course is among the
        ' courses shown. A user of another course is registered but not listed here.
        If u.コースID.HasValue AndAlso CurrentCourseIDc_Multiple.Contains(u.コースID.Value) Then コース利用者c = コース利用者c.Concat(追加).ToArray
        利用者一覧の更新()
    End Sub

    Private Sub btn利用者削除_Click(sender As Object, e As EventArgs) Handles btn利用者削除.Click, menu利用者削除.Click
        ' The selection is read once, before the confirmation, so the same IDs are deleted on the
        ' server and filtered out of コース利用者c without a reload.
        Dim ids = 選択利用者ID
        If ids.Length = 0 Then MsgBox("利用者を選択してください") : Exit Sub
        If MsgBox(ids.Length & "人の利用者を削除します。よろしいですか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        ServiceClientRun.再試行(Sub(sc) sc.RunSub1(Of Integer())(AddressOf psApp.Service.DeleteUsers, ids, "利用者を削除しています"))
        コース利用者c = コース利用者c.Where(Function(x) Not ids.Contains(x.利用者ID)).ToArray
        利用者一覧の更新()
    End Sub

    Private Sub btn利用者更新_Click(sender As Object, e As EventArgs) Handles btn利用者更新.Click
        ' Only the first selected user, the one in the details pane, is updated. The name is
        ' trimmed and required; the password is taken as typed, untrimmed.
        If lv利用者.SelectedItems.Count = 0 Then MsgBox("利用者を選択してください") : Exit Sub
        If txt利用者名.Text.Trim = "" Then MsgBox("利用者名を入力してください") : Exit Sub
        Dim u = 利用者(CInt(lv利用者.SelectedItems(0).Text))
        u.利用者名 = txt利用者名.Text.Trim
        u.利用者パスワード = txt利用者パスワード.Text
        u.利用者メールアドレス1 = txt利用者メールアドレス1.Text.Trim
        u.利用者メールアドレス2 = txt利用者メールアドレス2.Text.Trim
        u.学部名 = cmb学部.Text
        利用者を更新する({u}, "利用者を更新しています")
    End Sub

    Private Sub menu利用者パスワードをリセット_Click(sender As Object, e As EventArgs) Handles menu利用者パスワードをリセット.Click
        Dim c = 選択利用者の確認("パスワードをリセットします。よろしいですか？")
        If c Is Nothing Then Exit Sub
        ' An empty password lets the user log in with an empty one, and psApp.ログイン照合 then requires
        ' a new one through psパスワード設定.
        c.ToList.ForEach(Sub(u) u.利用者パスワード = "")
        利用者を更新する(c, "パスワードをリセットしています")
    End Sub

    Private Sub menu利用者メールアドレスをリセット_Click(sender As Object, e As EventArgs) Handles menu利用者メールアドレスをリセット.Click
        Dim c = 選択利用者の確認("メールアドレスをリセットします。よろしいですか？")
        If c Is Nothing Then Exit Sub
        c.ToList.ForEach(Sub(u)
                             u.利用者メールアドレス1 = ""
                             u.利用者メールアドレス2 = ""
                         End Sub)
        利用者を更新する(c, "メールアドレスをリセットしています")
    End Sub

    ''' <summary>Clears the mastery of every course subject; the learning logs, clears and points stay.</summary>
    Private Sub menu習熟度を強制的にリセット_Click(sender As Object, e As EventArgs) Handles menu習熟度を強制的にリセット.Click
        Dim c = 選択利用者の確認("コースの科目の習熟度をリセットします。よろしいですか？")
        If c Is Nothing Then Exit Sub
        For Each u In c
            ' One call goes out per user per course subject; for example, 3 users and 5 subjects
            ' make 15 calls.
            For Each 科目ID In コース科目c
                ServiceClientRun.再試行(Sub(sc) sc.RunSub2(Of Integer, String)(AddressOf psApp.Service.Delete習熟度, u.利用者ID, 科目ID, "習熟度をリセットしています"))
            Next
        Next
        MsgBox("習熟度をリセットしました")
    End Sub

    ''' <summary>Deletes the learning logs, mastery, clears and bonuses of the selected users.</summary>
    Private Sub menu学習情報を削除_Click(sender As Object, e As EventArgs) Handles menu学習情報を削除.Click
        Dim c = 選択利用者の確認("学習ログ、習熟度、クリア、ボーナスを削除します。よろしいですか？")
        If c Is Nothing Then Exit Sub
        Dim ids = c.Select(Function(x) x.利用者ID).ToArray
        ' The subject list is taken once and used for every call below. Logs go in one call for
        ' all users; clears and bonuses go per user; mastery goes per user and per subject.
        Dim 科目 = コース科目c
        ServiceClientRun.再試行(Sub(sc) sc.RunSub1(Of Integer())(AddressOf psApp.Service.Delete学習科目ログ, ids, "学習ログを削除しています"))
        For Each id In ids
            ServiceClientRun.再試行(Sub(sc) sc.RunSub2(Of Integer, String())(AddressOf psApp.Service.Deleteクリア, id, 科目, "クリアを削除しています"))
            ServiceClientRun.再試行(Sub(sc) sc.RunSub2(Of Integer, String())(AddressOf psApp.Service.Deleteボーナス, id, 科目, "ボーナスを削除しています"))
            For Each 科目ID In 科目
                ServiceClientRun.再試行(Sub(sc) sc.RunSub2(Of Integer, String)(AddressOf psApp.Service.Delete習熟度, id, 科目ID, "習熟度を削除しています"))
            Next
        Next
        学習科目ログc = 学習科目ログc.Where(Function(x) Not ids.Contains(x.利用者ID.GetValueOrDefault)).ToArray
        クリアc = クリアc.Where(Function(x) Not ids.Contains(x.利用者ID.GetValueOrDefault)).ToArray
        ' The keys are copied first because the loop writes into the dictionary it walks. Logs and
        ' clears with no 利用者ID compare as 0. The user list is not rebound, since the users
        ' themselves remain.
        For Each k In ポイントサマリー科目c.Keys.ToArray
            ポイントサマリー科目c(k) = ポイントサマリー科目c(k).Where(Function(x) Not ids.Contains(x.利用者ID)).ToArray
        Next
        学習ログバインド()
        ランキングバインド()
        グラフバインド()
    End Sub

    ''' <summary>Records a clear of the chosen subject for the selected users and starts their mastery of it again.</summary>
    Private Sub menu習熟度をクリアに移行_Click(sender As Object, e As EventArgs) Handles menu習熟度をクリアに移行.Click
        If lv利用者.SelectedItems.Count = 0 Then MsgBox("利用者を選択してください") : Exit Sub
        ' One subject is chosen for all the selected users.
        Dim 科目ID = 科目を選ぶ("習熟度をクリアに移行する科目を選択してください")
        If 科目ID Is Nothing Then Exit Sub
        For Each id In 選択利用者ID
            ' For each user, the clear is added before the mastery is deleted, and the returned
            ' クリア is appended to クリアc; two users make four calls and two new entries.
            Dim クリア = ServiceClientRun.再試行(Function(sc) sc.RunFunc2(Of Integer, String, psService.クリア)(AddressOf psApp.Service.Addクリア, id, 科目ID, "クリアを登録しています"))
            ServiceClientRun.再試行(Sub(sc) sc.RunSub2(Of Integer, String)(AddressOf psApp.Service.Delete習熟度, id, 科目ID, "習熟度をリセットしています"))
            クリアc = クリアc.Concat({クリア}).ToArray
        Next
        MsgBox("習熟度をクリアに移行しました")
    End Sub

    ''' <summary>One course subject picked in ps選択 (Nothing when cancelled).</summary>
    Private Function 科目を選ぶ(ByVal メッセージ As String) As String
        Using dlg As New ps選択
            dlg.Text = "科目の選択"
            dlg.lblMsg.Text = メッセージ
            dlg.ck後で登録する.Visible = False
            ' Single selection makes the dialog yield exactly one 科目ID, the row's Text.
            dlg.lv選択.MultiSelect = False
            dlg.lv選択.Columns.Add("科目ID", 70)
            dlg.lv選択.Columns.Add("科目名", 250)
            For Each id In コース科目c
                dlg.lv選択.Items.Add(行(id, 科目名(id)))
            Next
            ' OK with no row selected counts as a cancel.
            If dlg.ShowDialog <> DialogResult.OK OrElse dlg.lv選択.SelectedItems.Count = 0 Then Return Nothing
            Return dlg.lv選択.SelectedItems(0).Text
        End Using
    End Function

    ''' <summary>The selected users after confirmation; Nothing when none is selected or the administrator cancels.</summary>
    Private Function 選択利用者の確認(ByVal メッセージ As String) As psService.利用者()
        If lv利用者.SelectedItems.Count = 0 Then MsgBox("利用者を選択してください") : Return Nothing
        If MsgBox(メッセージ, MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Return Nothing
        ' Each ID maps to a user object from 利用者. Callers set fields on these objects before
        ' sending them.
        Return 選択利用者ID.Select(Function(id) 利用者(id)).ToArray
    End Function

    ''' <summary>Sends the users in units of 50 (as ps運用ツール does) and shows the lists again.</summary>
    Private Sub 利用者を更新する(ByVal c As psService.利用者(), ByVal msg As String)
        ' For example, 120 users make three units of 50, 50 and 20, sent in order by index.
        Dim units As New ServiceClientRunUnits(Of psService.利用者)(c, 50)
        For p = 0 To units.Units.Length - 1
            ' A unit that throws ServiceClientRunException is sent again with no limit on
            ' attempts, so no later unit starts before the earlier ones have gone through.
            Do : Try
                    units.RunUnits(AddressOf psApp.Service.UpdateUsers, p, msg) : Exit Do
                Catch ex As ServiceClientRunException
                End Try : Loop
        Next
        利用者一覧の更新()
    End Sub

    ''' <summary>The lists that show users, after a change of the users.</summary>
    Private Sub 利用者一覧の更新()
        ' The selection is saved before rebinding clears it, then restored by ID, so deleted users
        ' simply drop out of it. The learning log, ranking, graph and study plan tabs are rebound
        ' as well.
        Dim 選択 = 選択利用者ID
        利用者バインド()
        For Each item As ListViewItem In lv利用者.Items
            item.Selected = 選択.Contains(CInt(item.Text))
        Next
        学習ログバインド()
        ランキングバインド()
        グラフバインド()
        学習計画タブバインド()
    End Sub

    Private Sub btnデータをCSV出力_Click(sender As Object, e As EventArgs) Handles btnデータをCSV出力.Click
        CSV出力(lv利用者, "利用者情報")
    End Sub

    ''' <summary>Writes a list as shown (hidden ID columns too) to the CSV file the administrator chooses.</summary>
    Private Sub CSV出力(ByVal lv As ListView, ByVal ファイル名 As String)
        Dim path = CommonCode.CSV出力先を取得(ファイル名)
        ' An empty path stops before anything is written.
        If path = "" Then Exit Sub
        CommonCode.ExportCSVFromListViewItems(lv, path)
        MsgBox("CSVファイルに出力しました" & vbCrLf & path)
    End Sub

#Region "学部"
    Private Sub cmb学部バインド()
        ' The typed text is kept across the refill, so the details pane keeps its value.
        Dim t = cmb学部.Text
        cmb学部.Items.Clear()
        ' The blank first item lets a user have no faculty. Faculties are listed by 学部ID, and a
        ' missing list leaves only the blank.
        cmb学部.Items.Add("")
        For Each b In If(ps運用ツール.学部c, {}).OrderBy(Function(x) x.学部ID)
            cmb学部.Items.Add(b.学部名)
        Next
        cmb学部.Text = t
    End Sub

    Private Sub btn学部登録_Click(sender As Object, e As EventArgs) Handles btn学部登録.Click
        Using dlg As New ps学部 With {.Owner = Me}
            If dlg.ShowDialog = DialogResult.OK Then
                cmb学部バインド()
                ' The new faculty is selected by its trimmed name after the list is rebuilt.
                cmb学部.Text = dlg.txt学部名.Text.Trim
            End If
        End Using
    End Sub
#End Region

#Region "コース名簿"
    ''' <summary>The course roster (HKCU コース名簿パス): rows of login ID and name, as the operations tool's rosters.</summary>
    Private コース名簿 As List(Of String())

    Private Sub コース名簿バインド()
        ' The path is read from HKCU and defaults to empty, which File.Exists rejects, so the
        ' label shows that no roster is set.
        Dim path = Dalrorio.GetRegistry(サブキー区分.CurrentUser_Dalrorio, "コース名簿パス", "")
        コース名簿 = Nothing
        If IO.File.Exists(path) Then
            コース名簿 = CommonCode.CSVToList_エンコード取得(path)
            lblコース名簿パス.Text = If(コース名簿 Is Nothing, "名簿を読み込めません", path)
        Else
            lblコース名簿パス.Text = "名簿が指定されていません"
        End If
    End Sub

    ''' <summary>
    ''' The roster's name for a user: a school that keeps no personal data stores the login ID as its
    ''' MD5, so the roster's ID matches either way. Without a roster row, the stored name.
    ''' </summary>
    Private Function 名簿の名前(ByVal u As psService.利用者) As String
        ' Rows with fewer than two columns are skipped, and the first matching row wins. A row
        ' 0001 matches a user whose login ID is 0001 or is the MD5 of 0001.
        Dim r = コース名簿?.FirstOrDefault(Function(x) x.Length >= 2 AndAlso (x(0) = u.利用者ログインID OrElse CommonCode.MD5暗号化(x(0)) = u.利用者ログインID))
        Return If(r Is Nothing, u.利用者名, r(1))
    End Function

    Private Sub btnコース名簿_Click(sender As Object, e As EventArgs) Handles btnコース名簿.Click
        If MsgBox("名簿のCSVファイルを指定してください" & vbCrLf & "（1列目：ログインID、2列目：利用者名）" & vbCrLf & "0001,山田　太郎", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        Using dialog As New OpenFileDialog With {.Filter = "CSVファイル(*.CSV;*.csv)|*.CSV;*.csv|すべてのファイル(*.*)|*.*", .CheckFileExists = True, .RestoreDirectory = True}
            If dialog.ShowDialog <> DialogResult.OK Then Exit Sub
            ' Only the path is saved here. The refresh that follows reloads the roster through
            ' コース名簿バインド.
            Dalrorio.SetRegistry(サブキー区分.CurrentUser_Dalrorio, "コース名簿パス", dialog.FileName)
        End Using
        利用者一覧の更新()
    End Sub

    Private Sub btnコース名簿編集_Click(sender As Object, e As EventArgs) Handles btnコース名簿編集.Click
        If コース名簿 Is Nothing Then MsgBox("名簿が読み込まれていません") : Exit Sub
        ' The path is read again from the registry; the edit is refused unless a roster was
        ' loaded.
        Dim path = Dalrorio.GetRegistry(サブキー区分.CurrentUser_Dalrorio, "コース名簿パス", "")
        Using dlg As New ps名簿
            dlg.Text = "コース名簿の編集"
            dlg.txt名簿.Text = CommonCode.テキストファイルを読み込み(path, True)
            ' A cancel exits before the file is written and before the refresh. On OK the whole
            ' text replaces the file, and the refresh reads it back.
            If dlg.ShowDialog <> DialogResult.OK Then Exit Sub
            CommonCode.テキストファイルに書き込み(dlg.txt名簿.Text, path)
        End Using
        利用者一覧の更新()
    End Sub
#End Region

End Class
