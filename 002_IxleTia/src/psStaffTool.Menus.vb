' psスタッフツール's ツール menu (Contextツールs): the tools it opens for the chosen school or for all schools,
' the exports, the service tests and the list makers.
Imports IxleTia.psService

Partial Public Class psスタッフツール

#Region " 科目・テンプレート・グループ・メール "
    Private Sub menu科目_Click(sender As Object, e As EventArgs) Handles menu科目.Click
        Call New ps科目().ShowDialog(Me)
    End Sub

    Private Sub menu科目テンプレート_Click(sender As Object, e As EventArgs) Handles menu科目テンプレート.Click
        Call New ps科目テンプレート().ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Opens the group tool for a group chosen from all groups. With none yet, a group of the selected
    ''' schools can be made (a group's スクールID lists its schools, comma separated).
    ''' </summary>
    Private Sub menuグループ_Click(sender As Object, e As EventArgs) Handles menuグループ.Click
        ' A Nothing result from 再試行 is turned into an empty array, so the code below only has to
        ' test Length to decide whether a group must be made first.
        Dim g = If(ServiceClientRun.再試行(Function(sc) sc.RunFunc(Of グループ())(AddressOf psApp.Service.GetグループAll, "グループをダウンロードしています")), {})
        If g.Length = 0 Then
            Dim c = 選択スクールc
            If c.Length = 0 Then MsgBox("グループがありません。グループにするスクールを選択してください") : Exit Sub
            Dim 名前 = InputBox("グループがありません。選択したスクールのグループを作ります。" & vbCrLf & "グループ名を入力してください", "グループ").Trim
            If 名前 = "" Then Exit Sub
            ' The new group's スクールID joins the selected schools' IDs with commas: selecting
            ' schools 11001123 and 11002456 gives "11001123,11002456". 管理者ID starts empty.
            Dim ng As New グループ With {.グループ名 = 名前, .スクールID = String.Join(",", c.Select(Function(x) x.スクールID)), .管理者ID = ""}
            ' The group returned by Addグループ becomes the only entry of g, so the dialog below still
            ' asks for a choice even when just this one group exists.
            g = {ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of グループ, グループ)(AddressOf psApp.Service.Addグループ, ng, "グループを登録しています"))}
        End If
        Dim dlg As New ps選択
        dlg.Text = "グループ"
        dlg.lblMsg.Text = "グループを選択してください"
        dlg.ck後で登録する.Visible = False
        dlg.lv選択.MultiSelect = False
        dlg.lv選択.Columns.Add("グループID", 70)
        dlg.lv選択.Columns.Add("グループ名", 250)
        For Each x In g
            ' Each row's Tag holds the group object itself, which the selected row hands straight
            ' to psグループツール.
            dlg.lv選択.Items.Add(New ListViewItem({CStr(x.グループID), x.グループ名}) With {.Tag = x})
        Next
        ' Cancelling, or pressing OK with no row selected, opens nothing.
        If dlg.ShowDialog(Me) <> DialogResult.OK OrElse dlg.lv選択.SelectedItems.Count = 0 Then Exit Sub
        Call New psグループツール(DirectCast(dlg.lv選択.SelectedItems(0).Tag, グループ)).ShowDialog(Me)
    End Sub

    Private Sub menuメールメッセージ_Click(sender As Object, e As EventArgs) Handles menuメールメッセージ.Click
        Call New psメールサポート管理ツール().ShowDialog(Me)
    End Sub
#End Region

