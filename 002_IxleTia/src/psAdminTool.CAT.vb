' ps管理ツール: the CAT tools for the courses (the CAT subject 50001's logs of their users): the analysis
' tools, the learning records and surveys of the logs, the CAT ranking, deletion and the CSV outputs.
Partial Public Class ps管理ツール

    ''' <summary>
    ''' The subject ID used to fetch the logs and passed to each analysis tool, so changing it
    ''' changes which logs every CAT tool here sees.
    ''' </summary>
    Private Const CAT科目ID As String = "50001"

    ''' <summary>The courses' CAT logs, fetched when a CAT tool needs them.</summary>
    Private Function CATログc() As psService.CATログ()
        ' Each call runs one retried service call per course in CurrentCourseIDc_Multiple and
        ' joins the results in course order, so every menu click fetches the logs again rather
        ' than reusing earlier results.
        Return CurrentCourseIDc_Multiple.SelectMany(Function(id) ServiceClientRun.再試行(Function(sc) sc.RunFunc2(Of Integer, String(), psService.CATログ())(AddressOf psApp.Service.GetCATログByコースID_科目ID, id, {CAT科目ID}, "CATログを取得しています"))).ToArray
    End Function

    ''' <summary>
    ''' Gives an empty string for a user ID with no known user, so list rows and the deletion dialog
    ''' show a blank instead of failing.
    ''' </summary>
    Private Function CATログの利用者(ByVal log As psService.CATログ) As String
        Dim u = 利用者(log.利用者ID)
        Return If(u Is Nothing, "", u.利用者ログインID & " " & u.利用者名)
    End Function

    Private Sub btnCATツール_Click(sender As Object, e As EventArgs) Handles btnCATツール.Click
        ' The staff-only item's visibility is set each time, just before the menu opens.
        menuCATツール_スタッフ.Visible = Dalrorio.スタッフ専用
        ' The negative height places the menu above the button, with its bottom edge on the
        ' button's top.
        contextCATツール.Show(btnCATツール, New Point(0, -contextCATツール.Height))
    End Sub

#Region "分析ツール"
    Private Function CATのコース() As Dictionary(Of Integer, String)
        ' Maps each course ID to its name, which is Nothing when psApp.コースc is Nothing or has no
        ' such course; ToDictionary throws if the same ID appears twice.
        Return CurrentCourseIDc_Multiple.ToDictionary(Function(id) id, Function(id) psApp.コースc?.FirstOrDefault(Function(x) x.コースID = id)?.コース名)
    End Function

    Private Function CATのスクール() As Dictionary(Of String, String)
        ' A single entry for the current school; its name is Nothing when psApp.スクール is Nothing.
        Return New Dictionary(Of String, String) From {{psApp.スクールID, psApp.スクール?.スクール名}}
    End Function

    ''' <summary>The analysis tools open as from the start menu, for the tool's courses (Invoker 管理ツール).</summary>
    Private Sub menuCAT可視化ツール_Click(sender As Object, e As EventArgs) Handles menuCAT可視化ツール.Click
        Dim ログ表示方法 = CATManager.Getログ表示方法区分()
        ' 表示しない opens no tool at all; the other two analysis menus make the same check.
        If ログ表示方法 = CATManager.ログ表示方法区分.表示しない Then Exit Sub
        Using f As New CAT可視化ツール(CATManager.Invoker区分.管理ツール, ログ表示方法, CAT科目ID, CATのコース, CATのスクール, Nothing, Nothing)
            f.ShowDialog()
        End Using
    End Sub

    Private Sub menuCATサマリーツール_Click(sender As Object, e As EventArgs) Handles menuCATサマリーツール.Click
        Dim ログ表示方法 = CATManager.Getログ表示方法区分()
        If ログ表示方法 = CATManager.ログ表示方法区分.表示しない Then Exit Sub
        ' Unlike the other two tools, the summary tool gets only the school dictionary and no
        ' course dictionary.
        Using f As New CATサマリーツール(CATManager.Invoker区分.管理ツール, ログ表示方法, CAT科目ID, CATのスクール, Nothing)
            f.ShowDialog()
        End Using
    End Sub

    Private Sub menuCATログ分析ツール_Click(sender As Object, e As EventArgs) Handles menuCATログ分析ツール.Click
        Dim ログ表示方法 = CATManager.Getログ表示方法区分()
        If ログ表示方法 = CATManager.ログ表示方法区分.表示しない Then Exit Sub
        Using f As New CATログ分析ツール(CATManager.Invoker区分.管理ツール, ログ表示方法, CAT科目ID, CATのコース, CATのスクール, Nothing, Nothing)
            f.ShowDialog()
        End Using
    End Sub
