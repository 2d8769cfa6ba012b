' ps運用ツール (operator tool): the binding, licence and course-tab members its handlers call.
Partial Public Class ps運用ツール

#Region "管理者"
    ''' <summary>Lists the school's administrators (管理者c): ID, login ID, name, stored login ID, type.</summary>
    Private Sub lv管理者a_データバインド()
        ' With 管理者c Nothing the list just stays empty.
        lv管理者a.Items.Clear()
        For Each admin In If(管理者c, {})
            Dim item As New ListViewItem(CStr(admin.管理者ID))
            ' The stored login ID column is filled only when the school has 個人情報を登録しない. Otherwise
            ' it is left blank.
            item.SubItems.AddRange({admin.管理者ログインID名前.Key, admin.管理者ログインID名前.Value,
                                    If(psApp.スクール.個人情報を登録しない.GetValueOrDefault, admin.管理者ログインID, ""),
                                    GetAdminType(admin.管理者区分)})
            lv管理者a.Items.Add(item)
        Next
        管理者詳細_データバインド()
    End Sub

    ''' <summary>One administrator typed in ps新規登録管理者, registered the way an uploaded row is.</summary>
    Private Sub 新規管理者登録_個人情報登録する()
        Dim dlg As New ps新規登録管理者
        If dlg.ShowDialog <> DialogResult.OK Then Exit Sub
        ' The row has the upload's column order: login ID, name, and the type index as text.
        Dim row = {dlg.txt管理者ログインID.Text, dlg.txt管理者名.Text, CStr(dlg.cmb管理者区分.SelectedIndex)}
        ' The grant list is redrawn only when the registration returned True and the school uses
        ' 利用期限有効.
        If 管理者アップロード(New List(Of String()) From {row}, False) AndAlso psApp.スクール.利用期限有効.GetValueOrDefault Then
            lvPS利用権_バインド()
        End If
    End Sub
#End Region

