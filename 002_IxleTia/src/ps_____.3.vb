' Handles the administrator and course-settings parts of the form: assigning courses to selected
' administrators, removing those assignments, resetting administrator passwords and mail
' addresses, loading and editing an administrator roster CSV, and exporting the administrator
' list. Every service write sends its items in batches of 50 through ServiceClientRunUnits, and a
' unit is retried when ServiceClientRunException is caught. Other exceptions are rethrown. After a
' write, the cached コース管理者c is reloaded for the current school where assignments changed, and the
' list views are rebound from the shared caches. Course settings build the list sorters once, fill
' the course list for the current school, and then attach handlers.
Imports IxleTia.CommonCode
Imports System.IO
Imports Ionic.Zip
Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting
Imports IxleTia.psService

Partial Public Class ps運用ツール
    Inherits System.Windows.Forms.Form

#Region "管理者"

#Region "クリック"
    ''' <summary>
    ''' Replaces the course assignments of every selected administrator with the courses picked in a
    ''' ps選択 dialog. If OK is pressed with no course selected, the administrator's existing
    ''' assignments are deleted and none are added.
    ''' </summary>
    Private Sub menuコースを登録a_Click(sender As System.Object, e As System.EventArgs) Handles menuコースを登録a.Click
        If lv管理者a.SelectedItems.Count = 0 Then MsgBox(GetResourceString("r161119155730609", "IxleTia.LocalizeResourceString")) : Exit Sub
        Dim Form1 As New ps選択
        Form1.Text = GetResourceString("r170131082750836", "IxleTia.LocalizeResourceString")
        Form1.lblMsg.Text = GetResourceString("r161119164530883", "IxleTia.LocalizeResourceString") & vbNewLine & "（" & GetResourceString("r161119164512101", "IxleTia.LocalizeResourceString") & "）"
        Form1.ck後で登録する.Visible = False
        Form1.lv選択.Columns.Clear()

        ' The comparer is stored in the form's own field and handed to the dialog's list: column 0
        ' sorts as integers (course ID) and column 1 as strings (course name).
        lv選択ItemSorter = New ListViewItemComparer(0, SortOrder.Ascending, ListViewItemComparer.ComparerMode.Integer)
        lv選択ItemSorter.ColumnModes = New ListViewItemComparer.ComparerMode() {ListViewItemComparer.ComparerMode.Integer, ListViewItemComparer.ComparerMode.String}
        Form1.lv選択.ListViewItemSorter = lv選択ItemSorter
        ' Width 0 hides the ID column; the ID is still read back from each selected item's Text
        ' when building assignments.
        Form1.lv選択.Columns.Add(GetResourceString("r161116105643723", "IxleTia.LocalizeResourceString"), 0, HorizontalAlignment.Left)
        Form1.lv選択.Columns.Add(GetResourceString("r161119164632730", "IxleTia.LocalizeResourceString"), 175, HorizontalAlignment.Left)

        ' Lists every cached course, not only those of the current school.
        For Each row As psService.コース In psApp.コースc
            Dim lvItem As New ListViewItem(row.コースID)
            lvItem.UseItemStyleForSubItems = True
            Dim lvSubItem As New ListViewItem.ListViewSubItem(lvItem, row.コース名)
            lvItem.SubItems.Add(lvSubItem)
            Form1.lv選択.Items.Add(lvItem)
        Next

        ' Deletions and additions are gathered in memory first, so nothing is sent to the service
        ' unless the dialog returns OK.
        If Form1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim delコース管理者ID As New List(Of Integer)
            Dim addコース管理者 As New List(Of psService.コース管理者)
            For Each aitem As ListViewItem In lv管理者a.SelectedItems
                Dim c As psService.コース管理者
                ' Collects all existing assignment IDs of this administrator, whichever course
                ' they belong to, so they are removed before the new set is added.
                delコース管理者ID.AddRange(コース管理者c.Where(Function(x) x.管理者ID = aitem.Text).Select(Function(x) x.コース管理者ID).ToArray)
                For Each bitem As ListViewItem In Form1.lv選択.SelectedItems
                    c = New psService.コース管理者
                    c.管理者ID = aitem.Text
                    c.コースID = bitem.Text
                    addコース管理者.Add(c)
                Next
            Next

            ' Sends the deletions in units of 50 IDs; with 120 IDs, Units has 3 entries (50, 50,
            ' 20), and p walks 0 to 2.
            Dim delコース管理者aClient As New ServiceClientRunUnits(Of Integer)(delコース管理者ID.ToArray, 50)
            For p As Integer = 0 To delコース管理者aClient.Units.Length - 1
                ' A caught ServiceClientRunException falls through to Loop, so the same unit p is
                ' sent again; Exit Do runs only after RunUnits returns.
                Do : Try
                        delコース管理者aClient.RunUnits(AddressOf psApp.Service.DeleteCourseAdministrators, p, GetResourceString("r161120054703795", "IxleTia.LocalizeResourceString")) : Exit Do
                    Catch ex As ServiceClientRunException
                    Catch ex As Exception
                        Throw ex
                    End Try : Loop
            Next
            ' Additions run only after all deletion units have finished, using the same batching
            ' and retry pattern.
            Dim addコース管理者aClient As New ServiceClientRunUnits(Of psService.コース管理者)(addコース管理者.ToArray, 50)
            For p As Integer = 0 To addコース管理者aClient.Units.Length - 1
                Do : Try
                        addコース管理者aClient.RunUnits(AddressOf psApp.Service.AddCourseAdministrators, p, GetResourceString("r161120054703795", "IxleTia.LocalizeResourceString")) : Exit Do
                    Catch ex As ServiceClientRunException
                    Catch ex As Exception
                        Throw ex
                    End Try : Loop
            Next

            ' Reloads the whole assignment cache for the current school so the rebinding below
            ' shows what the service now holds.
            Dim c1 As New ServiceClientRun
            Do : Try
                    コース管理者c = c1.RunFunc1(Of String, psService.コース管理者())(AddressOf psApp.Service.GetCourseAdministratorsBySchoolID, psApp.スクール.スクールID, GetResourceString("r161120054718465", "IxleTia.LocalizeResourceString") & "：" & GetResourceString("r161119164632730", "IxleTia.LocalizeResourceString")) : Exit Do
                Catch ex As ServiceClientRunException
                Catch ex As Exception
                    Throw ex
                End Try : Loop
            ' The administrator list is rebound first, then the assignment list, both from the
            ' refreshed cache.
            lv管理者a_データバインド()
            lvコース管理者a_データバインド()
        End If
    End Sub

    ''' <summary>
    ''' Removes every assignment between the selected administrators and any cached course after an
    ''' OK/Cancel confirmation.
    ''' </summary>
    Private Sub menuコースを取消a_Click(sender As System.Object, e As System.EventArgs) Handles menuコースを取消a.Click
        If lv管理者a.SelectedItems.Count = 0 Then MsgBox(GetResourceString("r161119155730609", "IxleTia.LocalizeResourceString")) : Exit Sub

        If MsgBox(GetResourceString("r180410120550159", "IxleTia.LocalizeResourceString"), vbOKCancel) <> MsgBoxResult.Ok Then Exit Sub

        '削除対象を検出
        Dim deleteコース管理者ID As New List(Of Integer)
        ' Checks each selected administrator against each course in psApp.コースc; only pairs present
        ' in コース管理者c produce an ID.
        For Each Aitem As ListViewItem In lv管理者a.SelectedItems
            For Each Bcourse As psService.コース In psApp.コースc
                ' FirstOrDefault takes at most one assignment row per administrator and course
                ' pair.
                Dim c管理者権限 As psService.コース管理者 = コース管理者c.Where(Function(x) x.管理者ID = Aitem.Text AndAlso x.コースID = Bcourse.コースID).FirstOrDefault
                If c管理者権限 IsNot Nothing Then deleteコース管理者ID.Add(c管理者権限.コース管理者ID)
            Next
        Next

        ' Deletes in units of 50, retrying a unit whenever ServiceClientRunException is caught; an
        ' empty ID list is still passed to the same batching call.
        Dim deleteコース管理者aClient As New ServiceClientRunUnits(Of Integer)(deleteコース管理者ID.ToArray, 50)
        For p As Integer = 0 To deleteコース管理者aClient.Units.Length - 1
            Do : Try
                    deleteコース管理者aClient.RunUnits(AddressOf psApp.Service.DeleteCourseAdministrators, p, GetResourceString("r161119164803908", "IxleTia.LocalizeResourceString")) : Exit Do
                Catch ex As ServiceClientRunException
                Catch ex As Exception
                    Throw ex
                End Try : Loop
        Next
        ' Refetches assignments by school ID before rebinding, so the lists reflect the deletions.
        Dim c1 As New ServiceClientRun
        Do : Try
                コース管理者c = c1.RunFunc1(Of String, psService.コース管理者())(AddressOf psApp.Service.GetCourseAdministratorsBySchoolID, psApp.スクール.スクールID, GetResourceString("r161120054718465", "IxleTia.LocalizeResourceString") & "：" & GetResourceString("r161119164632730", "IxleTia.LocalizeResourceString")) : Exit Do
            Catch ex As ServiceClientRunException
            Catch ex As Exception
                Throw ex
            End Try : Loop

        lv管理者a_データバインド()
        lvコース管理者a_データバインド()
    End Sub

    ''' <summary>
    ''' Sorts the assignment list by the clicked column, using the column modes set up by the
    ''' comparer.
    ''' </summary>
    Private Sub lvコース管理者右a_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvコース管理者a.ColumnClick
        ' クリックされた列番号をListViewItemSorterに渡す
        lvコース管理者aItemSorter.Column = e.Column
        ' リストをソートする
        lvコース管理者a.Sort()
    End Sub

    Private Sub btnツールa_Click(sender As System.Object, e As System.EventArgs) Handles btnツールa.Click
        ' The menu is offset upward by its own height so it opens above the button.
        Contextツールa.Show(btnツールa, New Point(0, -Contextツールa.Height))
        ' Height is read again here, after the first Show, so this call positions the menu using
        ' the height measured by then.
        Contextツールa.Show(btnツールa, New Point(0, -Contextツールa.Height))
    End Sub

    ''' <summary>
    ''' Resets passwords of the selected administrators after an OK/Cancel confirmation; each item's
    ''' Text is taken as the administrator ID.
    ''' </summary>
    Private Sub menuパスワードをリセットa_Click(sender As System.Object, e As System.EventArgs) Handles menuパスワードをリセットa.Click
        If lv管理者a.SelectedItems.Count = 0 Then MsgBox(GetResourceString("r161119155730609", "IxleTia.LocalizeResourceString")) : Exit Sub
        If MsgBox(GetResourceString("r161119164924835", "IxleTia.LocalizeResourceString"), vbOKCancel) <> MsgBoxResult.Ok Then Exit Sub

        Dim 管理者ID As New List(Of Integer)
        For Each item As ListViewItem In lv管理者a.SelectedItems
            管理者ID.Add(item.Text)
        Next
        管理者パスワードリセット(管理者ID.ToArray)
    End Sub

    ''' <summary>
    ''' Sets the password of each listed administrator to an empty string in the cached objects and
    ''' sends the changed objects to UpdateAdministrators in units of 50.
    ''' </summary>
    Private Sub 管理者パスワードリセット(ByVal 管理者ID() As Integer)
        Dim 管理者c As New List(Of psService.管理者)()
        For Each id As Integer In 管理者ID
            ' The local list shadows the shared field of the same name, so the cache is reached
            ' through the class name.
            Dim Narero管理者 As psService.管理者 = ps運用ツール.管理者c.Where(Function(x) x.管理者ID = id).FirstOrDefault
            ' The cached object is changed in place; an ID missing from the cache leaves
            ' FirstOrDefault returning Nothing, and this assignment then throws.
            Narero管理者.管理者パスワード = ""
            管理者c.Add(Narero管理者)
        Next
        ' The retry loop repeats a unit whenever ServiceClientRunException is caught, as in the
        ' course handlers.
        Dim aClient As New ServiceClientRunUnits(Of psService.管理者)(管理者c.ToArray, 50)
        For p As Integer = 0 To aClient.Units.Length - 1
            Do : Try
                    aClient.RunUnits(AddressOf psApp.Service.UpdateAdministrators, p, "パスワードをリセットしています") : Exit Do
                Catch ex As ServiceClientRunException
                Catch ex As Exception
                    Throw ex
                End Try : Loop
        Next
        ' Only the administrator list is rebound; the cache is not refetched from the service
        ' here.
        lv管理者a_データバインド()
    End Sub

    Private Sub menuメールアドレスをリセットa_Click(sender As System.Object, e As System.EventArgs) Handles menuメールアドレスをリセットa.Click
        If lv管理者a.SelectedItems.Count = 0 Then MsgBox(GetResourceString("r161119155730609", "IxleTia.LocalizeResourceString")) : Exit Sub
        If MsgBox(GetResourceString("r161119165006664", "IxleTia.LocalizeResourceString"), vbOKCancel) <> MsgBoxResult.Ok Then Exit Sub

        Dim 管理者ID As New List(Of Integer)
        For Each item As ListViewItem In lv管理者a.SelectedItems
            管理者ID.Add(item.Text)
        Next
        管理者メールアドレスリセット(管理者ID.ToArray)
    End Sub

    ''' <summary>
    ''' Works like the password reset, but sets both mail address fields to empty strings before
    ''' UpdateAdministrators is called.
    ''' </summary>
    Private Sub 管理者メールアドレスリセット(ByVal 管理者ID() As Integer)
        Dim 管理者c As New List(Of psService.管理者)()
        For Each id As Integer In 管理者ID
            ' Looks up the shared cache through the class name because the local list has the same
            ' name.
            Dim Narero管理者 As psService.管理者 = ps運用ツール.管理者c.Where(Function(x) x.管理者ID = id).FirstOrDefault
            Narero管理者.管理者メールアドレス1 = ""
            Narero管理者.管理者メールアドレス2 = ""
            管理者c.Add(Narero管理者)
        Next
        ' Sends the modified administrators in units of 50, retrying a unit when
        ' ServiceClientRunException is caught.
        Dim aClient As New ServiceClientRunUnits(Of psService.管理者)(管理者c.ToArray, 50)
        For p As Integer = 0 To aClient.Units.Length - 1
            Do : Try
                    aClient.RunUnits(AddressOf psApp.Service.UpdateAdministrators, p, GetResourceString("r161119165036236", "IxleTia.LocalizeResourceString")) : Exit Do
                Catch ex As ServiceClientRunException
                Catch ex As Exception
                    Throw ex
                End Try : Loop
        Next
        lv管理者a_データバインド()
    End Sub
#End Region

#End Region

#Region "管理者名簿"
    ''' <summary>
    ''' Maps an administrator type code to display text: 0 and 1 share one base label with different
    ''' bracketed suffixes, 2 has its own label.
    ''' </summary>
    Private Function GetAdminType(ByVal type As Integer?) As String
        ' A Nothing value matches no Case and falls to Case Else, giving an empty string, as does
        ' any other number.
        Select Case type
            Case 0 : Return GetResourceString("r161119153055742", "IxleTia.LocalizeResourceString") & "（" & GetResourceString("r161119153432034", "IxleTia.LocalizeResourceString") & "）"
            Case 1 : Return GetResourceString("r161119153055742", "IxleTia.LocalizeResourceString") & "（" & GetResourceString("r161119153443751", "IxleTia.LocalizeResourceString") & "）"
            Case 2 : Return GetResourceString("r161114012432659", "IxleTia.LocalizeResourceString")
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' Explains the roster CSV layout with three sample rows before asking for the file; Cancel on
    ''' the message skips the file dialog.
    ''' </summary>
    Private Sub btn管理者名簿_Click(sender As System.Object, e As System.EventArgs) Handles btn管理者名簿.Click
        Dim display As String = GetResourceString("r161119170214176", "IxleTia.LocalizeResourceString") & vbNewLine & _
        GetResourceString("r161119161732135", "IxleTia.LocalizeResourceString") & vbNewLine & _
        "（" & GetResourceString("r161119161818157", "IxleTia.LocalizeResourceString") & "）" & vbNewLine & _
        "0001," & GetResourceString("r161119161955861", "IxleTia.LocalizeResourceString") & vbNewLine & _
        "0002," & GetResourceString("r161119162010895", "IxleTia.LocalizeResourceString") & vbNewLine & _
        "0003," & GetResourceString("r161119162023368", "IxleTia.LocalizeResourceString")
        If MsgBox(display, vbOKCancel) = MsgBoxResult.Ok Then
            Dim dialog As New OpenFileDialog()
            dialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            dialog.Filter = GetResourceString("r161119162138681", "IxleTia.LocalizeResourceString") & "(*.CSV;*.csv)|*.CSV;*.csv|" & GetResourceString("r161116110224828", "IxleTia.LocalizeResourceString") & "(*.*)|*.*"
            dialog.FilterIndex = 1
            dialog.Title = GetResourceString("r161119170623812", "IxleTia.LocalizeResourceString")
            dialog.RestoreDirectory = True
            dialog.CheckFileExists = True
            dialog.CheckPathExists = True
            If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The chosen path is kept under the 管理者名簿パス key, which the roster loading and
                ' editing code read back.
                Dalrorio.SetRegistry(サブキー区分.CurrentUser_Dalrorio, "管理者名簿パス", dialog.FileName)
                管理者名簿をバインド()
                lv管理者a_データバインド()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the roster from the stored path into psApp.管理者名簿 and shows either the path or a status
    ''' message in the label.
    ''' </summary>
    Private Sub 管理者名簿をバインド()
        ' Cleared first, so a missing file or a failed parse leaves the roster as Nothing rather
        ' than the previous content.
        psApp.管理者名簿 = Nothing
        If File.Exists(Dalrorio.GetRegistry(サブキー区分.CurrentUser_Dalrorio, "管理者名簿パス", "")) Then
            lbl管理者名簿パス.Text = Dalrorio.GetRegistry(サブキー区分.CurrentUser_Dalrorio, "管理者名簿パス", "")
            psApp.管理者名簿 = CSVToList_エンコード取得(Dalrorio.GetRegistry(サブキー区分.CurrentUser_Dalrorio, "管理者名簿パス", ""))
            ' When the CSV parse returns Nothing, the label is switched from the path to a
            ' message.
            If psApp.管理者名簿 Is Nothing Then
                lbl管理者名簿パス.Text = GetResourceString("r161119170802614", "IxleTia.LocalizeResourceString")
            End If
        Else
            lbl管理者名簿パス.Text = GetResourceString("r161119170812146", "IxleTia.LocalizeResourceString")
        End If
    End Sub

    ''' <summary>
    ''' Opens the roster file as text in ps名簿 and, on OK, writes the edited text back to the same
    ''' path and reloads it.
    ''' </summary>
    Private Sub btn管理者名簿編集_Click(sender As System.Object, e As System.EventArgs) Handles btn管理者名簿編集.Click
        If psApp.管理者名簿 Is Nothing Then MsgBox(GetResourceString("r161119170844341", "IxleTia.LocalizeResourceString")) : Exit Sub
        Dim Form1 As New ps名簿
        Form1.Text = GetResourceString("r161119170858644", "IxleTia.LocalizeResourceString")
        ' Requires a loaded roster; the file itself is read again here, not taken from
        ' psApp.管理者名簿.
        Form1.txt名簿.Text = CommonCode.テキストファイルを読み込み(Dalrorio.GetRegistry(サブキー区分.CurrentUser_Dalrorio, "管理者名簿パス", ""), True)
        If Form1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The reload after writing runs the parse again, so an edit that fails to parse leaves
            ' psApp.管理者名簿 as Nothing.
            CommonCode.テキストファイルに書き込み(Form1.txt名簿.Text, Dalrorio.GetRegistry(サブキー区分.CurrentUser_Dalrorio, "管理者名簿パス", ""))
            管理者名簿をバインド()
            lv管理者a_データバインド()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Exports the rows of the administrator list view to a CSV file chosen in a save dialog.
    ''' </summary>
    Private Sub menu管理者情報をダウンロード_Click(sender As System.Object, e As System.EventArgs) Handles menu管理者情報をダウンロード.Click
        Dim Form1 As New SaveFileDialog
        Dim GomiFileName As String = "AdminInfo.csv"
        Form1.FileName = GomiFileName
        Form1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        Form1.Filter = GetResourceString("r161119162138681", "IxleTia.LocalizeResourceString") & "(*.csv)|*.csv|" & GetResourceString("r161116110224828", "IxleTia.LocalizeResourceString") & "(*.*)|*.*"
        Form1.FilterIndex = 1
        Form1.Title = GetResourceString("r161119171208853", "IxleTia.LocalizeResourceString")
        Form1.RestoreDirectory = True
        Form1.OverwritePrompt = True
        Form1.CheckPathExists = True
        ' The stored value is looked up under the default file name as key; when it is non-empty,
        ' its folder replaces the Personal folder as the starting directory.
        Dim str As String = Dalrorio.GetRegistry(サブキー区分.CurrentUser_Dalrorio, GomiFileName, "")
        If str <> "" Then Form1.InitialDirectory = System.IO.Path.GetDirectoryName(str)
        Form1.FileName = GomiFileName
        If Form1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Writes what the list view currently shows, so the export follows the last binding
            ' rather than a fresh service call.
            CommonCode.ExportCSVFromListViewItems(lv管理者a, Form1.FileName, Nothing, Nothing, True, Nothing)
            MsgBox(GetResourceString("r161119171449464", "IxleTia.LocalizeResourceString"))
        End If
    End Sub