#Region " スクール "
    Private Sub menuスクール科目_Click(sender As Object, e As EventArgs) Handles menuスクール科目.Click
        Dim s = 選択スクール()
        If s Is Nothing Then Exit Sub
        スクールで開く(s, Sub() Call New psスクール科目().ShowDialog(Me))
        ' The school tool may have changed the school, so every school is read again and this one
        ' is reselected by its ID.
        lvスクール_データバインド(s.スクールID)
    End Sub

    ''' <summary>Gives the school the subjects of a product of the product master (its 科目文字列).</summary>
    Private Sub menuスクール科目_製品マスター_Click(sender As Object, e As EventArgs) Handles menuスクール科目_製品マスター.Click
        Dim s = 選択スクール()
        If s Is Nothing Then Exit Sub
        Dim dlg As New ps選択
        dlg.Text = "スクール科目（製品マスター）"
        dlg.lblMsg.Text = s.スクール名 & " の科目にする製品を選択してください"
        dlg.ck後で登録する.Visible = False
        dlg.lv選択.MultiSelect = False
        dlg.lv選択.Columns.Add("製品ID", 60)
        dlg.lv選択.Columns.Add("製品名", 260)
        For Each p As 製品マスター In Dalrorio.製品マスターc
            dlg.lv選択.Items.Add(New ListViewItem({CStr(p.製品ID), p.製品名}) With {.Tag = p})
        Next
        If dlg.ShowDialog(Me) <> DialogResult.OK OrElse dlg.lv選択.SelectedItems.Count = 0 Then Exit Sub
        ' The product's 科目文字列 replaces the school's whole subject list. It is set on s, the listed
        ' object returned by 選択スクール, and sent with UpdateSchool.
        s.スクール科目 = DirectCast(dlg.lv選択.SelectedItems(0).Tag, 製品マスター).科目文字列
        ServiceClientRun.再試行(Sub(sc) sc.RunSub1(Of スクール)(AddressOf psApp.Service.UpdateSchool, s, "スクールを更新しています"))
        lvスクール_データバインド(s.スクールID)
    End Sub

    Private Sub menuスクール学部_Click(sender As Object, e As EventArgs) Handles menuスクール学部.Click
        Dim s = 選択スクール()
        If s Is Nothing Then Exit Sub
        スクールで開く(s, Sub() Call New psスクール学部().ShowDialog(Me))
        学部表示(s)
    End Sub

    Private Sub menuスクール年度_Click(sender As Object, e As EventArgs) Handles menuスクール年度.Click
        Dim s = 選択スクール()
        If s Is Nothing Then Exit Sub
        ' ps年度 is given the school directly rather than through スクールで開く, so psApp's session is
        ' left unchanged.
        Call New ps年度(s).ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Builds a school ready to use, as psご利用申し込み does for a coupon: the school (chosen template's
    ''' settings, this school year's contract), its course, an administrator "admin" and a user "user".
    ''' </summary>
    Private Sub menuスクールビルダ_Click(sender As Object, e As EventArgs) Handles menuスクールビルダ.Click
        Dim 名前 = InputBox("スクール名を入力してください", "スクールビルダ").Trim
        If 名前 = "" Then Exit Sub
        Dim 運用者 = InputBox("メイン運用者名を入力してください", "スクールビルダ").Trim
        If 運用者 = "" Then Exit Sub
        ' btn新規_Click fills m_スクール with a new ID, dates, a generated main operator password and
        ' the chosen template's settings. The two names typed are then put into the text boxes, so
        ' that 明細からスクールへ (with False, meaning all details) carries them into m_スクール.
        btn新規_Click(Nothing, Nothing)
        txtスクール名.Text = 名前
        txtメイン運用者名.Text = 運用者
        明細からスクールへ(m_スクール, False)
        Dim s = m_スクール
        ' The school takes the string form of Dalrorio.科目c as its subject list, and the course
        ' below copies it as コース科目.
        s.スクール科目 = Dalrorio.科目c.文字列表現()
        ' The school is registered before anything else: the course, administrator and user all
        ' carry s.スクールID, which btn新規_Click set beforehand.
        ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of スクール, スクール)(AddressOf psApp.Service.AddSchool, s, "スクールを登録しています"))
        ' The course returned by AddCourseReturn is kept for its コースID, which links both the
        ' course administrator and the user below.
        Dim course = ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of コース, コース)(AddressOf psApp.Service.AddCourseReturn,
            New コース With {.スクールID = s.スクールID, .コース名 = "コンピュータリテラシー講座", .メールサポート有効 = False, .登録日 = Date.UtcNow,
                             .コース科目 = s.スクール科目, .psTestUnlocks = ""}, "コースを登録しています"))
        ' If the school lets administrators set their own passwords, the password stays empty.
        ' Otherwise an eight-character one is made with CommonCode.パスワード生成(8). 管理者区分 is 0.
        Dim admin = ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of 管理者, 管理者)(AddressOf psApp.Service.AddAdministratorReturn,
            New 管理者 With {.スクールID = s.スクールID, .登録日 = Date.UtcNow, .管理者ログインID = "admin", .管理者名 = 運用者 & "（管理者）", .管理者区分 = 0,
                           .管理者パスワード = If(s.管理者本人がパスワードを設定する.GetValueOrDefault, "", CommonCode.パスワード生成(8)),
                           .管理者メールアドレス1 = "", .管理者メールアドレス2 = ""}, "管理者を登録しています"))
        ' A コース管理者 record ties the new administrator to the new course.
        ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of コース管理者, コース管理者)(AddressOf psApp.Service.AddCourseAdministratorReturn,
            New コース管理者 With {.コースID = course.コースID, .管理者ID = admin.管理者ID}, "コース管理者を登録しています"))
        ' The user starts from ps運用ツール's defaults for login ID "user". Its name, course and
        ' password are then set in the same way as the administrator's.
        Dim user = ps運用ツール.既定の利用者新規作成(s.スクールID, "user")
        user.利用者名 = 運用者 & "（利用者）"
        user.コースID = course.コースID
        user.利用者パスワード = If(s.利用者本人がパスワードを設定する.GetValueOrDefault, "", CommonCode.パスワード生成(8))
        ' AddUsersReturn takes an array, here holding the one user.
        ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of 利用者(), 利用者())(AddressOf psApp.Service.AddUsersReturn, {user}, "利用者を登録しています"))
        lvスクール_データバインド(s.スクールID)
        ' The message shows the school ID, the main operator password and both login IDs. The
        ' administrator's and user's passwords are not shown.
        MsgBox("スクールID：" & s.スクールID & vbCrLf & "メイン運用者パスワード：" & s.メイン運用者パスワード & vbCrLf &
               "管理者ログインID：admin" & vbCrLf & "利用者ログインID：user")
    End Sub

    ''' <summary>Moves the contract end of the selected schools to the date given (one year later by default).</summary>
    Private Sub menuスクール契約更新_Click(sender As Object, e As EventArgs) Handles menuスクール契約更新.Click
        Dim c = 選択スクールc
        If c.Length = 0 Then MsgBox("スクールを選択してください") : Exit Sub
        ' The default is one year after the first selected school's contract end, or one year
        ' after today when that is empty. For example, an end on 31 March becomes 31 March of the
        ' next year.
        Dim 既定 = If(c(0).契約終了日, Today).AddYears(1)
        Dim 入力 = InputBox("新しい契約終了日を入力してください" & vbCrLf & String.Join(vbCrLf, c.Select(Function(x) x.スクール名)), "スクール契約更新", 既定.ToString("yyyy/MM/dd"))
        ' InputBox returns "" on Cancel, so cancelling or clearing the box ends here.
        If 入力 = "" Then Exit Sub
        If Not IsDate(入力) Then MsgBox("日付を正しく入力してください") : Exit Sub
        ' Every selected school gets the same typed date, whatever its own end date was.
        For Each s In c
            s.契約終了日 = CDate(入力)
            ServiceClientRun.再試行(Sub(sc) sc.RunSub1(Of スクール)(AddressOf psApp.Service.UpdateSchool, s, "スクールを更新しています"))
        Next
        ' After the list is read again, only the first selected school is reselected.
        lvスクール_データバインド(c(0).スクールID)
    End Sub

    ''' <summary>
    ''' A new school year for the selected schools: 年度開始日 one year on, and the year's 年度 record (with the
    ''' registration limit of the last year) when it is not there yet.
    ''' </summary>
    Private Sub menuスクール年度更新_Click(sender As Object, e As EventArgs) Handles menuスクール年度更新.Click
        Dim c = 選択スクールc
        If c.Length = 0 Then MsgBox("スクールを選択してください") : Exit Sub
        ' The confirmation lists each school's current and next start date. A school without 年度開始日
        ' shows blanks there, because 日付(Nothing) gives "".
        If MsgBox(String.Join(vbCrLf, c.Select(Function(x) x.スクール名 & "：" & 日付(x.年度開始日) & " → " & 日付(x.年度開始日?.AddYears(1)))) & vbCrLf & vbCrLf &
                  "年度を更新します。よろしいですか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        ' Schools without 年度開始日 are skipped: they are neither updated nor given a 年度.
        For Each s In c.Where(Function(x) x.年度開始日.HasValue)
            s.年度開始日 = s.年度開始日.Value.AddYears(1)
            ServiceClientRun.再試行(Sub(sc) sc.RunSub1(Of スクール)(AddressOf psApp.Service.UpdateSchool, s, "スクールを更新しています"))
            ' The school's years are read after its start date has moved, so the test below looks
            ' for the new start year.
            Dim 年度c = If(ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of String, 年度())(AddressOf psApp.Service.GetYearsBySchoolID, s.スクールID, "")), {})
            ' If a 年度 already exists for the new start year, it is kept as it is and nothing is
            ' added.
            If 年度c.Any(Function(x) x.年.GetValueOrDefault = s.年度開始日.Value.Year) Then Continue For
            ' The newest year by 年, with a missing 年 counted as 0, supplies the limit. If there
            ' are no years at all, 前年度 is Nothing and 利用者登録最大数 stays Nothing.
            Dim 前年度 = 年度c.OrderByDescending(Function(x) x.年.GetValueOrDefault).FirstOrDefault
            ' The new year starts with 0 registrations. For example, if the existing years have
            ' limits 100 and 150 and the later one has 150, the new year gets 150.
            Dim y As New 年度 With {.スクールID = s.スクールID, .年 = s.年度開始日.Value.Year, .利用者登録数 = 0, .利用者登録最大数 = 前年度?.利用者登録最大数}
            ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of 年度, 年度)(AddressOf psApp.Service.AddYear, y, "年度を登録しています"))
        Next
        lvスクール_データバインド(c(0).スクールID)
    End Sub

    Private Sub menuスクール情報を出力_Click(sender As Object, e As EventArgs) Handles menuスクール情報を出力.Click
        Dim path = CommonCode.CSV出力先を取得("スクール情報")
        ' A file is written only when CSV出力先を取得 gives a non-empty path, and its rows come from
        ' lvスクール.
        If path <> "" Then CommonCode.ExportCSVFromListViewItems(lvスクール, path)
    End Sub

    ''' <summary>The users of the selected schools (of all schools when none is selected), as CSV.</summary>
    Private Sub menuユーザー登録情報を出力_Click(sender As Object, e As EventArgs) Handles menuユーザー登録情報を出力.Click
        ' With no school selected, every school read last (m_スクールc) is used.
        Dim c = If(選択スクールc.Length = 0, m_スクールc, 選択スクールc)
        Dim ids = c.Select(Function(x) x.スクールID).ToArray
        ' The users of all chosen schools are fetched in one call, before the output path is asked
        ' for.
        Dim users = If(ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of String(), 利用者())(AddressOf psApp.Service.GetUsersBySchoolsID, ids, "利用者をダウンロードしています")), {})
        Dim path = CommonCode.CSV出力先を取得("ユーザー登録情報")
        If path = "" Then Exit Sub
        ' A ListView that is never shown serves as the table handed to ExportCSVFromListViewItems,
        ' and Using disposes it afterwards.
        Using lv As New ListView
            For Each h In {"スクールID", "スクール名", "利用者ID", "ログインID", "利用者名", "コースID", "登録日"}
                lv.Columns.Add(h)
            Next
            For Each u In users
                ' The school name is looked up in c by the user's スクールID. A missing コースID gives an
                ' empty cell, and 登録日 is written as yyyy/MM/dd.
                lv.Items.Add(New ListViewItem({u.スクールID, c.First(Function(x) x.スクールID = u.スクールID).スクール名, CStr(u.利用者ID), u.利用者ログインID,
                                               u.利用者名, If(u.コースID.HasValue, CStr(u.コースID), ""), 日付(u.登録日)}))
            Next
            CommonCode.ExportCSVFromListViewItems(lv, path)
        End Using
    End Sub
#End Region

#Region " 管理ツール・運用ツール・分析ツール "
    ''' <summary>The administration tool over every course of the school; for several courses, with the logs ps複数コースダウンロードアイテム追加 ticks (キャンセル opens no tool).</summary>
    Private Sub menu管理ツール_Click(sender As Object, e As EventArgs) Handles menu管理ツール.Click
        Dim s = 選択スクール()
        If s Is Nothing Then Exit Sub
        スクールで開く(s, Sub()
                          ' This runs after スクールで開く has read the school's courses into psApp.コースc,
                          ' and a Nothing list counts as no courses. Exit Sub inside this lambda
                          ' leaves only the lambda.
                          If If(psApp.コースc, {}).Length = 0 Then MsgBox("このスクールにはコースがありません") : Exit Sub
                          Dim 追加 As String() = Nothing
                          ' The extra-download dialog appears only when there is more than one
                          ' course. With one course, 追加 stays Nothing.
                          If psApp.コースc.Length > 1 Then
                              Using dlg As New ps複数コースダウンロードアイテム追加
                                  If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
                                  追加 = dlg.追加ダウンロードアイテム
                              End Using
                          End If
                          ' Every course ID of the school is passed to ps管理ツール, together with the
                          ' ticked extra items.
                          Call New ps管理ツール(psApp.コースc.Select(Function(x) x.コースID).ToArray, 追加, False).ShowDialog()
                      End Sub)
    End Sub

    Private Sub menu運用ツール_Click(sender As Object, e As EventArgs) Handles menu運用ツール.Click
        Dim s = 選択スクール()
        If s Is Nothing Then Exit Sub
        スクールで開く(s, Sub() Call New ps運用ツール().ShowDialog(Me))
        ' Lists the schools again, reselecting this one, because the tool may have changed it.
        lvスクール_データバインド(s.スクールID)
    End Sub

    Private Sub menu分析ツール_学習問題ログ_Click(sender As Object, e As EventArgs) Handles menu分析ツール_学習問題ログ.Click
        Call New ps研究開発_学習問題ログ_条件().ShowDialog(Me)
    End Sub