#Region "PS利用権"
    ''' <summary>
    ''' A grant (not expired, enough left) for 数 registrations, confirmed by the operator. Nothing
    ''' when there is none (msg tells why) or the operator cancels (msg = "Cancel").
    ''' </summary>
    Private Function PS利用権チェック(ByVal 数 As Integer, ByRef msg As String) As psService.PS利用権
        ' Expired grants and those with fewer than 数 left are dropped, and the one that expires
        ' first is taken. For example, when 3 are needed, a grant with 2 left is skipped even if
        ' it expires first. No grant is split.
        Dim 利用権 = If(_PS利用権c, {}).Where(Function(x) Not x.有効期限超過 AndAlso x.利用権残 >= 数).OrderBy(Function(x) x.有効期限).FirstOrDefault
        If 利用権 Is Nothing Then
            msg = "PS利用権が足りません（必要数：" & 数 & "）"
            Return Nothing
        End If
        If MsgBox("PS利用権（ID：" & 利用権.PS利用権ID & "、残り：" & 利用権.利用権残 & "）を" & 数 & "使用します", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then
            ' "Cancel" lets the caller tell a refusal by the operator from a missing grant, which
            ' has its own message.
            msg = "Cancel"
            Return Nothing
        End If
        Return 利用権
    End Function

    ''' <summary>Records one use of the grant per administrator, here and on the service (AddPS利用済).</summary>
    Private Sub PS利用済登録For管理者(ByVal 利用権 As psService.PS利用権, ByVal 管理者s As psService.管理者(), ByVal 新規継続区分 As String)
        ' Each administrator gets one record with 利用済数 1, so n administrators make n records for
        ' the grant.
        PS利用済登録(利用権, 管理者s.Select(Function(admin) New psService.PS利用済 With {
                .PS利用権ID = 利用権.PS利用権ID, .利用日 = Date.UtcNow, .利用済数 = 1, .利用者管理者ID = CStr(admin.管理者ID),
                .利用者管理者区分 = "管理者", .新規継続区分 = 新規継続区分, .管理者名 = admin.管理者名}).ToArray)
    End Sub

    Private Sub PS利用済登録(ByVal 利用権 As psService.PS利用権, ByVal 利用済c As psService.PS利用済())
        ' The records are sent with retry, then appended to the local list and added to 利用済数計, so
        ' the lists show the use without reading the grants again.
        ServiceClientRun.再試行(Sub(sc) sc.RunSub1(Of psService.PS利用済())(AddressOf psApp.Service.AddPS利用済, 利用済c))
        配列の末尾に値を追加(Of psService.PS利用済)(_PS利用済c, 利用済c)
        利用権.利用済数計 += 利用済c.Length
    End Sub

    Private Sub lvPS利用権_バインド()
        ' Clear removes the columns as well as the items, so the columns are added again on every
        ' call.
        lvPS利用権.Clear()
        lvPS利用権.View = View.Details
        For Each c In {"ID", "発行日", "有効期限", "利用月数", "利用権数", "利用済", "残り", "備考"}
            lvPS利用権.Columns.Add(c, 70)
        Next
        For Each r In If(_PS利用権c, {})
            Dim item As New ListViewItem(CStr(r.PS利用権ID))
            item.SubItems.AddRange({CStr(r.発行日), CStr(r.有効期限), CStr(r.利用月数), CStr(r.利用権数), CStr(r.利用済数計), CStr(r.利用権残), r.備考})
            ' Expired grants stay in the list but are shown in gray.
            If r.有効期限超過 Then item.ForeColor = Color.Gray
            lvPS利用権.Items.Add(item)
        Next
        lvPS利用済.Clear()
        lvPS利用済.View = View.Details
        For Each c In {"PS利用権ID", "利用日", "区分", "ID", "名前", "新規/継続"}
            lvPS利用済.Columns.Add(c, 80)
        Next
        For Each r In If(_PS利用済c, {})
            Dim item As New ListViewItem(CStr(r.PS利用権ID))
            ' A missing 利用日 leaves the cell empty.
            item.SubItems.AddRange({CStr(r.利用日?.ToLocalTime), r.利用者管理者区分, r.利用者管理者ID, r.管理者名, r.新規継続区分})
            lvPS利用済.Items.Add(item)
        Next
    End Sub
#End Region

    ''' <summary>The faculty list (学部c, by 学部ID) with a blank first item for none.</summary>
    Public Sub cmb学部_データバインド()
        cmb学部.Items.Clear()
        ' The blank first item stands for no faculty, so a faculty's combo index is its position
        ' in 学部ID order plus one.
        cmb学部.Items.Add("")
        For Each col In If(学部c, {}).OrderBy(Function(x) x.学部ID)
            cmb学部.Items.Add(col.学部名)
        Next
    End Sub

#Region "コース設定"
    ''' <summary>
    ''' The course of the first selected row, matched on its text. It is Nothing when nothing is
    ''' selected or when the ID is not in psApp.コースc.
    ''' </summary>
    Private ReadOnly Property 選択コース As psService.コース
        Get
            If lvコースc.SelectedItems.Count = 0 Then Return Nothing
            Return psApp.コースc.FirstOrDefault(Function(x) CStr(x.コースID) = lvコースc.SelectedItems(0).Text)
        End Get
    End Property

    Private Sub コース詳細_データバインド()
        Dim c = 選択コース
        ' With no course selected every field is cleared and every box unchecked.
        txtコースIDc.Text = If(c Is Nothing, "", CStr(c.コースID))
        txtコース名c.Text = If(c Is Nothing, "", c.コース名)
        ck過去の試験結果を表示する.Checked = c IsNot Nothing AndAlso c.過去の試験結果を表示する.GetValueOrDefault
        ck試験直後に試験結果を表示しない.Checked = c IsNot Nothing AndAlso c.試験直後に試験結果を表示しない.GetValueOrDefault
        ck目標正答確率を指定する.Checked = c IsNot Nothing AndAlso c.目標正答確率指定有効.GetValueOrDefault
        ck習熟度をダウンさせる.Checked = c IsNot Nothing AndAlso c.習熟度をダウンさせる.GetValueOrDefault
        ck習熟度の連続アップを許可する.Checked = c IsNot Nothing AndAlso c.習熟度の連続アップを許可する.GetValueOrDefault
        ckダミー.Checked = c IsNot Nothing AndAlso c.ダミー.GetValueOrDefault
        txt登録日c.Text = If(c?.登録日 Is Nothing, "", GetResourceString("r161119155800615", "IxleTia.LocalizeResourceString") & "：" & c.登録日.Value.ToLocalTime)
        ' The stored value is clamped to 50–95, e.g. 30 shows as 50 and 99 as 95. When it is
        ' Nothing the slider keeps its previous position.
        If c?.目標正答確率指定値 IsNot Nothing Then TrackBar目標正答確率指定値.Value = Math.Min(95, Math.Max(50, CInt(c.目標正答確率指定値)))
        自動ロック_バインド()
    End Sub

    Private Sub lv利用者c_ビルド()
        lv利用者c.Columns.Clear()
        ' The first column sorts as integers, so ID 10 comes after 9. The ID column has width 0,
        ' so it is hidden but still sortable.
        lv利用者cItemSorter = New ListViewItemComparer(0, SortOrder.Ascending, ListViewItemComparer.ComparerMode.Integer)
        lv利用者cItemSorter.ColumnModes = {ListViewItemComparer.ComparerMode.Integer, ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.String}
        lv利用者c.ListViewItemSorter = lv利用者cItemSorter
        lv利用者c.Columns.Add("利用者ID", 0, HorizontalAlignment.Left)
        lv利用者c.Columns.Add("ログインID", 100, HorizontalAlignment.Left)
        lv利用者c.Columns.Add("利用者名", 150, HorizontalAlignment.Left)
    End Sub

    ''' <summary>The selected course's auto-lock setting (as ps試験のロックと解除 shows it).</summary>
    Private Sub 自動ロック_バインド()
        Dim c = 選択コース
        ' Both controls are disabled without a course, and their values are left as they were.
        ck自動ロック.Enabled = c IsNot Nothing
        cmb自動ロック時間.Enabled = c IsNot Nothing
        If c Is Nothing Then Exit Sub
        ck自動ロック.Checked = c.psTestUnlocksObject.AutomaticLock
        cmb自動ロック時間.Text = c.psTestUnlocksObject.AutomaticLockMinites
    End Sub

    Private Sub ck自動ロック_CheckedChanged(sender As Object, e As EventArgs)
        If 選択コース Is Nothing Then Exit Sub
        選択コース.psTestUnlocksObject.AutomaticLock = ck自動ロック.Checked
        ' The list is rebound because the auto-lock setting can change which exams IsUnlocked
        ' reports as unlocked.
        lv試験バインド()
    End Sub

    Private Sub cmb自動ロック時間_SelectedIndexChanged(sender As Object, e As EventArgs)
        If 選択コース Is Nothing Then Exit Sub
        選択コース.psTestUnlocksObject.AutomaticLockMinites = cmb自動ロック時間.Text
        lv試験バインド()
    End Sub

    ''' <summary>The exam list of ps試験のロックと解除 (hidden ID, name, state, unlocked at, CAT).</summary>
    Private Sub lv試験ビルド()
        lv試験.Columns.Clear()
        lv試験ItemSorter = New ListViewItemComparer(0, SortOrder.Ascending, ListViewItemComparer.ComparerMode.String)
        ' ReDim gives five modes, one per column, each left at the enum's default value.
        ReDim lv試験ItemSorter.ColumnModes(4)
        lv試験.ListViewItemSorter = lv試験ItemSorter
        ' The first column has width 0: it holds the 科目ID that the other handlers read from
        ' item.Text.
        lv試験.Columns.Add(GetResourceString("r161115174932403", "IxleTia.LocalizeResourceString"), 0, HorizontalAlignment.Left)
        lv試験.Columns.Add(GetResourceString("r161115174954859", "IxleTia.LocalizeResourceString"), 200, HorizontalAlignment.Left)
        lv試験.Columns.Add(GetResourceString("r161120124747002", "IxleTia.LocalizeResourceString"), 60, HorizontalAlignment.Left)
        lv試験.Columns.Add(GetResourceString("r161120124757725", "IxleTia.LocalizeResourceString"), 90, HorizontalAlignment.Left)
        lv試験.Columns.Add("CAT", 40, HorizontalAlignment.Center)
    End Sub

    ''' <summary>The school's exam subjects and whether the selected course has them unlocked.</summary>
    Private Sub lv試験バインド()
        lv試験.Items.Clear()
        Dim c = 選択コース
        If c Is Nothing Then Exit Sub
        ' Subject IDs that have no master (Nothing) are skipped, and so is every subject that is
        ' not an exam.
        For Each 科目マスター As 科目マスター In Dalrorio.科目マスターc.FindBy科目ID(psApp.スクール科目c)
            If 科目マスター Is Nothing OrElse Not (科目マスター.試験 = True) Then Continue For
            Dim item As New ListViewItem(科目マスター.科目ID)
            item.SubItems.Add(科目マスター.科目名)
            ' State and time are judged against ServerTime. An unlocked exam shows its unlock time
            ' in local time, and a locked one shows an empty cell.
            If c.psTestUnlocksObject.IsUnlocked(科目マスター.科目ID, ServerTime) Then
                Dim u = c.psTestUnlocksObject.Unlocks.First(Function(x) x.SubjectID = 科目マスター.科目ID)
                item.SubItems.Add(GetResourceString("r161120125312131", "IxleTia.LocalizeResourceString"))
                item.SubItems.Add(Format(u.UnlockedTime.ToLocalTime, "MM/dd HH:mm:ss"))
            Else
                item.SubItems.Add(GetResourceString("r161120125320828", "IxleTia.LocalizeResourceString"))
                item.SubItems.Add("")
            End If
            ' "*" marks CAT exams, the only ones with per-Office unlocks.
            item.SubItems.Add(If(科目マスター.CAT, "*", ""))
            lv試験.Items.Add(item)
        Next
    End Sub
#End Region

End Class