#End Region

#Region "一覧"
    ''' <summary>Rows shown as CATツールフォーム shows them (one column per property).</summary>
    Private Class CAT一覧(Of T)
        Inherits CATツールフォーム
        ''' <summary>
        ''' Held until OnLoad so the base form's load runs before the rows are shown.
        ''' </summary>
        Private ReadOnly m_行 As T()
        Public Sub New(ByVal タイトル As String, ByVal 行() As T)
            MyBase.New(タイトル)
            m_行 = 行
        End Sub
        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            一覧に表示(m_行)
        End Sub
    End Class

    Private Shared Sub CAT一覧を表示(Of T)(ByVal タイトル As String, ByVal 行 As IEnumerable(Of T))
        ' ToArray runs the query once, before the dialog opens, so a lazy query is evaluated here
        ' and not again while the list is displayed.
        Using f As New CAT一覧(Of T)(タイトル, 行.ToArray)
            f.ShowDialog()
        End Using
    End Sub

    ''' <summary>The learning records each CAT log carries (CATLearningRecords).</summary>
    Private Function CAT学習記録(ByVal logs As psService.CATログ()) As CATLearningRecord()
        ' Logs with a null or empty CATLearningRecords are skipped; each other log holds a
        ' serialized array, and the arrays are flattened, so logs with 3 and 2 records give 5
        ' rows.
        Return logs.Where(Function(x) Not String.IsNullOrEmpty(x.CATLearningRecords)).
            SelectMany(Function(x) CommonCode.DataContract非シリアル化FromString(Of CATLearningRecord())(x.CATLearningRecords)).ToArray
    End Function

    Private Function CATアンケート(ByVal logs As psService.CATログ()) As psService.アンケート()
        ' One identifier per log, so a user with several logs appears several times; all
        ' identifiers go to the service in a single call.
        Dim ids = logs.Select(Function(x) psService.利用者識別子.Get利用者識別子FromCATログ(x)).ToArray
        Return ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of psService.利用者識別子(), psService.アンケート())(AddressOf psApp.Service.GetRangeアンケートForCATログ分析2, ids, "アンケートを取得しています"))
    End Function

    Private Sub menuCATツール_学習記録_Click(sender As Object, e As EventArgs) Handles menuCATツール_学習記録.Click
        CAT一覧を表示("CAT学習記録", CAT学習記録(CATログc))
    End Sub

    Private Sub menuCATツール_アンケート_Click(sender As Object, e As EventArgs) Handles menuCATツール_アンケート.Click
        ' The anonymous type shows the user's name in place of the ID, or a blank when the user is
        ' unknown.
        CAT一覧を表示("CATアンケート", CATアンケート(CATログc).Select(Function(x) New With {x.アンケートID, x.アンケート区分, .利用者 = If(利用者(x.利用者ID)?.利用者名, ""), x.アンケートデータ}))
    End Sub

    ''' <summary>Staff only: the logs with every field.</summary>
    Private Sub menuCATツール_スタッフ_Click(sender As Object, e As EventArgs) Handles menuCATツール_スタッフ.Click
        ' The whole CATログ objects are passed, so each of their properties becomes a column.
        CAT一覧を表示("CATログ（スタッフ）", CATログc)
    End Sub

    ''' <summary>The logs chosen in ps選択 are marked deleted (DeleteRangeCATログ).</summary>
    Private Sub menuCATツール_削除_Click(sender As Object, e As EventArgs) Handles menuCATツール_削除.Click
        Dim logs = CATログc()
        ' Checked before the dialog is built, so an empty course never shows an empty chooser.
        If logs.Length = 0 Then MsgBox("CATログがありません") : Exit Sub
        Dim ids As Integer()
        Using dlg As New ps選択
            dlg.Text = "CATログの削除"
            dlg.lblMsg.Text = "削除するCATログを選択してください" & vbCrLf & "（[Shift]で範囲選択、[Ctrl]で複数選択できます）"
            dlg.ck後で登録する.Visible = False
            ' The first column must stay CATログID, because the selected IDs are parsed back from
            ' each item's Text.
            For Each c In {"CATログID", "利用者", "Office区分", "偏差値", "試験開始時間"}
                dlg.lv選択.Columns.Add(c, 90)
            Next
            For Each l In logs
                ' A missing start time gives Nothing here, not an error.
                dlg.lv選択.Items.Add(行(l.CATログID, CATログの利用者(l), l.Office区分, l.偏差値, l.試験開始時間?.ToLocalTime))
            Next
            ' Cancel, or OK with nothing selected, ends without deleting; Exit Sub inside Using
            ' still disposes the dialog.
            If dlg.ShowDialog <> DialogResult.OK OrElse dlg.lv選択.SelectedItems.Count = 0 Then Exit Sub
            ids = dlg.lv選択.SelectedItems.Cast(Of ListViewItem).Select(Function(x) CInt(x.Text)).ToArray
        End Using
        ' A second confirmation that shows the count, for example "3件のCATログを削除します".
        If MsgBox(ids.Length & "件のCATログを削除します。よろしいですか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        ' All selected IDs go in one call; nothing is refreshed here, and the next CATログc call
        ' fetches again.
        ServiceClientRun.再試行(Sub(sc) sc.RunSub1(Of Integer())(AddressOf psApp.Service.DeleteRangeCATログ, ids, "CATログを削除しています"))
    End Sub

    ''' <summary>Each user's best deviation score in the Office chosen at the bottom (gpOffice区分).</summary>
    Private Sub btnCATランキング_Click(sender As Object, e As EventArgs) Handles btnCATランキング.Click
        ' The checked option button's Name is used as the Office区分 value, so renaming those
        ' controls changes the filter; with none checked, office is Nothing and logs from every
        ' Office are ranked.
        Dim office = {Word, Excel, PowerPoint}.FirstOrDefault(Function(x) x.Checked)?.Name
        ' Keeps each user's highest 偏差値, then sorts users by it; user A with 55.2 and 61.0 and
        ' user B with 58.4 give A (61.0) first and B second.
        Dim 最高 = CATログc.Where(Function(x) office Is Nothing OrElse x.Office区分 = office).GroupBy(Function(x) x.利用者ID).
            Select(Function(g) g.OrderByDescending(Function(x) x.偏差値).First).OrderByDescending(Function(x) x.偏差値).ToArray
        ' The rank is position plus one, so equal scores still get consecutive ranks; a missing
        ' 偏差値 is shown as 0 with two decimals.
        CAT一覧を表示("CATランキング" & If(office Is Nothing, "", " - " & office), 最高.Select(Function(x, i) New With {
            .順位 = i + 1, .利用者 = CATログの利用者(x), x.Office区分, .偏差値 = CommonCode.小数点以下文字列表現(x.偏差値.GetValueOrDefault, 2), .試験開始時間 = x.試験開始時間?.ToLocalTime}))
    End Sub
