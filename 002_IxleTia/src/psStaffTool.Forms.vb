' Forms psスタッフツール and the start menu's staff items open that no file held: access management, school
' years, school faculties, diagnostic log, mail-sending test, cloud judgements, point-summary check,
' learning-log / point-summary mismatch, PS利用権 and study-time data. Each is a plain list form (ps一覧ツールBase)
' over the premium-service operations its name implies.
Imports IxleTia.psService

''' <summary>
''' The sessions (アクセス) of the given schools, or those still open in every school (Nothing). A session
''' left open can be ended (Cleanupアクセス) or removed (Deleteアクセス).
''' </summary>
Public Class psアクセス管理
    Inherits ps一覧ツールBase

    ''' <summary>
    ''' Nothing means every school, but only the sessions whose Status is "Accessing". An array
    ''' means all sessions of those schools.
    ''' </summary>
    Private ReadOnly m_スクールID() As String

    Public Sub New(ByVal スクールID() As String)
        ' The column headers must stay in the same order as the values that 再読み込み passes to
        ' AddRow.
        MyBase.New("アクセス管理" & If(スクールID Is Nothing, "（すべてのスクール）", "：" & String.Join(",", スクールID)),
                   "AccessID", "スクールID", "ログインID", "ログイン名", "ログイン区分", "Status", "ログイン時刻", "ログアウト時刻")
        m_スクールID = スクールID
        ' Ending a session asks for no confirmation. Deleting one first asks with an OK/Cancel
        ' box.
        AddButton("ログアウトさせる", Sub() 処理(AddressOf psApp.Service.Cleanupアクセス, "アクセスを終了しています"))
        AddButton("削除", Sub()
                            If MsgBox("選択したアクセスを削除しますか？", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then 処理(AddressOf psApp.Service.Deleteアクセス, "アクセスを削除しています")
                        End Sub)
        AddButton("再読み込み", AddressOf 再読み込み)
        AddButton("CSV出力", Sub() CSV出力("アクセス"))
    End Sub

    ''' <summary>
    ''' The logout and delete buttons share this method, which differs only by the operation and the
    ''' progress message.
    ''' </summary>
    Private Sub 処理(ByVal op As Action(Of String, String, Integer()), ByVal msg As String)
        Dim ids = Selected(Of アクセス)().Select(Function(x) x.AccessID).ToArray
        ' With nothing selected there is no service call and no reload.
        If ids.Length = 0 Then Exit Sub
        ' The reload runs only after the call returns. If RunSub1 throws, the list is left as it
        ' was.
        scr.RunSub1(Of Integer())(op, ids, msg)
        再読み込み()
    End Sub

    Protected Overrides Sub 再読み込み()
        lv.Items.Clear()
        Dim c As IEnumerable(Of アクセス)
        If m_スクールID Is Nothing Then
            ' If(..., {}) turns a Nothing reply into an empty list, so the sort and loop below
            ' still run.
            c = If(scr.RunFunc1(Of String(), アクセス())(AddressOf psApp.Service.GetアクセスAllByStatus, {"Accessing"}, "アクセスをダウンロードしています"), {})
        Else
            ' SelectMany is lazy, so the one call per school happens when the For Each below
            ' enumerates, not on this line.
            c = m_スクールID.SelectMany(Function(id) If(scr.RunFunc1(Of String, アクセス())(AddressOf psApp.Service.Getアクセス, id, "アクセスをダウンロードしています"), {}))
        End If
        ' In a descending sort, a Nothing ログイン時刻 counts as lower than any date, so those sessions
        ' go last.
        For Each a In c.OrderByDescending(Function(x) x.ログイン時刻)
            AddRow(a, a.AccessID, a.スクールID, a.ログインID, a.ログイン名, a.ログイン区分, a.Status, a.ログイン時刻?.ToLocalTime, a.ログアウト時刻?.ToLocalTime)
        Next
    End Sub
End Class

''' <summary>A school's years (年度): the registration limit of each year; add, edit in the grid and save, delete.</summary>
Public Class ps年度
    Inherits ps一覧ツールBase

    Private ReadOnly m_スクール As スクール

    Public Sub New(ByVal スクール As スクール)
        MyBase.New("スクール年度：" & スクール.スクール名, "年度ID", "年", "利用者登録数", "利用者登録最大数")
        m_スクール = スクール
        AddButton("追加", Sub()
                            ' The suggested year comes from the school's 年度開始日, or from Today when
                            ' that is Nothing.
                            Dim 年 = InputBox("年度（西暦）を入力してください", Text, CStr(If(m_スクール.年度開始日, Today).Year))
                            ' Cancelling the InputBox returns "", which fails IsNumeric, so
                            ' nothing is added. A value such as "2024.5" passes and is rounded by
                            ' CInt.
                            If Not IsNumeric(年) Then Exit Sub
                            ' A new year starts with 利用者登録数 = 0. 利用者登録最大数 is not set here.
                            scr.RunFunc1(Of 年度, 年度)(AddressOf psApp.Service.AddYear, New 年度 With {.スクールID = m_スクール.スクールID, .年 = CInt(年), .利用者登録数 = 0}, "年度を登録しています")
                            再読み込み()
                        End Sub)
        AddButton("保存", Sub()
                            ' Only the selected rows are sent, one UpdateYear call each, and then
                            ' the list is reloaded.
                            For Each y In Selected(Of 年度)()
                                scr.RunSub1(Of 年度)(AddressOf psApp.Service.UpdateYear, y, "年度を更新しています")
                            Next
                            再読み込み()
                        End Sub)
        AddButton("削除", Sub()
                            Dim ids = Selected(Of 年度)().Select(Function(x) x.年度ID).ToArray
                            ' An empty selection returns before the confirmation is shown.
                            If ids.Length = 0 OrElse MsgBox("削除しますか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
                            scr.RunSub1(Of Integer())(AddressOf psApp.Service.DeleteYears, ids, "年度を削除しています")
                            再読み込み()
                        End Sub)
    End Sub

    Protected Overrides Sub 再読み込み()
        lv.Items.Clear()
        ' The years are sorted by 年, oldest first.
        For Each y In If(scr.RunFunc1(Of String, 年度())(AddressOf psApp.Service.GetYearsBySchoolID, m_スクール.スクールID, "年度をダウンロードしています"), {}).OrderBy(Function(x) x.年)
            AddRow(y, y.年度ID, y.年, y.利用者登録数, y.利用者登録最大数)
        Next
    End Sub
End Class

''' <summary>The faculties of psApp's school: add (ps学部), delete.</summary>
Public Class psスクール学部
    Inherits ps一覧ツールBase

    Public Sub New()
        MyBase.New("スクール学部：" & psApp.スクール.スクール名, "学部ID", "学部名")
        AddButton("追加", Sub()
                            ' Every row's 学部 is stored in the shared ps運用ツール.学部c, not only the
                            ' selected ones. It has to be set before ps学部 opens.
                            ps運用ツール.学部c = Selected全件()
                            ' The list is reloaded only when the dialog returns OK.
                            If New ps学部().ShowDialog(Me) = DialogResult.OK Then 再読み込み()
                        End Sub)
        AddButton("削除", Sub()
                            Dim ids = Selected(Of 学部)().Select(Function(x) x.学部ID).ToArray
                            If ids.Length = 0 OrElse MsgBox("削除しますか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
                            scr.RunSub1(Of Integer())(AddressOf psApp.Service.DeleteDepartments, ids, "学部を削除しています")
                            再読み込み()
                        End Sub)
    End Sub

    Private Function Selected全件() As 学部()
        ' The cast holds because AddRow in 再読み込み puts a 学部 in each Tag.
        Return lv.Items.Cast(Of ListViewItem).Select(Function(x) DirectCast(x.Tag, 学部)).ToArray
    End Function

    Protected Overrides Sub 再読み込み()
        lv.Items.Clear()
        For Each d In If(scr.RunFunc1(Of String, 学部())(AddressOf psApp.Service.GetDepartments, psApp.スクール.スクールID, "学部をダウンロードしています"), {})
            AddRow(d, d.学部ID, d.学部名)
        Next
    End Sub
End Class

''' <summary>The service's diagnostic log (WorkerLogData, the log its background role writes).</summary>
Public Class ps診断ログ
    Inherits ps一覧ツールBase

    Public Sub New()
        MyBase.New("診断ログ", "Timestamp", "Role", "RoleInstance", "Level", "EventId", "Message")
        AddButton("再読み込み", AddressOf 再読み込み)
        AddButton("CSV出力", Sub() CSV出力("診断ログ"))
    End Sub

    Protected Overrides Sub 再読み込み()
        lv.Items.Clear()
        ' RunFunc is given only the operation and the message, since GetWorkerLogs needs no
        ' argument beyond the credentials.
        For Each w In If(scr.RunFunc(Of WorkerLogData())(AddressOf psApp.Service.GetWorkerLogs, "診断ログをダウンロードしています"), {})
            AddRow(w, w.Timestamp, w.Role, w.RoleInstance, w.Level, w.EventId, w.Message)
        Next
    End Sub
End Class

''' <summary>Sends one mail through the service (SendMailWithDotNet) to check that mail goes out.</summary>
Public Class psメール送信テスト
    Inherits Form

    Friend WithEvents txt宛先 As New TextBox With {.Location = New Point(80, 12), .Width = 380}
    Friend WithEvents txt件名 As New TextBox With {.Location = New Point(80, 40), .Width = 380, .Text = "メール送信テスト"}
    Friend WithEvents txt本文 As New TextBox With {.Location = New Point(80, 68), .Size = New Size(380, 140), .Multiline = True, .Text = "メール送信テストです。"}
    Friend WithEvents btn送信 As New Button With {.Text = "送信", .Location = New Point(304, 218)}
    Friend WithEvents btn閉じる As New Button With {.Text = "閉じる", .DialogResult = DialogResult.Cancel, .Location = New Point(385, 218)}

    Public Sub New()
        Text = "メール送信テスト"
        Controls.AddRange({New Label With {.Text = "宛先", .Location = New Point(12, 15), .AutoSize = True},
                           New Label With {.Text = "件名", .Location = New Point(12, 43), .AutoSize = True},
                           New Label With {.Text = "本文", .Location = New Point(12, 71), .AutoSize = True},
                           txt宛先, txt件名, txt本文, btn送信, btn閉じる})
        ClientSize = New Size(476, 254)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        CancelButton = btn閉じる
    End Sub

    Private Sub btn送信_Click(sender As Object, e As EventArgs) Handles btn送信.Click
        ' The address is trimmed before it is checked, and the same trimmed text is what is sent.
        If Not CommonCode.IsValidEmail(txt宛先.Text.Trim) Then MsgBox("宛先のメールアドレスを正しく入力してください") : Exit Sub
        ' Cc and Bcc are empty arrays, not Nothing. The only recipient is the one address typed
        ' in.
        Dim mail As New InfomationOfMail With {.To_ = {txt宛先.Text.Trim}, .Cc = {}, .Bcc = {}, .Subject = txt件名.Text, .Body = txt本文.Text, .Memo = "メール送信テスト"}
        Dim sc As New ServiceClientRun
        ' The loop sends again each time a ServiceClientRunException is caught. Any other
        ' exception leaves the handler, and the loop ends only after a call that throws nothing.
        Do
            Try
                sc.RunSub4(Of InfomationOfMail, Boolean, Boolean, String)(AddressOf psApp.Service.SendMailWithDotNet, mail, True, True, "", "メールを送信しています")
            Catch ex As ServiceClientRunException
                Continue Do
            End Try
            Exit Do
        Loop
        ' This line is reached only after a send that did not throw.
        MsgBox("メールを送信しました")
    End Sub
End Class

''' <summary>The judgements kept in the cloud (判定ログ) of a school's users.</summary>
Public Class psクラウド判定
    Inherits ps一覧ツールBase

    Private ReadOnly m_スクール As スクール

    Public Sub New(ByVal スクール As スクール)
        MyBase.New("クラウド判定：" & スクール.スクール名, "判定時刻", "利用者ID", "科目ID", "問題ID", "判定結果", "習熟度")
        m_スクール = スクール
        AddButton("再読み込み", AddressOf 再読み込み)
        AddButton("CSV出力", Sub() CSV出力("クラウド判定"))
    End Sub

    Protected Overrides Sub 再読み込み()
        lv.Items.Clear()
        For Each j In If(scr.RunFunc1(Of String, 判定ログ())(AddressOf psApp.Service.Get判定ログ, m_スクール.スクールID, "判定ログをダウンロードしています"), {}).OrderByDescending(Function(x) x.判定時刻)
            ' A 判定結果 of Nothing is shown as 不正解, the same as False.
            AddRow(j, j.判定時刻?.ToLocalTime, j.利用者ID, j.科目ID, j.問題ID, If(j.判定結果.GetValueOrDefault, "正解", "不正解"), j.習熟度)
        Next
    End Sub
End Class

''' <summary>Point summaries whose clear count disagrees with the clears recorded (Getポイントサマリーチェック); 修正 recounts them.</summary>
Public Class psポイントサマリーチェック
    Inherits ps一覧ツールBase

    Public Sub New()
        MyBase.New("ポイントサマリーチェック", "スクールID", "スクール名", "利用者ID", "利用者名", "科目ID", "クリア", "クリア数", "A", "B", "ボーナスポイント")
        AddButton("修正", Sub()
                            For Each p In Selected(Of ポイントサマリーチェック)()
                                ' There is one call per selected row, and the ポイントサマリー each call
                                ' returns is not used. The list is reloaded once after all of
                                ' them.
                                scr.RunFunc2(Of Integer, String, ポイントサマリー)(AddressOf psApp.Service.ポイントサマリー修正, p.利用者ID, p.科目ID, "ポイントサマリーを修正しています")
                            Next
                            再読み込み()
                        End Sub)
        AddButton("CSV出力", Sub() CSV出力("ポイントサマリーチェック"))
    End Sub

    Protected Overrides Sub 再読み込み()
        lv.Items.Clear()
        ' The service decides which summaries disagree. This form only lists what comes back.
        For Each p In If(scr.RunFunc(Of ポイントサマリーチェック())(AddressOf psApp.Service.Getポイントサマリーチェック, "ポイントサマリーを確認しています"), {})
            AddRow(p, p.スクールID, p.スクール名, p.利用者ID, p.利用者名, p.科目ID, p.クリア, p.クリア数, p.A, p.B, p.ボーナスポイント)
        Next
    End Sub
End Class

''' <summary>
''' The newest learning logs since a date (Get最新の学習ログID) whose clear count differs from the point summary
''' (Get学習ログポイントサマリー); 修正 takes the logs' clears into the summaries.
''' </summary>
Public Class ps学習ログポイントサマリー不一致
    Inherits ps一覧ツールBase

    ''' <summary>
    ''' The base date starts one month before today, written as yyyy/MM/dd so that IsDate and CDate
    ''' in 再読み込み can read it.
    ''' </summary>
    Private ReadOnly txt基準日 As New TextBox With {.Width = 100, .Text = Today.AddMonths(-1).ToString("yyyy/MM/dd")}

    Public Sub New()
        MyBase.New("学習ログポイントサマリー不一致", "学習科目ログID", "利用者ID", "科目ID", "学習開始時刻", "logクリア", "summaryクリア", "logボーナスポイント", "summaryボーナスポイント")
        ' The label and the text box go into pnButtons before the buttons that AddButton adds
        ' next, so they come first there.
        pnButtons.Controls.Add(New Label With {.Text = "基準日", .AutoSize = True})
        pnButtons.Controls.Add(txt基準日)
        AddButton("取得", AddressOf 再読み込み)
        AddButton("修正", Sub()
                            Dim c = Selected(Of 学習ログポイントサマリー)()
                            If c.Length = 0 Then Exit Sub
                            scr.RunSub1(Of 学習ログポイントサマリー())(AddressOf psApp.Service.学習ログポイントサマリー_クリア不一致を修正, c, "ポイントサマリーを修正しています")
                            再読み込み()
                        End Sub)
        AddButton("CSV出力", Sub() CSV出力("学習ログポイントサマリー不一致"))
    End Sub

    Protected Overrides Sub 再読み込み()
        lv.Items.Clear()
        ' If the text is not a date, the list is left empty with no message.
        If Not IsDate(txt基準日.Text) Then Exit Sub
        ' This is the first of two steps: fetch the newest log IDs since the base date, then fetch
        ' their summaries by those IDs.
        Dim ids = If(scr.RunFunc1(Of Date, Integer())(AddressOf psApp.Service.Get最新の学習ログID, CDate(txt基準日.Text), "学習ログを確認しています"), {})
        ' With no IDs the second call is skipped.
        If ids.Length = 0 Then Exit Sub
        For Each l In If(scr.RunFunc1(Of Integer(), 学習ログポイントサマリー())(AddressOf psApp.Service.Get学習ログポイントサマリー, ids, "ポイントサマリーを確認しています"), {}).
            Where(Function(x) Not Nullable.Equals(x.logクリア, x.summaryクリア))
            AddRow(l, l.学習科目ログID, l.利用者ID, l.科目ID, l.学習開始時刻?.ToLocalTime, l.logクリア, l.summaryクリア, l.logボーナスポイント, l.summaryボーナスポイント)
        Next
    End Sub
End Class
