' This partial form class shows administrators and their course assignments, creates new
' administrators and builds renewal log entries. Selecting an administrator in the list view fills
' the detail fields and the course list. The new-administrator button picks a roster path or a
' manual path depending on the school setting. The roster path and the CSV menu both call
' 管理者アップロード, which checks the rows, drops login IDs that are already known, optionally takes a
' usage licence, and sends additions to the service in batches of 50. The administrators the
' service returns are appended to 管理者c, and their IDs are then used to create course assignments
' in コース管理者c.
Imports System.Text
Partial Public Class ps運用ツール
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the detail controls from the first selected list item. With no selection, the fields
    ''' are cleared, the ID box shows a resource text and the category combo returns to its first
    ''' entry.
    ''' </summary>
    Private Sub 管理者詳細_データバインド()
        If lv管理者a.SelectedItems.Count = 0 Then
            txt管理者IDa.Text = GetResourceString("r161119155730609", "IxleTia.LocalizeResourceString")
            txt管理者名a.Text = ""
            txt管理者ログインIDa.Text = ""
            txt管理者パスワードa.Text = ""
            txt管理者メールアドレス1a.Text = ""
            txt管理者メールアドレス2a.Text = ""
            cmb管理者区分a.SelectedIndex = 0
            txt登録日a.Text = ""
        Else
            ' The list item's text holds the 管理者ID, so it is matched against the cached 管理者c
            ' array.
            Dim admin = (From row In 管理者c Where row.管理者ID = lv管理者a.SelectedItems(0).Text).FirstOrDefault
            ' This pair carries the login ID as Key and the display name as Value.
            Dim ログインID名前 = admin.管理者ログインID名前
            txt管理者IDa.Text = admin.管理者ID
            txt管理者名a.Text = ログインID名前.Value
            txt管理者ログインIDa.Text = ログインID名前.Key
            txt管理者パスワードa.Text = admin.管理者パスワード
            txt管理者メールアドレス1a.Text = admin.管理者メールアドレス1
            txt管理者メールアドレス2a.Text = admin.管理者メールアドレス2
            ' The category number is used directly as the combo index, so the combo items must be
            ' ordered 0, 1, 2 to match the category codes.
            cmb管理者区分a.SelectedIndex = admin.管理者区分
            ' New records get Date.UtcNow, so the parsed date is converted to local time for
            ' display.
            txt登録日a.Text = GetResourceString("r161119155800615", "IxleTia.LocalizeResourceString") + "：" + Date.Parse(admin.登録日).ToLocalTime
            ' The course list reads the same selection, so it is rebound after the details.
            lvコース管理者a_データバインド()
        End If
    End Sub

    ''' <summary>
    ''' Storing the clicked column in the comparer is not enough on its own, because the ListView
    ''' does not re-sort until Sort is called.
    ''' </summary>
    Private Sub lv管理者_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lv管理者a.ColumnClick
        Me.lv管理者ItemSorter.Column = e.Column
        Me.lv管理者a.Sort()
    End Sub

    Private Sub lv管理者_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv管理者a.SelectedIndexChanged
        管理者詳細_データバインド()
    End Sub

    Private Sub btn新規a_Click(sender As Object, e As EventArgs) Handles btn新規a.Click
        ' GetValueOrDefault treats an unset setting as False, which sends it down the path that
        ' registers personal information.
        If psApp.スクール.個人情報を登録しない.GetValueOrDefault = True Then
            管理者同期_個人情報登録しない()
        Else
            新規管理者登録_個人情報登録する()
        End If
    End Sub

    ''' <summary>
    ''' Builds an unsaved default administrator with an empty password. Its name is "管理者" followed
    ''' by today's local date as eight digits, and its registration date is the current UTC time. No
    ''' service call is made.
    ''' </summary>
    Public Shared Function 既定の管理者新規作成(ByVal スクールID As String, ByVal 管理者ログインID As String, ByVal 管理者区分 As Integer?) As psService.管理者
        Dim 管理者 As New psService.管理者
        管理者.スクールID = スクールID
        管理者.登録日 = Date.UtcNow
        管理者.管理者ログインID = 管理者ログインID
        管理者.管理者名 = "管理者" + Format(Now, "yyyyMMdd")
        管理者.管理者区分 = 管理者区分
        管理者.管理者パスワード = ""
        Return 管理者
    End Function

    ''' <summary>
    ''' Roster path: login IDs are hashed before upload, and names are left blank.
    ''' </summary>
    Private Sub 管理者同期_個人情報登録しない()
        管理者名簿をバインド()
        If psApp.管理者名簿 Is Nothing Then
            ' If there is no roster, OK opens the roster screen and this call ends without
            ' uploading. The user has to trigger the upload again afterwards.
            If MsgBox(GetResourceString("r161119160122250", "IxleTia.LocalizeResourceString"), MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                btn管理者名簿_Click(Nothing, Nothing)
                Exit Sub
            Else
                Exit Sub
            End If
        End If
        ' The success message appears only when the upload reports True. Failures have already
        ' shown their own message.
        If 管理者アップロード(psApp.管理者名簿, True) Then
            MsgBox(GetResourceString("r161119160146307", "IxleTia.LocalizeResourceString"))
        End If

    End Sub

    Private Sub menu管理者情報をアップロード_Click(sender As Object, e As EventArgs) Handles menu管理者情報をアップロード.Click
        If psApp.スクール.個人情報を登録しない.GetValueOrDefault = True Then
            ' This path keeps plain login IDs and names, so it is refused for schools that must
            ' not register personal information.
            Throw New Exception(GetResourceString("r161119160809638", "IxleTia.LocalizeResourceString"))
        End If
        ' The format described here must stay in step with the checks in 管理者アップロード: 3 or 4
        ' columns, category 0 to 2, course IDs separated by hyphens.
        Dim strMsg As String = "次のようなCSVファイルを指定してください" + Chr(13) + Chr(10) _
                                    + "見出しなし" + Chr(13) + Chr(10) _
                                    + "1列目：ログインID" + Chr(13) + Chr(10) _
                                    + "2列目：管理者名" + Chr(13) + Chr(10) _
                                    + "3列目：管理者区分※1" + Chr(13) + Chr(10) _
                                    + "4列目：コースID※2" + Chr(13) + Chr(10) _
                                   + Chr(13) + Chr(10) _
                                    + "※1" + Chr(13) + Chr(10) _
                                    + "0：管理者（運用権限あり）" + Chr(13) + Chr(10) _
                                    + "1：管理者（運用権限なし）" + Chr(13) + Chr(10) _
                                    + "2：アシスタント" + Chr(13) + Chr(10) _
                                    + "※2" + Chr(13) + Chr(10) _
                                    + "複数のコースは[-]ハイフン区切り" + Chr(13) + Chr(10) _
                                    + Chr(13) + Chr(10) _
                                    + "（CSVファイルの例）" + Chr(13) + Chr(10) _
                                    + "a0001,山田　太郎,0,2001-2002" + Chr(13) + Chr(10) _
                                    + "a0002,田中　次郎,1,2003" + Chr(13) + Chr(10) _
                                    + "a0003,鈴木　三郎,2"
        If MsgBox(strMsg, MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then
            Exit Sub
        End If
        Dim dialog As New OpenFileDialog
        dialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        dialog.Filter = GetResourceString("r161119162138681", "IxleTia.LocalizeResourceString") + "(*.CSV;*.csv)|*.CSV;*.csv|" + GetResourceString("r161116110224828", "IxleTia.LocalizeResourceString") + "(*.*)|*.*"
        dialog.FilterIndex = 1
        dialog.Title = GetResourceString("r161119162222121", "IxleTia.LocalizeResourceString")
        dialog.RestoreDirectory = True
        dialog.CheckFileExists = True
        dialog.CheckPathExists = True
        If dialog.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        ' A Nothing result means the file could not be read as CSV.
        Dim list = CSVToList_エンコード取得(dialog.FileName)
        If list Is Nothing Then
            MsgBox(GetResourceString("r161119162242855", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If
        If 管理者アップロード(list, False) Then
            ' The licence list is refreshed only when usage periods are enabled, because only then
            ' does the upload use up a licence.
            If psApp.スクール.利用期限有効.GetValueOrDefault = True Then
                lvPS利用権_バインド()
            End If
            MsgBox(GetResourceString("r161119162303008", "IxleTia.LocalizeResourceString"))
        End If
    End Sub

    ''' <summary>
    ''' Returns True after adding administrators and course links, and False after any rejection or
    ''' error, which has already been shown to the user. If 個人情報を登録しない is True, login IDs are
    ''' MD5-hashed and names are left blank.
    ''' </summary>
    Private Function 管理者アップロード(ByVal list As List(Of String()), ByVal 個人情報を登録しない As Boolean) As Boolean
        Try
            For Each row In list
                ' Every row is checked before any service call, so one bad row rejects the whole
                ' list. A bad category leaves through Exit Function, which also returns False.
                If row.Count <> 3 AndAlso row.Count <> 4 Then
                    MsgBox(GetResourceString("r161119162624758", "IxleTia.LocalizeResourceString"), MsgBoxStyle.Information)
                    Return False
                End If
                If row(2) <> "0" AndAlso row(2) <> "1" AndAlso row(2) <> "2" Then
                    MsgBox("管理者区分が不適切です")
                    Exit Function
                End If
            Next
            ' The emptiness check comes after the loop, so an empty list passes the validation and
            ' is rejected here.
            If list.Count = 0 Then
                MsgBox(GetResourceString("r161119162646650", "IxleTia.LocalizeResourceString"), MsgBoxStyle.Information)
                Return False
            End If

            Dim 追加管理者s = New List(Of psService.管理者)
            Dim 追加コース管理者文字列s = New List(Of String)
            Dim 管理者ログインIDs() As String

            Dim clientRun As New ServiceClientRun
            ' A ServiceClientRunException is swallowed and the call is repeated, with no limit on
            ' retries. Any other exception goes to the outer Catch.
            Do
                Try
                    管理者ログインIDs = clientRun.RunFunc1(Of String, String())(AddressOf psApp.Service.GetUserLoginIDBySchoolID,
                                                                                psApp.スクール.スクールID, "")
                    Exit Do
                Catch ex As ServiceClientRunException
                Catch ex As Exception
                    Throw ex
                End Try
            Loop

            For Each row In list
                ' Hashing happens before the duplicate checks, so comparisons with the server and
                ' cache use the hashed form.
                Dim 管理者ログインID = If(個人情報を登録しない, MD5暗号化(row(0)), row(0))
                ' IDs already on the server, held locally or queued from an earlier row are skipped
                ' silently rather than reported.
                If 管理者ログインIDs.Contains(管理者ログインID) Then
                    Continue For
                End If
                If 管理者c.Where(Function(x) x.管理者ログインID = 管理者ログインID).Count <> 0 Then
                    Continue For
                End If
                If 追加管理者s.Where(Function(x) x.管理者ログインID = 管理者ログインID).Count <> 0 Then
                    Continue For
                End If

                ' The 管理者ID is not set here. The real IDs come back from the service.
                Dim 管理者 = New psService.管理者
                管理者.スクールID = psApp.スクール.スクールID
                管理者.管理者ログインID = 管理者ログインID
                管理者.管理者区分 = CInt(row(2))
                管理者.管理者名 = If(個人情報を登録しない, "", row(1))
                管理者.管理者パスワード = If(psApp.スクール.管理者本人がパスワードを設定する, "", パスワード生成(8))
                管理者.管理者メールアドレス1 = ""
                管理者.管理者メールアドレス2 = ""
                管理者.登録日 = Date.UtcNow


                ' For example, "2001-2002" splits into "2001" and "2002". Each part is kept only
                ' if it is numeric and exists in psApp.コースc. It is stored as "loginID/courseID"
                ' because the administrator ID is not known yet.
                If row.Count = 4 Then
                    Dim コースIDs As String() = row(3).Split("-")
                    For i = 0 To コースIDs.Length - 1
                        Dim コースID As String = コースIDs(i)
                        If コースID <> "" AndAlso IsNumeric(コースID) AndAlso psApp.コースc.Where(Function(x) x.コースID = コースID).Count <> 0 Then
                            追加コース管理者文字列s.Add(管理者.管理者ログインID + "/" + コースID)
                        End If
                    Next
                End If

                追加管理者s.Add(管理者)
            Next

            ' PS利用権チェック returns Nothing when it refuses. "Cancel" means the user cancelled, so no
            ' message is shown. Every new administrator gets the licence's month count.
            Dim 利用権 As psService.PS利用権 = Nothing
            If psApp.スクール.利用期限有効 = True Then
                Dim 表 As String = ""
                利用権 = PS利用権チェック(追加管理者s.Count, 表)
                If 利用権 Is Nothing Then
                    If 表 <> "Cancel" Then
                        MsgBox(表)
                    End If
                    Return False
                End If
                For Each row In 追加管理者s
                    row.利用月数 = 利用権.利用月数
                Next
            End If
            Dim 追加済管理者s = New List(Of psService.管理者)

            ' Sends the additions in units of 50, and each unit is retried on its own. Only the
            ' administrators the service returns are appended to the local cache.
            Dim 管理者split As New ServiceClientRunFuncUnits(Of psService.管理者, psService.管理者())(追加管理者s.ToArray(), 50)
            For i = 0 To 管理者split.Units.Length - 1
                Do
                    Try
                        追加済管理者s.AddRange(管理者split.RunFuncUnits(
                            New Func(Of String, String, psService.管理者(), psService.管理者())(AddressOf psApp.Service.AddAdministratorsReturn),
                            i, GetResourceString("r161120054703795", "IxleTia.LocalizeResourceString") + "：" + GetResourceString("r161119153055742", "IxleTia.LocalizeResourceString")))
                        Exit Do
                    Catch ex As ServiceClientRunException
                    Catch ex As Exception
                        Throw ex
                    End Try
                Loop
            Next
            配列の末尾に値を追加(Of psService.管理者)(管理者c, 追加済管理者s.ToArray)

            ' Licence usage is recorded only for administrators the service actually added.
            If psApp.スクール.利用期限有効 = True AndAlso 追加済管理者s.Count <> 0 Then
                PS利用済登録For管理者(利用権, 追加済管理者s.ToArray, "新規")
            End If

            'コース管理者
            Dim 追加コース管理者s = New List(Of psService.コース管理者)
            For Each item In 追加コース管理者文字列s
                ' Rebuilds the pair and looks up the returned administrator by login ID to get its
                ' new 管理者ID. Links already in コース管理者c are skipped.
                Dim strs() As String = item.Split("/")
                Dim コースID = CInt(strs(1))
                Dim target = 追加済管理者s.Where(Function(x) x.管理者ログインID = strs(0)).FirstOrDefault
                Dim 管理者ID = target.管理者ID
                If コース管理者c.Where(Function(x) x.コースID = コースID AndAlso x.管理者ID = 管理者ID).Count = 0 Then
                    追加コース管理者s.Add(New psService.コース管理者 With {.コースID = コースID, .管理者ID = 管理者ID})
                End If
            Next
            Dim 追加済コース管理者s = New List(Of psService.コース管理者)
            ' Course links use the same 50-item batching and retry as the administrators.
            Dim コース管理者split As New ServiceClientRunFuncUnits(Of psService.コース管理者, psService.コース管理者())(追加コース管理者s.ToArray(), 50)
            For i = 0 To コース管理者split.Units.Length - 1
                Do
                    Try
                        追加済コース管理者s.AddRange(コース管理者split.RunFuncUnits(
                            New Func(Of String, String, psService.コース管理者(), psService.コース管理者())(AddressOf psApp.Service.AddCourseAdministratorsReturn),
                            i, GetResourceString("r161120054703795", "IxleTia.LocalizeResourceString") + "：" + GetResourceString("r161119153055742", "IxleTia.LocalizeResourceString")))
                        Exit Do
                    Catch ex As ServiceClientRunException
                    Catch ex As Exception
                        Throw ex
                    End Try
                Loop
            Next
            配列の末尾に値を追加(Of psService.コース管理者)(コース管理者c, 追加済コース管理者s.ToArray)

            ' The list is rebound so the new administrators appear.
            lv管理者a_データバインド()

            Return True
        Catch ex As Exception
            ' Any exception ends up here, including the ones rethrown from the retry loops. It is
            ' shown as a message and the function returns False.
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Prepends "0" until the ID is unused in 管理者c. For example, if "a1" and "0a1" are both taken,
    ''' the result is "00a1". Only the local cache is checked.
    ''' </summary>
    Private Function 管理者ログインID作成(ByVal LoginID As String) As String
        Dim sb As StringBuilder
        Do While 管理者c.Where(Function(x) x.管理者ログインID = LoginID).FirstOrDefault IsNot Nothing
            sb = New StringBuilder(LoginID)
            sb.Insert(0, "0")
            LoginID = sb.ToString
        Loop
        Return LoginID
    End Function

    ''' <summary>
    ''' Builds a renewal log entry. With a licence, the registration date is kept and months are
    ''' added, e.g. 12 plus 6 gives 18. Without one (or with 登録日で継続), the registration date moves
    ''' 365 days forward and 利用月数 stays as it was.
    ''' </summary>
    Private Function Get利用者管理者継続ログFrom管理者(ByVal admin As psService.管理者, ByVal 利用月数 As Integer, Optional ByVal 登録日で継続 As Boolean = False) As psService.利用者管理者登録ログ
        Dim ログ = New psService.利用者管理者登録ログ
        ログ.利用者管理者区分 = "管理者"
        ログ.利用者管理者ID = admin.管理者ID
        ログ.スクールID = admin.スクールID
        ログ.利用者管理者ログインID = admin.管理者ログインID
        ログ.利用者管理者名 = admin.管理者名

        ' Categories 0, 1 and 2 map to their labels. Any other value is logged as an empty label.
        Select Case admin.管理者区分
            Case 0
                ログ.管理者区分 = "管理者（運用権限あり）"
            Case 1
                ログ.管理者区分 = "管理者（運用権限なし）"
            Case 2
                ログ.管理者区分 = "アシスタント"
            Case Else
                ログ.管理者区分 = ""
        End Select

        ログ.登録日 = Date.UtcNow
        ログ.継続 = True

        ' Both branches record the values before renewal. Only this branch adds months, and it
        ' leaves the registration date unchanged.
        If admin.PS利用権有効 AndAlso Not 登録日で継続 Then
            ログ.利用月数 = 利用月数
            ログ.継続前登録日 = admin.登録日
            ログ.継続後登録日 = admin.登録日
            ログ.継続前利用月数 = admin.利用月数
            ログ.継続後利用月数 = admin.利用月数 + 利用月数
        Else
            ログ.継続前登録日 = admin.登録日
            ログ.継続前利用月数 = admin.利用月数
            ログ.継続後利用月数 = admin.利用月数
            ' A missing date stays Nothing. Otherwise exactly 365 days are added, so when a leap
            ' day falls inside the period, the result lands one day before the same calendar date.
            If admin.登録日 IsNot Nothing Then
                ログ.継続後登録日 = DateAdd(DateInterval.Day, 365, Date.Parse(admin.登録日))
            Else
                ログ.継続後登録日 = Nothing
            End If
        End If

        Return ログ
    End Function


    ''' <summary>
    ''' Recreates the two columns and the comparer. Column 0 holds the course ID with width 0, which
    ''' hides it, and sorts as an integer. Column 1 holds the course name and sorts as text. The
    ''' default sort is column 0 ascending.
    ''' </summary>
    Private Sub lvコース管理者a_ビルド()
        'ビルド
        lvコース管理者a.Columns.Clear()
        lvコース管理者aItemSorter = New ListViewItemComparer(0, SortOrder.Ascending, ListViewItemComparer.ComparerMode.Integer)
        lvコース管理者aItemSorter.ColumnModes = New ListViewItemComparer.ComparerMode() _
                                            {
                                    ListViewItemComparer.ComparerMode.Integer,
                                    ListViewItemComparer.ComparerMode.String
                            }
        Me.lvコース管理者a.ListViewItemSorter = (Me.lvコース管理者aItemSorter)
        lvコース管理者a.Columns.Add(GetResourceString("r161116105643723", "IxleTia.LocalizeResourceString"), 0, HorizontalAlignment.Left)
        lvコース管理者a.Columns.Add(GetResourceString("r161119164338861", "IxleTia.LocalizeResourceString"), 175, HorizontalAlignment.Left)
    End Sub

    Private Sub lvコース管理者a_データバインド()
        ' The list is cleared first, so when nothing is selected it is left empty.
        lvコース管理者a.Items.Clear()
        If lv管理者a.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        ' Each assignment of the selected administrator becomes a row, and the course name is
        ' looked up in psApp.コースc.
        For Each row In From x In コース管理者c Where x.管理者ID = lv管理者a.SelectedItems(0).Text
            Dim item As New ListViewItem(row.コースID)
            item.UseItemStyleForSubItems = True
            Dim subitem As New ListViewItem.ListViewSubItem(item, (From x In psApp.コースc Where x.コースID = row.コースID).FirstOrDefault.コース名)
            item.SubItems.Add(subitem)
            Me.lvコース管理者a.Items.Add(item)
        Next
    End Sub

End Class