#Region "コース設定"

    ''' <summary>
    ''' Builds the sorters and binds the course, automatic-lock, exam and user parts of the
    ''' course-settings view.
    ''' </summary>
    Private Sub コース設定_ビルド()
        lvコース管理者a_ビルド()
        lvコースc_ビルド()
        lvコースc_データバインド()
        自動ロック_バインド()
        lv試験ビルド()
        lv利用者c_ビルド()

        ' The handlers are attached after 自動ロック_バインド, so values set while binding do not run them;
        ' each call adds them again, so a second call would run them twice per event.
        AddHandler ck自動ロック.CheckedChanged, AddressOf ck自動ロック_CheckedChanged
        AddHandler cmb自動ロック時間.SelectedIndexChanged, AddressOf cmb自動ロック時間_SelectedIndexChanged
    End Sub

#Region "目標正答確率"

    ''' <summary>
    ''' Enables the target-probability slider and its three labels only while the checkbox is
    ''' checked.
    ''' </summary>
    Private Sub ck目標正答確率を指定する_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ck目標正答確率を指定する.CheckedChanged
        TrackBar目標正答確率指定値.Enabled = ck目標正答確率を指定する.Checked
        lbl目標正答確率指定値.Enabled = ck目標正答確率を指定する.Checked
        lbl正答確率低い.Enabled = ck目標正答確率を指定する.Checked
        lbl正答確率高い.Enabled = ck目標正答確率を指定する.Checked
    End Sub

    Private Sub TrackBar目標正答確率指定値_ValueChanged(sender As System.Object, e As System.EventArgs) Handles TrackBar目標正答確率指定値.ValueChanged
        ' Snaps the slider to steps of 5; setting Value here raises ValueChanged again, and that
        ' second pass shows the already-snapped value.
        TrackBar目標正答確率指定値.Value = CommonCode.数値を刻む(TrackBar目標正答確率指定値.Value, 5)
        lbl目標正答確率指定値.Text = TrackBar目標正答確率指定値.Value & "%"
    End Sub