#End Region

#Region " アクセス・ログ "
    Private Sub menuアクセス管理_Click(sender As Object, e As EventArgs) Handles menuアクセス管理.Click
        Dim c = 選択スクールc
        If c.Length = 0 Then MsgBox("スクールを選択してください") : Exit Sub
        Call New psアクセス管理(c.Select(Function(x) x.スクールID).ToArray).ShowDialog(Me)
    End Sub

    Private Sub menuアクセス管理_すべてのスクール_Click(sender As Object, e As EventArgs) Handles menuアクセス管理_すべてのスクール.Click
        ' Nothing is passed in place of school IDs, unlike the selected-schools entry above.
        Call New psアクセス管理(Nothing).ShowDialog(Me)
    End Sub

    Private Sub menuログインログ_Click(sender As Object, e As EventArgs) Handles menuログインログ.Click
        Call New psログインログ(Nothing).ShowDialog(Me)
    End Sub

    Private Sub menuログインログスクール_Click(sender As Object, e As EventArgs) Handles menuログインログスクール.Click
        Dim s = 選択スクール()
        If s Is Nothing Then Exit Sub
        ' The log is given a one-element array holding just this school's ID.
        Call New psログインログ({s.スクールID}).ShowDialog(Me)
    End Sub

    ''' <summary>Deletes the login logs of the selected schools (by RowKey, as psエラーログ deletes error logs).</summary>
    Private Sub menuログインログ削除_Click(sender As Object, e As EventArgs) Handles menuログインログ削除.Click
        Dim c = 選択スクールc
        If c.Length = 0 Then MsgBox("スクールを選択してください") : Exit Sub
        If MsgBox(String.Join(vbCrLf, c.Select(Function(x) x.スクール名)) & vbCrLf & vbCrLf & "このスクールのログインログを削除します。よろしいですか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        For Each s In c
            ' Each school's login logs are read only to collect their RowKeys. Deletion then makes
            ' one call per school, and a school with no logs sends an empty key array.
            Dim logs = If(ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of String, LoginLogData())(AddressOf psApp.Service.GetLoginLogsBySchoolID, s.スクールID, "ログインログをダウンロードしています")), {})
            Dim keys = logs.Select(Function(x) x.RowKey).ToArray
            ServiceClientRun.再試行(Sub(sc) sc.RunSub1(Of String())(AddressOf psApp.Service.DeleteLoginLogs, keys, "ログインログを削除しています"))
        Next
    End Sub

    ''' <summary>The mail the service has sent (InfomationOfMail), as CSV.</summary>
    Private Sub menuメール送信ログを出力_Click(sender As Object, e As EventArgs) Handles menuメール送信ログを出力.Click
        ' Nothing from the service becomes an empty array, so an empty CSV with headers only can
        ' still be written.
        Dim mails = If(ServiceClientRun.再試行(Function(sc) sc.RunFunc(Of InfomationOfMail())(AddressOf psApp.Service.GetInfomationOfMails, "メール送信ログをダウンロードしています")), {})
        Dim path = CommonCode.CSV出力先を取得("メール送信ログ")
        If path = "" Then Exit Sub
        Using lv As New ListView
            For Each h In {"SendTime", "To", "Cc", "Bcc", "Subject", "Memo"}
                lv.Columns.Add(h)
            Next
            For Each m In mails
                ' SendTime is converted to local time. The To_, Cc and Bcc lists are joined with
                ' semicolons, and a Nothing list gives an empty cell.
                lv.Items.Add(New ListViewItem({m.SendTime.ToLocalTime.ToString("yyyy/MM/dd HH:mm:ss"), String.Join(";", If(m.To_, {})), String.Join(";", If(m.Cc, {})),
                                               String.Join(";", If(m.Bcc, {})), m.Subject, m.Memo}))
            Next
            CommonCode.ExportCSVFromListViewItems(lv, path)
        End Using
    End Sub

    Private Sub menuエラーログ_Click(sender As Object, e As EventArgs) Handles menuエラーログ.Click
        Call New psエラーログ().ShowDialog(Me)
    End Sub

    Private Sub menu診断ログ_Click(sender As Object, e As EventArgs) Handles menu診断ログ.Click
        Call New ps診断ログ().ShowDialog(Me)
    End Sub