#End Region

#Region "CSV出力"
    Private Sub 行をCSV出力(ByVal ファイル名 As String, ByVal 列() As String, ByVal 行 As IEnumerable(Of Object()))
        ' A throwaway ListView is filled by CATツール共通.ListViewに表示 and passed to CSV出力, so each CSV
        ' goes through the same filling path as the on-screen lists; Using disposes it afterwards.
        Using lv As New ListView
            CATツール共通.ListViewに表示(lv, 列, 行)
            CSV出力(lv, ファイル名)
        End Using
    End Sub

    ''' <summary>
    ''' Each user is looked up twice per row; an unknown user gives empty login and name cells.
    ''' </summary>
    Private Sub menuCATツール_CSV出力_CATログ_Click(sender As Object, e As EventArgs) Handles menuCATツール_CSV出力_CATログ.Click
        行をCSV出力("CATログ", {"CATログID", "ログインID", "利用者名", "Office区分", "偏差値", "能力", "正答数", "反応項目数", "試験開始時間", "試験実施時間_秒", "試験終了区分"},
                 CATログc.Select(Function(x) New Object() {x.CATログID, 利用者(x.利用者ID)?.利用者ログインID, 利用者(x.利用者ID)?.利用者名, x.Office区分, x.偏差値, x.能力, x.正答数, x.反応項目数, x.試験開始時間?.ToLocalTime, x.試験実施時間_秒, x.試験終了区分}))
    End Sub

    Private Sub menuCATツール_CSV出力_CAT詳細ログ_Click(sender As Object, e As EventArgs) Handles menuCATツール_CSV出力_CAT詳細ログ.Click
        ' The same props array supplies both the header names and the row values, so columns stay
        ' aligned whatever order GetProperties returns.
        Dim props = GetType(CAT詳細ログ).GetProperties
        行をCSV出力("CAT詳細ログ", {"CATログID"}.Concat(props.Select(Function(p) p.Name)).ToArray,
                 CATログc.Where(Function(x) Not String.IsNullOrEmpty(x.CAT詳細ログ)).SelectMany(Function(x) CommonCode.DataContract非シリアル化FromString(Of CAT詳細ログ())(x.CAT詳細ログ).
                     Select(Function(d) {CObj(x.CATログID)}.Concat(props.Select(Function(p) p.GetValue(d))).ToArray)))
    End Sub

    Private Sub menuCATツール_CSV出力_アンケート_Click(sender As Object, e As EventArgs) Handles menuCATツール_CSV出力_アンケート.Click
        行をCSV出力("アンケート", {"アンケートID", "アンケート区分", "ログインID", "利用者名", "アンケートデータ"},
                 CATアンケート(CATログc).Select(Function(x) New Object() {x.アンケートID, x.アンケート区分, 利用者(x.利用者ID)?.利用者ログインID, 利用者(x.利用者ID)?.利用者名, x.アンケートデータ}))
    End Sub

    ''' <summary>The answers: one row per survey, one column per question.</summary>
    Private Sub menuCATツール_CSV出力_アンケート内容_Click(sender As Object, e As EventArgs) Handles menuCATツール_CSV出力_アンケート内容.Click
        ' Empty survey data becomes an empty dictionary, so that survey's row gets blank answers
        ' instead of failing to deserialize.
        Dim 回答 = CATアンケート(CATログc).Select(Function(x) New With {x, .内容 = If(String.IsNullOrEmpty(x.アンケートデータ), New Dictionary(Of String, String),
                                                  CommonCode.DataContract非シリアル化FromString(Of Dictionary(Of String, String))(x.アンケートデータ))}).ToArray
        ' The question columns are every key from every survey, in first-seen order; surveys with
        ' Q1,Q2 and Q2,Q3 give columns Q1,Q2,Q3, and the first survey gets "" for Q3.
        Dim 質問 = 回答.SelectMany(Function(a) a.内容.Keys).Distinct.ToArray
        行をCSV出力("アンケート内容", {"アンケートID", "利用者名"}.Concat(質問).ToArray,
                 回答.Select(Function(a) {CObj(a.x.アンケートID), 利用者(a.x.利用者ID)?.利用者名}.Concat(質問.Select(Function(q) CObj(If(a.内容.ContainsKey(q), a.内容(q), "")))).ToArray))
    End Sub

    Private Sub menuCATツール_CSV出力_学習記録_Click(sender As Object, e As EventArgs) Handles menuCATツール_CSV出力_学習記録.Click
        ' Headers and cells both come from the same props array, one column per CATLearningRecord
        ' property.
        Dim props = GetType(CATLearningRecord).GetProperties
        行をCSV出力("学習記録", props.Select(Function(p) p.Name).ToArray, CAT学習記録(CATログc).Select(Function(r) props.Select(Function(p) p.GetValue(r)).ToArray))
    End Sub
#End Region

End Class
