' ps学習計画テンプレート: the study-plan templates of a course, opened from ps管理ツール. The administrator
' makes a template (its name and tasks: a subject and a due date each) and publishes it; a learner's
' ps学習計画 makes a plan from a published one (学習計画テンプレートc, 学習計画タスクテンプレートc).
Public Class ps学習計画テンプレート
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The first column, hidden by its width of 0, holds the template ID as text, and 選択テンプレート
    ''' matches on that text. HideSelection False keeps the selected row highlighted while the
    ''' buttons have focus.
    ''' </summary>
    Friend WithEvents lvテンプレート As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .HideSelection = False, .MultiSelect = False}
    ''' <summary>
    ''' MultiSelect is left at its default, so several tasks can be selected and btnタスク削除 deletes
    ''' them all in one call.
    ''' </summary>
    Friend WithEvents lvタスク As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .HideSelection = False}
    Friend WithEvents btn新規 As New Button With {.Text = "新規", .AutoSize = True}
    Friend WithEvents btn削除 As New Button With {.Text = "削除", .AutoSize = True}
    Friend WithEvents btn公開 As New Button With {.Text = "公開／公開取消", .AutoSize = True}
    Friend WithEvents btnタスク追加 As New Button With {.Text = "タスク追加", .AutoSize = True}
    Friend WithEvents btnタスク削除 As New Button With {.Text = "タスク削除", .AutoSize = True}

    ''' <summary>
    ''' m_科目ID is the only list of subjects that btnタスク追加 offers.
    ''' </summary>
    Private ReadOnly m_コースID As Integer
    Private ReadOnly m_科目ID As String()
    ''' <summary>
    ''' Both caches start empty and are replaced with new arrays after each service change, so the
    ''' form never reloads them after Load.
    ''' </summary>
    Private テンプレートc As psService.学習計画テンプレート() = {}
    Private タスクテンプレートc As psService.学習計画タスクテンプレート() = {}

    ''' <param name="科目ID">The course's subjects, which the tasks may name.</param>
    Public Sub New(ByVal コースID As Integer, ByVal 科目ID As String())
        m_コースID = コースID
        m_科目ID = 科目ID
        Text = "学習計画テンプレート"
        ClientSize = New Size(640, 420)
        StartPosition = FormStartPosition.CenterParent
        ' The ID columns get a width of 0: they are hidden, but their text is the key used to
        ' select and delete.
        For Each c In {"ID", "テンプレート名", "作成日", "公開"}
            lvテンプレート.Columns.Add(c, If(c = "ID", 0, 120))
        Next
        For Each c In {"ID", "科目", "期日"}
            lvタスク.Columns.Add(c, If(c = "ID", 0, 140))
        Next
        ' The close button's DialogResult of Cancel closes the form when it is shown modally, with
        ' no click handler.
        Dim 下 As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36}
        下.Controls.AddRange({btn新規, btn削除, btn公開, btnタスク追加, btnタスク削除, New Button With {.Text = "閉じる", .DialogResult = DialogResult.Cancel, .AutoSize = True}})
        Dim split As New SplitContainer With {.Dock = DockStyle.Fill}
        split.Panel1.Controls.Add(lvテンプレート)
        split.Panel2.Controls.Add(lvタスク)
        ' The split is added before 下 so that the bottom panel docks first and the Fill split
        ' takes only the space left; in the other order the split would lie under the buttons.
        Controls.AddRange({split, 下})
    End Sub

    Private Sub ps学習計画テンプレート_Load(sender As Object, e As EventArgs) Handles Me.Load
        Icon = Dalrorio.DalrorioIcon
        テンプレートc = ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of Integer, psService.学習計画テンプレート())(AddressOf psApp.Service.Get学習計画テンプレート, m_コースID, "学習計画テンプレートを取得しています"))
        ' All task templates are fetched in one call for every template ID of the course; with no
        ' templates the array is empty.
        Dim ids = テンプレートc.Select(Function(x) x.学習計画テンプレートID).ToArray
        タスクテンプレートc = ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of Integer(), psService.学習計画タスクテンプレート())(AddressOf psApp.Service.GetRange学習計画タスクテンプレート, ids, ""))
        テンプレートバインド(Nothing)
    End Sub

    Private ReadOnly Property 選択テンプレート As psService.学習計画テンプレート
        Get
            If lvテンプレート.SelectedItems.Count = 0 Then Return Nothing
            ' Nothing when no row is selected or no cached template has that ID, and every button
            ' handler checks for that.
            Return テンプレートc.FirstOrDefault(Function(x) CStr(x.学習計画テンプレートID) = lvテンプレート.SelectedItems(0).Text)
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the list from the cache, ordered by creation date, and selects the row whose ID
    ''' equals 選択; Nothing becomes 0, so no row is selected unless a template has ID 0.
    ''' </summary>
    Private Sub テンプレートバインド(ByVal 選択 As Integer?)
        lvテンプレート.Items.Clear()
        For Each t In テンプレートc.OrderBy(Function(x) x.作成日)
            ' A missing creation date leaves that cell empty, and only a template whose 公開済 is
            ' True shows 公開.
            Dim item = New ListViewItem({CStr(t.学習計画テンプレートID), t.学習計画テンプレート名, t.作成日?.ToString("yyyy/MM/dd"), If(t.公開済.GetValueOrDefault, "公開", "")})
            item.Selected = t.学習計画テンプレートID = 選択.GetValueOrDefault
            lvテンプレート.Items.Add(item)
        Next
        タスクバインド()
    End Sub

    Private Sub lvテンプレート_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvテンプレート.SelectedIndexChanged
        タスクバインド()
    End Sub

    Private Sub タスクバインド()
        Dim t = 選択テンプレート
        lvタスク.Items.Clear()
        If t Is Nothing Then Exit Sub
        ' The tasks of the selected template are sorted by due date; the subject shows its master
        ' name, or its bare ID when the master has none.
        For Each k In タスクテンプレートc.Where(Function(x) x.学習計画テンプレートID.GetValueOrDefault = t.学習計画テンプレートID).OrderBy(Function(x) x.期日)
            lvタスク.Items.Add(New ListViewItem({CStr(k.学習計画タスクテンプレートID), If(Dalrorio.科目マスターc.FindBy科目ID(k.科目ID)?.科目名, k.科目ID), k.期日?.ToString("yyyy/MM/dd")}))
        Next
    End Sub

    Private Sub btn新規_Click(sender As Object, e As EventArgs) Handles btn新規.Click
        ' InputBox returns an empty string on cancel, so cancelling and a blank name both end
        ' here.
        Dim 名前 = InputBox("テンプレート名を入力してください", Text).Trim
        If 名前 = "" Then Exit Sub
        Dim t As New psService.学習計画テンプレート With {.コースID = m_コースID, .学習計画テンプレート名 = 名前, .作成日 = Now, .公開済 = False}
        ' The service's returned template replaces the local one, because it carries the ID that
        ' the new row is then selected by.
        t = ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of psService.学習計画テンプレート, psService.学習計画テンプレート)(AddressOf psApp.Service.Add学習計画テンプレート, t, "学習計画テンプレートを登録しています"))
        テンプレートc = テンプレートc.Concat({t}).ToArray
        テンプレートバインド(t.学習計画テンプレートID)
    End Sub

    Private Sub btn削除_Click(sender As Object, e As EventArgs) Handles btn削除.Click
        Dim t = 選択テンプレート
        If t Is Nothing Then MsgBox("テンプレートを選択してください") : Exit Sub
        If MsgBox("「" & t.学習計画テンプレート名 & "」を削除します。よろしいですか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        ServiceClientRun.再試行(Function(sc)
               sc.RunSub1(Of Integer())(AddressOf psApp.Service.DeleteRange学習計画テンプレート, {t.学習計画テンプレートID}, "学習計画テンプレートを削除しています")
               Return True
           End Function)
        テンプレートc = テンプレートc.Where(Function(x) x IsNot t).ToArray
        テンプレートバインド(Nothing)
    End Sub

    ''' <summary>Publishing makes the template one that learners can choose; a template without tasks is not published.</summary>
    Private Sub btn公開_Click(sender As Object, e As EventArgs) Handles btn公開.Click
        Dim t = 選択テンプレート
        If t Is Nothing Then MsgBox("テンプレートを選択してください") : Exit Sub
        ' Only publishing needs at least one task. For example, an unpublished template with no
        ' tasks gets the message, while a published one can always be withdrawn.
        If Not t.公開済.GetValueOrDefault AndAlso Not タスクテンプレートc.Any(Function(x) x.学習計画テンプレートID.GetValueOrDefault = t.学習計画テンプレートID) Then MsgBox("タスクがありません") : Exit Sub
        t.公開済 = Not t.公開済.GetValueOrDefault
        ' Casting Nothing to Date? makes If yield a nullable value; a bare Nothing would become
        ' Date's default value instead of clearing 公開日.
        t.公開日 = If(t.公開済, Now, CType(Nothing, Date?))
        ServiceClientRun.再試行(Function(sc)
               sc.RunSub1(Of psService.学習計画テンプレート)(AddressOf psApp.Service.Update学習計画テンプレート, t, "学習計画テンプレートを更新しています")
               Return True
           End Function)
        テンプレートバインド(t.学習計画テンプレートID)
    End Sub

    ''' <summary>A task: one of the course's subjects (ps選択) and its due date (ps日付選択).</summary>
    Private Sub btnタスク追加_Click(sender As Object, e As EventArgs) Handles btnタスク追加.Click
        Dim t = 選択テンプレート
        If t Is Nothing Then MsgBox("テンプレートを選択してください") : Exit Sub
        Dim 科目ID As String
        Using dlg As New ps選択
            dlg.Text = "科目の選択"
            dlg.lblMsg.Text = "タスクの科目を選択してください"
            dlg.ck後で登録する.Visible = False
            dlg.lv選択.MultiSelect = False
            dlg.lv選択.Columns.Add("科目ID", 70)
            dlg.lv選択.Columns.Add("科目名", 250)
            For Each id In m_科目ID
                dlg.lv選択.Items.Add(New ListViewItem({id, If(Dalrorio.科目マスターc.FindBy科目ID(id)?.科目名, id)}))
            Next
            ' Cancelling or closing without a selection adds nothing.
            If dlg.ShowDialog <> DialogResult.OK OrElse dlg.lv選択.SelectedItems.Count = 0 Then Exit Sub
            科目ID = dlg.lv選択.SelectedItems(0).Text
        End Using
        Dim 期日 As Date
        Using dlg As New ps日付選択
            If dlg.ShowDialog <> DialogResult.OK Then Exit Sub
            期日 = dlg.MonthCalendar1.SelectionStart.Date
        End Using
        Dim k As New psService.学習計画タスクテンプレート With {.学習計画テンプレートID = t.学習計画テンプレートID, .科目ID = 科目ID, .期日 = 期日}
        ' The returned tasks carry their new IDs, which the hidden column and deletion need.
        Dim r = ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of psService.学習計画タスクテンプレート(), psService.学習計画タスクテンプレート())(AddressOf psApp.Service.AddRange学習計画タスクテンプレート, {k}, "タスクを登録しています"))
        タスクテンプレートc = タスクテンプレートc.Concat(r).ToArray
        タスクバインド()
    End Sub

    Private Sub btnタスク削除_Click(sender As Object, e As EventArgs) Handles btnタスク削除.Click
        If lvタスク.SelectedItems.Count = 0 Then MsgBox("タスクを選択してください") : Exit Sub
        ' The IDs are parsed from the hidden first column of each selected row.
        Dim ids = lvタスク.SelectedItems.Cast(Of ListViewItem).Select(Function(x) CInt(x.Text)).ToArray
        ServiceClientRun.再試行(Function(sc)
               sc.RunSub1(Of Integer())(AddressOf psApp.Service.DeleteRange学習計画タスクテンプレート, ids, "タスクを削除しています")
               Return True
           End Function)
        タスクテンプレートc = タスクテンプレートc.Where(Function(x) Not ids.Contains(x.学習計画タスクテンプレートID)).ToArray
        タスクバインド()
    End Sub

End Class
