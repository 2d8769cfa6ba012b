' ps管理ツール: the コース設定 tab (the current course's name, subjects, study and exam settings, target
' probability, automatic exam lock) and the questions always judged right for the course.
Partial Public Class ps管理ツール

    ''' <summary>The subject IDs behind cklコース科目's items, in the same order.</summary>
    Private コース科目候補 As String() = {}

    Private Sub コース設定バインド()
        ' コース may be Nothing, and every assignment below allows for that, so the tab is emptied
        ' instead of failing.
        Dim c = コース
        ' The ranges and choices the operations tool's designer gives the same controls.
        TrackBar目標正答確率指定値.Minimum = 50
        TrackBar目標正答確率指定値.Maximum = 95
        TrackBar目標正答確率指定値.SmallChange = 5
        TrackBar目標正答確率指定値.TickFrequency = 5
        ' Cleared before adding, so binding again does not duplicate the choices.
        cmb自動ロック時間.Items.Clear()
        cmb自動ロック時間.Items.AddRange({"1", "10", "30", "60", "90", "120", "180"})
        txtコースIDc.Text = If(c Is Nothing, "", CStr(c.コースID))
        txtコース名c.Text = c?.コース名
        txt登録日c.Text = If(c?.登録日 Is Nothing, "", c.登録日.Value.ToLocalTime.ToString)
        ck指導する科目を指定する.Checked = c IsNot Nothing AndAlso c.コース科目を指定する.GetValueOrDefault
        ' The saved subjects are comma-separated; Nothing becomes {""}, which matches no
        ' candidate.
        Dim 指定 = If(c?.コース科目, "").Split(","c)
        コース科目候補 = psApp.スクール科目c.Concat(If(psApp.カスタム科目c, {}).Select(Function(x) x.科目ID)).Distinct.ToArray
        cklコース科目.Items.Clear()
        For Each id In コース科目候補
            ' Each item reads "ID：name" and is checked when the saved list contains that ID.
            cklコース科目.Items.Add(id & "：" & 科目名(id), 指定.Contains(id))
        Next
        ck習熟度の連続アップを許可する.Checked = c IsNot Nothing AndAlso c.習熟度の連続アップを許可する.GetValueOrDefault
        ck習熟度をダウンさせる.Checked = c IsNot Nothing AndAlso c.習熟度をダウンさせる.GetValueOrDefault
        ck過去の試験結果を表示する.Checked = c IsNot Nothing AndAlso c.過去の試験結果を表示する.GetValueOrDefault
        ck試験直後に試験結果を表示しない.Checked = c IsNot Nothing AndAlso c.試験直後に試験結果を表示しない.GetValueOrDefault
        ck目標正答確率を指定する.Checked = c IsNot Nothing AndAlso c.目標正答確率指定有効.GetValueOrDefault
        ' A missing value becomes 80, and a saved value outside the range is clamped, so 120
        ' becomes 95 and 30 becomes 50; Minimum and Maximum are set above so that this assignment
        ' stays in range.
        TrackBar目標正答確率指定値.Value = If(c?.目標正答確率指定値 Is Nothing, 80, Math.Min(95, Math.Max(50, CInt(c.目標正答確率指定値))))
        ' Set here because ValueChanged does not fire when the value is unchanged.
        lbl目標正答確率指定値.Text = TrackBar目標正答確率指定値.Value & "%"
        ' Called directly because CheckedChanged is not raised when Checked keeps its value, so
        ' the slider's enabled state still matches the course.
        ck目標正答確率を指定する_CheckedChanged(Nothing, Nothing)
        ' With no course, the lock controls keep whatever they showed before.
        If c IsNot Nothing Then
            ck自動ロック.Checked = c.psTestUnlocksObject.AutomaticLock
            cmb自動ロック時間.Text = CStr(c.psTestUnlocksObject.AutomaticLockMinites)
        End If
        常に正解にする問題バインド()
    End Sub

    ''' <summary>Writes the tab's settings into the current course and sends it (UpdateCourse).</summary>
    Private Sub btn更新c_Click(sender As Object, e As EventArgs) Handles btn更新c.Click
        Dim c = コース
        If c Is Nothing Then Exit Sub
        ' Both checks run before anything is written, so a rejected input leaves the course object
        ' unchanged.
        If txtコース名c.Text.Trim = "" Then MsgBox("コース名を入力してください") : Exit Sub
        If Not IsNumeric(cmb自動ロック時間.Text) Then MsgBox("自動ロックの時間を数値で指定してください") : Exit Sub
        c.コース名 = txtコース名c.Text.Trim
        c.コース科目を指定する = ck指導する科目を指定する.Checked
        ' Checked indices are turned back into IDs through コース科目候補, so the list must not be
        ' rebuilt between binding and saving.
        c.コース科目 = String.Join(",", cklコース科目.CheckedIndices.Cast(Of Integer).Select(Function(i) コース科目候補(i)))
        c.習熟度の連続アップを許可する = ck習熟度の連続アップを許可する.Checked
        c.習熟度をダウンさせる = ck習熟度をダウンさせる.Checked
        c.過去の試験結果を表示する = ck過去の試験結果を表示する.Checked
        c.試験直後に試験結果を表示しない = ck試験直後に試験結果を表示しない.Checked
        c.目標正答確率指定有効 = ck目標正答確率を指定する.Checked
        c.目標正答確率指定値 = TrackBar目標正答確率指定値.Value
        c.psTestUnlocksObject.AutomaticLock = ck自動ロック.Checked
        ' IsNumeric has already passed, so values outside the list are accepted; "45" is saved as
        ' 45, and CInt rounds "10.6" to 11.
        c.psTestUnlocksObject.AutomaticLockMinites = CInt(cmb自動ロック時間.Text)
        ' The edited object is serialized back into psTestUnlocks before the course is sent.
        c.psTestUnlocks = CommonCode.DataContractシリアル化ToString(c.psTestUnlocksObject)
        コースを更新する(c, "コースを更新しています")
        ' The name in the header is updated only after the update call returns.
        lblコース名.Text = c.コース名
        MsgBox("コースを更新しました")
    End Sub

    Private Shared Sub コースを更新する(ByVal c As psService.コース, ByVal msg As String)
        ServiceClientRun.再試行(Sub(sc) sc.RunSub1(Of psService.コース)(AddressOf psApp.Service.UpdateCourse, c, msg))
    End Sub

    Private Sub btnコース科目すべて選択_Click(sender As Object, e As EventArgs) Handles btnコース科目すべて選択.Click
        ' Checks every item by index; the button next to it unchecks them the same way.
        For i = 0 To cklコース科目.Items.Count - 1
            cklコース科目.SetItemChecked(i, True)
        Next
    End Sub

    Private Sub btnコース科目すべて解除_Click(sender As Object, e As EventArgs) Handles btnコース科目すべて解除.Click
        For i = 0 To cklコース科目.Items.Count - 1
            cklコース科目.SetItemChecked(i, False)
        Next
    End Sub