#End Region

#Region " テスト "
    ''' <summary>What the regular mail support would send today for each course of the selected school.</summary>
    Private Sub menu定期メールサポートテスト_Click(sender As Object, e As EventArgs) Handles menu定期メールサポートテスト.Click
        Dim s = 選択スクール()
        If s Is Nothing Then Exit Sub
        ' An empty message string is passed, as in the other quiet reads of this file.
        Dim courses = If(ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of String, コース())(AddressOf psApp.Service.GetCoursesBySchoolID, s.スクールID, "")), {})
        If courses.Length = 0 Then MsgBox("このスクールにはコースがありません") : Exit Sub
        ' CheckRegularMailSupport is called with the current UTC time and each course's ID. Select
        ' is lazy, so the calls actually run when String.Join below enumerates r, giving one line
        ' per course in course order.
        Dim r = courses.Select(Function(x) ServiceClientRun.再試行(Function(sc) sc.RunFunc2(Of Date, Integer, String)(AddressOf psApp.Service.CheckRegularMailSupport, Date.UtcNow, x.コースID, "定期メールサポートを確認しています")))
        Dim dlg As New テキストDisplay
        dlg.Text = "定期メールサポートテスト：" & s.スクール名
        dlg.txtテキスト.Text = String.Join(vbCrLf, r)
        dlg.ShowDialog(Me)
    End Sub

    Private Sub menuメール送信テスト_Click(sender As Object, e As EventArgs) Handles menuメール送信テスト.Click
        Call New psメール送信テスト().ShowDialog(Me)
    End Sub

    ''' <summary>The judgements kept in the cloud (判定ログ) of the selected school's users.</summary>
    Private Sub menuクラウド判定_Click(sender As Object, e As EventArgs) Handles menuクラウド判定.Click
        Dim s = 選択スクール()
        If s Is Nothing Then Exit Sub
        Call New psクラウド判定(s).ShowDialog(Me)
    End Sub

    ''' <summary>Uploads a file to a container of the blob storage, under its own name.</summary>
    Private Sub menuファイルアップロード_Click(sender As Object, e As EventArgs) Handles menuファイルアップロード.Click
        ' An empty name means the container dialog was cancelled or nothing was selected.
        Dim container = コンテナ選択("ファイルアップロード")
        If container = "" Then Exit Sub
        Dim dlg As New OpenFileDialog With {.Title = "アップロードするファイルを選択してください"}
        If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' The blob takes the file's name without its folder: C:\work\a.csv is uploaded as a.csv.
        ' The container is passed as its name string.
        DalrorioCloud.UploadFileToBlob(container, IO.Path.GetFileName(dlg.FileName), dlg.FileName)
        MsgBox(container & "/" & IO.Path.GetFileName(dlg.FileName) & " にアップロードしました")
    End Sub

    Private Sub menuファイルダウンロード_Click(sender As Object, e As EventArgs) Handles menuファイルダウンロード.Click
        Dim container = コンテナ選択("ファイルダウンロード")
        If container = "" Then Exit Sub
        Dim blob = InputBox("ダウンロードするファイル名を入力してください", "ファイルダウンロード").Trim
        If blob = "" Then Exit Sub
        ' The blob name typed is offered as the default file name for saving.
        Dim dlg As New SaveFileDialog With {.FileName = blob, .Title = "保存先を指定してください"}
        If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' The chosen text is one of the enum's own names, so Enum.Parse turns it back into a
        ' DalrorioCloudContainerType.
        DalrorioCloud.DownloadFileFromBlob(DirectCast([Enum].Parse(GetType(DalrorioCloudContainerType), container), DalrorioCloudContainerType), blob, dlg.FileName)
        MsgBox(dlg.FileName & " に保存しました")
    End Sub

    ''' <summary>A container of the program's blob storage (DalrorioCloudContainerType); "" when cancelled.</summary>
    Private Function コンテナ選択(ByVal 表題 As String) As String
        Dim dlg As New ps選択
        dlg.Text = 表題
        dlg.lblMsg.Text = "コンテナを選択してください"
        dlg.ck後で登録する.Visible = False
        dlg.lv選択.MultiSelect = False
        dlg.lv選択.Columns.Add("コンテナ", 300)
        ' The containers are listed by enum name in declaration order, and the selected row's text
        ' is returned as that name.
        For Each n In [Enum].GetNames(GetType(DalrorioCloudContainerType))
            dlg.lv選択.Items.Add(n)
        Next
        If dlg.ShowDialog(Me) <> DialogResult.OK OrElse dlg.lv選択.SelectedItems.Count = 0 Then Return ""
        Return dlg.lv選択.SelectedItems(0).Text
    End Function

    Private Sub menuポイントサマリーチェック_Click(sender As Object, e As EventArgs) Handles menuポイントサマリーチェック.Click
        Call New psポイントサマリーチェック().ShowDialog(Me)
    End Sub

    Private Sub menu学習ログポイントサマリー不一致_Click(sender As Object, e As EventArgs) Handles menu学習ログポイントサマリー不一致.Click
        Call New ps学習ログポイントサマリー不一致().ShowDialog(Me)
    End Sub