#End Region

#Region "コース"

    ''' <summary>
    ''' Column 0 (course ID) sorts as integers, so 10 follows 9, and column 1 (course name) sorts as
    ''' strings.
    ''' </summary>
    Private Sub lvコースc_ビルド()
        lvコースItemSorter = New ListViewItemComparer(0, SortOrder.Ascending, ListViewItemComparer.ComparerMode.Integer)
        lvコースItemSorter.ColumnModes = New ListViewItemComparer.ComparerMode() {ListViewItemComparer.ComparerMode.Integer, ListViewItemComparer.ComparerMode.String}
        lvコースc.ListViewItemSorter = lvコースItemSorter
    End Sub

    ''' <summary>
    ''' Refills the course list with the current school's courses, then refreshes the course details
    ''' and the exam list.
    ''' </summary>
    Private Sub lvコースc_データバインド()
        lvコースc.Items.Clear()
        ' Only courses whose school ID equals psApp.スクールID are shown, unlike the assignment
        ' dialog, which lists all cached courses.
        For Each row As psService.コース In psApp.コースc.Where(Function(x) x.スクールID = psApp.スクールID)
            Dim lvItem As New ListViewItem(row.コースID)
            lvItem.UseItemStyleForSubItems = True
            Dim lvSubItem As New ListViewItem.ListViewSubItem(lvItem, row.コース名)
            lvItem.SubItems.Add(lvSubItem)
            lvコースc.Items.Add(lvItem)
        Next
        コース詳細_データバインド()
        ' The exam list is rebound after the course list and details, so it sees the refreshed
        ' items.
        lv試験バインド()
    End Sub
#End Region

#End Region

End Class