#Region "目標正答確率"
    Private Sub ck目標正答確率を指定する_CheckedChanged(sender As Object, e As EventArgs) Handles ck目標正答確率を指定する.CheckedChanged
        ' The slider and its labels are enabled only while a target rate is being specified.
        TrackBar目標正答確率指定値.Enabled = ck目標正答確率を指定する.Checked
        lbl目標正答確率指定値.Enabled = ck目標正答確率を指定する.Checked
        lbl正答確率低い.Enabled = ck目標正答確率を指定する.Checked
        lbl正答確率高い.Enabled = ck目標正答確率を指定する.Checked
    End Sub

    Private Sub TrackBar目標正答確率指定値_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar目標正答確率指定値.ValueChanged
        ' Steps of 5, as in the operations tool: 72 becomes 70 and shows as "70%".
        TrackBar目標正答確率指定値.Value = CommonCode.数値を刻む(TrackBar目標正答確率指定値.Value, 5)
        lbl目標正答確率指定値.Text = TrackBar目標正答確率指定値.Value & "%"
    End Sub
#End Region

#Region "試験ログ"
    ''' <summary>The course's exams and their logs; ck中断した試験を表示しない leaves out the interrupted ones.</summary>
    Private Sub 試験ログバインド()
        lv試験.Items.Clear()
        ' Only the course's subjects whose master entry or custom subject has 試験 set are listed;
        ' an ID found in neither counts as having no exam.
        For Each id In コース科目c.Where(Function(x) If(Dalrorio.科目マスターc.FindBy科目ID(x)?.試験, False) OrElse If(psApp.カスタム科目c?.FirstOrDefault(Function(k) k.科目ID = x)?.試験, False))
            lv試験.Items.Add(行(id, 科目名(id)))
        Next
        lv試験ログ.Items.Clear()
        ' An interrupted exam is recognised by comparing 試験終了区分 with the enum member's name.
        For Each t In 試験ログc.Where(Function(x) Not (ck中断した試験を表示しない.Checked AndAlso x.試験終了区分 = 試験終了区分.中断.ToString))
            Dim u = 利用者(t.利用者ID)
            lv試験ログ.Items.Add(行(t.試験ログID, u?.利用者ログインID, u?.利用者名, 科目名(t.科目ID), t.試験開始時間?.ToLocalTime, t.正答数, t.問題数, t.試験終了区分))
        Next
        lbl試験情報がありません_試験選択.Visible = lv試験.Items.Count = 0
        lbl試験情報がありません_試験.Visible = lv試験ログ.Items.Count = 0
    End Sub

    Private Sub ck中断した試験を表示しない_CheckedChanged(sender As Object, e As EventArgs) Handles ck中断した試験を表示しない.CheckedChanged
        試験ログバインド()
    End Sub

    ''' <summary>The selected exam logs with every field (as the CAT lists show them).</summary>
    Private Sub btn試験の詳細を表示_Click(sender As Object, e As EventArgs) Handles btn試験の詳細を表示.Click
        ' The IDs come from each item's Text, so the first column of the exam log list must stay
        ' 試験ログID.
        Dim ids = lv試験ログ.SelectedItems.Cast(Of ListViewItem).Select(Function(x) CInt(x.Text)).ToArray
        If ids.Length = 0 Then MsgBox("試験ログを選択してください") : Exit Sub
        ' The query is run once, inside CAT一覧を表示.
        CAT一覧を表示("試験の詳細", 試験ログc.Where(Function(x) ids.Contains(x.試験ログID)))
    End Sub

    ''' <summary>The course's exam locks in ps試験のロックと解除, as the operations tool opens it; OK sends them (UpdateCourse).</summary>
    Private Sub btn試験のロックと解除_Click(sender As Object, e As EventArgs) Handles btn試験のロックと解除.Click
        Dim c = コース
        If c Is Nothing Then Exit Sub
        Using dlg As New ps試験のロックと解除 With {.Text = c.コース名}
            ' The dialog edits its own objects, filled from the course, and Cancel exits before
            ' anything is written back to c.
            dlg.psTestUnlocksObject.Unlocks.AddRange(c.psTestUnlocksObject.Unlocks)
            dlg.psTestUnlocksObject.AutomaticLock = c.psTestUnlocksObject.AutomaticLock
            dlg.psTestUnlocksObject.AutomaticLockMinites = c.psTestUnlocksObject.AutomaticLockMinites
            dlg.psOfficeUnlocksObject.Unlocks.AddRange(c.psOfficeUnlocksObject.Unlocks)
            ps運用ツール.ServerTime = Date.UtcNow
            If dlg.ShowDialog <> DialogResult.OK Then Exit Sub
            ' Both results are serialized into the course's strings before the course is sent.
            c.psTestUnlocks = CommonCode.DataContractシリアル化ToString(dlg.psTestUnlocksObject)
            c.psOfficeUnlocks = CommonCode.DataContractシリアル化ToString(dlg.psOfficeUnlocksObject)
        End Using
        ' The objects are cleared after the new strings are written, and the lock controls below
        ' are then refreshed by reading psTestUnlocksObject again.
        c.psTestUnlocksObjectをクリア()
        c.psOfficeUnlocksObjectをクリア()
        コースを更新する(c, "コースを更新しています")
        ck自動ロック.Checked = c.psTestUnlocksObject.AutomaticLock
        cmb自動ロック時間.Text = CStr(c.psTestUnlocksObject.AutomaticLockMinites)
    End Sub
#End Region

#Region "常に正解にする問題"
    ''' <summary>
    ''' The course's questions judged right whatever is answered, kept on the premium service as the
    ''' program's cloud setting "常に正解にする問題.&lt;コースID&gt;": "科目ID-問題ID" for everyone, with
    ''' ":利用者ID" for one user, comma-separated.
    ''' </summary>
    Private ReadOnly Property 常に正解にする問題キー As String
        Get
            ' One key per course, so course 12 reads and writes "常に正解にする問題.12".
            Return "常に正解にする問題." & CurrentCourseID
        End Get
    End Property

    ''' <summary>
    ''' The in-memory list behind both the list view and the saved string.
    ''' </summary>
    Private m_常に正解にする問題 As New List(Of String)

    Private Sub 常に正解にする問題バインド()
        ' When m_ローカル is set, nothing is read from the cloud and the in-memory list is shown as it
        ' is.
        If Not m_ローカル Then
            Dim v = Dalrorio.GetRegistryCloud(サブキー区分Cloud.Dalrorio, 常に正解にする問題キー, "")
            ' RemoveEmptyEntries turns an empty stored string into an empty list.
            m_常に正解にする問題 = v.Split({","c}, StringSplitOptions.RemoveEmptyEntries).ToList
        End If
        lv常に正解にする問題.Items.Clear()
        For Each s In m_常に正解にする問題
            ' "S01-Q5:42" splits into p = {"S01-Q5","42"} and q = {"S01","Q5"}; with no ":" the
            ' entry applies to all users.
            Dim p = s.Split(":"c), q = p(0).Split("-"c)
            Dim u = If(p.Length > 1, 利用者(CInt(p(1))), Nothing)
            Dim item = 行(q(0), q(1), If(p.Length > 1, u?.利用者名, "すべての利用者"))
            ' The Tag keeps the original string, so deletion removes that exact entry.
            item.Tag = s
            lv常に正解にする問題.Items.Add(item)
        Next
    End Sub

    Private Sub 常に正解にする問題を保存()
        ' Distinct drops duplicates that adding may have created, such as the same question added
        ' twice; binding again then reloads the list, from the cloud unless m_ローカル is set.
        Dalrorio.SetRegistryCloud(サブキー区分Cloud.Dalrorio, 常に正解にする問題キー, String.Join(",", m_常に正解にする問題.Distinct))
        常に正解にする問題バインド()
    End Sub

    Private Sub btnツール_常に正解にする問題_Click(sender As Object, e As EventArgs) Handles btnツール_常に正解にする問題.Click
        ' Opens the menu just below the button.
        context常に正解にする問題.Show(btnツール_常に正解にする問題, New Point(0, btnツール_常に正解にする問題.Height))
    End Sub

    ''' <summary>For every user of the course, or (…_利用者) for the users selected on the 利用者情報 tab.</summary>
    Private Sub menu常に正解にする問題を追加_Click(sender As Object, e As EventArgs) Handles menu常に正解にする問題を追加.Click, menu常に正解にする問題を追加_利用者.Click
        ' ids stays Nothing for the all-users item; for the per-user item, an empty selection
        ' stops below with a message.
        Dim ids = If(sender Is menu常に正解にする問題を追加_利用者, 選択利用者ID, Nothing)
        If ids IsNot Nothing AndAlso ids.Length = 0 Then MsgBox("利用者情報で利用者を選択してください") : Exit Sub
        Using dlg As New ps常に正解にする問題を追加
            If dlg.ShowDialog <> DialogResult.OK Then Exit Sub
            For Each q In dlg.常に正解にする問題ID
                If ids Is Nothing Then
                    m_常に正解にする問題.Add(q)
                Else
                    ' One entry per selected user, so "S01-Q5" with users 3 and 7 gives "S01-Q5:3"
                    ' and "S01-Q5:7".
                    m_常に正解にする問題.AddRange(ids.Select(Function(id) q & ":" & id))
                End If
            Next
        End Using
        常に正解にする問題を保存()
    End Sub

    Private Sub menu常に正解にする問題を削除_Click(sender As Object, e As EventArgs) Handles menu常に正解にする問題を削除.Click
        If lv常に正解にする問題.SelectedItems.Count = 0 Then MsgBox("問題を選択してください") : Exit Sub
        For Each item As ListViewItem In lv常に正解にする問題.SelectedItems
            ' Remove drops only the first matching string; saving with Distinct leaves just one of
            ' each.
            m_常に正解にする問題.Remove(CStr(item.Tag))
        Next
        常に正解にする問題を保存()
    End Sub

    Private Sub menu常に正解にする問題をすべて削除_Click(sender As Object, e As EventArgs) Handles menu常に正解にする問題をすべて削除.Click
        If MsgBox("常に正解にする問題をすべて削除します。よろしいですか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        ' Clearing and saving writes an empty string under the course's key.
        m_常に正解にする問題.Clear()
        常に正解にする問題を保存()
    End Sub
#End Region

End Class