#End Region

#Region " リスト作成 "
    ''' <summary>
    ''' 大学生協リストc holds the co-ops as an array literal: this makes its lines from a CSV (大学生協, 都道府県,
    ''' 事業連合) and puts them on the clipboard.
    ''' </summary>
    Private Sub menu大学生協リスト作成_Click(sender As Object, e As EventArgs) Handles menu大学生協リスト作成.Click
        リスト作成("大学生協リスト", 3)
    End Sub

    ''' <summary>The same for 高校リスト (高校, 都道府県).</summary>
    Private Sub menu高校リスト作成_Click(sender As Object, e As EventArgs) Handles menu高校リスト作成.Click
        リスト作成("高校リスト", 2)
    End Sub

    Private Sub リスト作成(ByVal クラス名 As String, ByVal 列数 As Integer)
        Dim dlg As New OpenFileDialog With {.Title = クラス名 & "のCSVファイルを選択してください", .Filter = "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*"}
        If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' Rows with fewer than 列数 fields, or with an empty first field (a header with blanks, or
        ' an empty line), are dropped.
        Dim 行c = CommonCode.CSVToList_エンコード取得(dlg.FileName).Where(Function(x) x.Length >= 列数 AndAlso x(0) <> "").ToList
        ' Only the first 列数 fields are used, each quoted with its inner quotes doubled. With
        ' 大学生協リスト and 3, the row A,B"x,C,D becomes New 大学生協リスト("A", "B""x", "C"). Entries are
        ' joined by a comma and a line break, ready to paste into an array literal.
        Dim 文字列 = String.Join("," & vbCrLf, 行c.Select(Function(x) "New " & クラス名 & "(" & String.Join(", ", x.Take(列数).Select(Function(v) """" & v.Replace("""", """""") & """")) & ")"))
        Clipboard.SetText(文字列)
        ' The count is the number of rows kept after filtering, not the number of lines in the
        ' file.
        MsgBox(クラス名 & "（" & 行c.Count & "件）をクリップボードにコピーしました")
    End Sub
#End Region

End Class
