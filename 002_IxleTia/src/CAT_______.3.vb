' Refreshes the CAT log analysis data from the service for a date range the user picks, then saves
' the result locally. After the range dialog, logs are paged in through the service call that
' matches Invoker. Questionnaires are then fetched for the distinct user identifiers in those
' logs, followed by the school dictionary (研究開発 only) and the user dictionary. Each download step
' has its own retry loop: a ServiceClientRunException is swallowed and the step runs again, while
' any other exception closes the waiting form and is rethrown. The logs and questionnaires then go
' to アンケート処理, the filtered view is cleared and ローカルファイルに保存 writes the model.
Imports System.Drawing.Imaging
Imports System.IO.Compression
Imports System.Runtime.Serialization.Formatters.Binary
Imports Microsoft.Win32
Imports System.Runtime.Serialization.Formatters
Imports Ionic.Zip

Partial Public Class CATログ分析ツール
    Inherits Form


    ''' <summary>
    ''' Works on CATログモデル state: it overwrites 開始日, 終了日, CATログc, 利用者c, CATログc_フィルタ適用 and ダウンロード時刻,
    ''' and also スクールc for 研究開発. It sets 期間指定済 so callers can tell whether the user cancelled.
    ''' </summary>
    Private Async Function 最新のCATログに更新() As Task

        Dim d期間指定 = New 期間指定
        ' Any result other than OK, including closing the dialog, marks the range as not chosen
        ' and returns before the model is touched.
        If d期間指定.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            期間指定済 = False
            Exit Function
        End If
        期間指定済 = True

        ' Only the date part is kept, so a time of day chosen in the dialog does not move the
        ' range.
        CATログModel.開始日 = d期間指定.開始日.Value.Date
        CATログModel.終了日 = d期間指定.終了日.Value.Date

        Dim dt開始日 = Me.CATログModel.開始日
        ' The upper bound sent to the service is midnight of the day after the last chosen day: an
        ' end date of the 3rd is sent as the 4th.
        Dim dt終了日 = DateAdd(DateInterval.DayOfYear, 1, Me.CATログModel.終了日)

        ' The form is shown modelessly and repainted after each message change so the progress
        ' text appears at once.
        Dim dpform = New WaitingForm("CATログをダウンロードしています")
        dpform.Show()
        dpform.Refresh()

        Dim rn1 = New ServiceClientRun

        'アクセス数100の場合
        Do

            ' A ServiceClientRunException from any page lands in the empty catch below, and the
            ' outer loop restarts the whole download from offset 0. That is why CATログc is reset
            ' first; otherwise pages from the failed attempt would be appended again.
            Try

                Me.CATログModel.CATログc = Nothing
                Dim c As psService.CATログ() = Nothing
                Dim n As Integer = 0
                ' n is the offset of the next page and ngett the number of rows asked for per
                ' call.
                Dim ngett As Integer = 100

                dpform.msg.Text = "CATログをダウンロードしています："

                dpform.Refresh()

                Do

                    ' The count shown is the last row number of the page being requested (100,
                    ' 200, 300), not the number actually received.
                    dpform.msg.Text = "CATログをダウンロードしています：" & (n + ngett) & "件目"

                    dpform.Refresh()

                    ' 研究開発 sends no course list, and the admin and course-selection invokers send
                    ' every key of コースc. The three 大学生協 invokers send the first school key plus
                    ' zero, one or two 集計単位 values, with empty strings in the unused slots.
                    Select Case Invoker

                        Case CATManager.Invoker区分.研究開発
                            c = Await rn1.RunFunc6Async(Of String, Integer(), Date, Date, Integer, Integer, psService.CATログ())(
                                        AddressOf psApp.Service.GetCATログForCATログ分析_期間指定Async,
                                        CATログModel.科目ID,
                                        Nothing,
                                        dt開始日,
                                        dt終了日,
                                        n, ngett,
                                        "")

                        Case CATManager.Invoker区分.研究開発_スクール
                            c = Await rn1.RunFunc6Async(Of String, String, Date, Date, Integer, Integer, psService.CATログ())(
                                        AddressOf psApp.Service.GetCATログForCATログ分析ByスクールID_期間指定Async,
                                        CATログModel.科目ID,
                                        CATログModel.スクールc.First.Key,
                                        dt開始日,
                                        dt終了日,
                                        n, ngett,
                                        "")

                        Case CATManager.Invoker区分.管理ツール,
                             CATManager.Invoker区分.コース選択,
                             CATManager.Invoker区分.スタートメニュー_管理者
                            c = Await rn1.RunFunc6Async(Of String, Integer(), Date, Date, Integer, Integer, psService.CATログ())(
                                        AddressOf psApp.Service.GetCATログForCATログ分析_期間指定Async,
                                        CATログModel.科目ID,
                                        CATログModel.コースc.Keys.ToArray,
                                        dt開始日,
                                        dt終了日,
                                        n, ngett,
                                        "")

                        Case CATManager.Invoker区分.大学生協_全国
                            c = Await rn1.RunFunc8Async(Of String, String, String, String, Date, Date, Integer, Integer, psService.CATログ())(
                                        AddressOf psApp.Service.GetCATログForCATログ分析By集計単位_期間指定Async,
                                        CATログModel.科目ID,
                                        CATログModel.スクールc.First.Key,
                                        "", "",
                                        dt開始日,
                                        dt終了日,
                                        n, ngett,
                                        "")

                        Case CATManager.Invoker区分.大学生協_事業連合
                            c = Await rn1.RunFunc8Async(Of String, String, String, String, Date, Date, Integer, Integer, psService.CATログ())(
                                        AddressOf psApp.Service.GetCATログForCATログ分析By集計単位_期間指定Async,
                                        CATログModel.科目ID,
                                        CATログModel.スクールc.First.Key,
                                        CATログModel.集計単位1,
                                        "",
                                        dt開始日,
                                        dt終了日,
                                        n, ngett,
                                        "")

                        Case CATManager.Invoker区分.大学生協_会員生協
                            c = Await rn1.RunFunc8Async(Of String, String, String, String, Date, Date, Integer, Integer, psService.CATログ())(
                                        AddressOf psApp.Service.GetCATログForCATログ分析By集計単位_期間指定Async,
                                        CATログModel.科目ID,
                                        CATログModel.スクールc.First.Key,
                                        CATログModel.集計単位1,
                                        CATログModel.集計単位2,
                                        dt開始日,
                                        dt終了日,
                                        n, ngett,
                                        "")

                        Case Else
                            ' Because this is inside the Try, the general catch handles it,
                            ' closing the waiting form before rethrowing.
                            Throw New Exception("Invoker区分が不適切です")

                    End Select

                    配列の末尾に値を追加(Me.CATログModel.CATログc, c)

                    n = n + ngett

                    ' Paging stops at the first short page. With 250 logs, the calls at offsets 0,
                    ' 100 and 200 return 100, 100 and 50 rows, and the third call ends the loop.
                    ' When the total is an exact multiple of 100, one extra call returns an empty
                    ' page.
                    If c.Count < ngett Then
                        Exit Do
                    End If

                Loop

                ' Leaves the retry loop once every page has been appended.
                Exit Do

            Catch ex As ServiceClientRunException

            Catch ex As Exception
                dpform.Close()
                Throw ex

            End Try

        Loop

        Dim a As psService.アンケート() = Nothing

        ' Questionnaires are requested per distinct user identifier derived from each log entry,
        ' so a user with many logs is asked for only once.
        Dim uids = Me.CATログModel.CATログc.Select(Function(l) psService.利用者識別子.Get利用者識別子FromCATログ(l)).Distinct.ToArray

        ' The identifiers are split into units of 50, and each unit is fetched by its own call
        ' chosen by index I.
        Dim r As New ServiceClientRunFuncUnits(Of psService.利用者識別子, psService.アンケート())(uids.ToArray, 50)

        'アンケートデータの取得

        For I = 0 To r.Units.Length - 1

            ' A ServiceClientRunException retries only the current unit; units already fetched
            ' stay in a.
            Do

                Try

                    Dim a部 As psService.アンケート()

                    '進捗表示
                    dpform.msg.Text = "アンケートをダウンロードしています：" & vbCrLf &
                                        uids.Length & "件中" & (I + 1) * r.UnitAccessServer & "を処理中"
                    dpform.Refresh()

                    a部 = Await r.RunFuncUnitsAsync(
                                AddressOf psApp.Service.GetRangeアンケートForCATログ分析2Async,
                                I,
                                "")

                    配列の末尾に値を追加(a, a部)

                    Exit Do

                Catch ex As ServiceClientRunException

                Catch ex As Exception
                    dpform.Close()
                    Throw ex

                End Try

            Loop

        Next

        Dim s As psService.スクール()

        Dim r1 As New ServiceClientRun

        Do


            Try

                'スクールデータの取得
                dpform.msg.Text = "スクールをダウンロードしています"
                dpform.Refresh()

                '抽出してマスターのスクール辞書をつくる
                If Invoker = CATManager.Invoker区分.研究開発 Then
                    Dim s1 As String()

                    s1 = (
                        From d In Me.CATログModel.CATログc
                        Where Not d.スクールID Is Nothing
                        Select d.スクールID
                        Distinct
                        ).ToArray

                    s = Await r1.RunFuncAsync(Of psService.スクール())(
                                AddressOf psApp.Service.GetSchoolsAsync,
                                "")

                    Me.CATログModel.スクールc = New Dictionary(Of String, String)
                    For Each d In s.Where(Function(x) Array.IndexOf(s1, x.スクールID) >= 0)
                        ' Add throws on a repeated スクールID. That is not a
                        ' ServiceClientRunException, so it closes the form and is rethrown rather
                        ' than retried.
                        Me.CATログModel.スクールc.Add(d.スクールID, d.スクール名)
                    Next

                End If

                Exit Do

            Catch ex As ServiceClientRunException

            Catch ex As Exception
                dpform.Close()
                Throw ex

            End Try


        Loop

        Dim u As psService.利用者()

        Dim r2 As New ServiceClientRun

        Do

            Try
                dpform.msg.Text = "利用者をダウンロードしています"
                dpform.Refresh()
                ' The research and 大学生協 invokers download no user names, and 利用者c stays Nothing
                ' for them.
                Select Case Invoker
                    Case CATManager.Invoker区分.研究開発, CATManager.Invoker区分.研究開発_スクール,
                         CATManager.Invoker区分.大学生協_全国, CATManager.Invoker区分.大学生協_事業連合, CATManager.Invoker区分.大学生協_会員生協
                        '辞書を空にする
                        Me.CATログModel.利用者c = Nothing
                    Case CATManager.Invoker区分.管理ツール,
                         CATManager.Invoker区分.スタートメニュー_管理者
                        ' Users are looked up by the first key of コースc only.
                        u = Await r2.RunFunc1Async(Of Integer, psService.利用者())(
                                AddressOf psApp.Service.GetUsersByCourseIDAsync,
                                Me.CATログModel.コースc.Keys.ToArray()(0),
                                "")
                        '辞書をつくる
                        Me.CATログModel.利用者c = New Dictionary(Of Integer, String)
                        For Each d In u
                            ' A duplicate 利用者ID makes Add throw, which ends the method through the
                            ' general catch.
                            Me.CATログModel.利用者c.Add(d.利用者ID, d.利用者名)
                        Next

                    Case CATManager.Invoker区分.コース選択
                        Dim u2 As psService.利用者()
                        ' コース選択 looks users up by the application's current school and keeps only
                        ' those that 対象利用者か accepts.
                        u2 = Await r2.RunFunc1Async(Of String, psService.利用者())(
                                AddressOf psApp.Service.GetUsersBySchoolIDAsync,
                                psApp.スクール.スクールID,
                                "")
                        '辞書をつくる
                        Me.CATログModel.利用者c = New Dictionary(Of Integer, String)
                        For Each d In u2.Where(AddressOf 対象利用者か)
                            Me.CATログModel.利用者c.Add(d.利用者ID, d.利用者名)
                        Next

                    Case Else
                        Throw New Exception("Invoker区分が不適切です")
                End Select
                Exit Do

            Catch ex As ServiceClientRunException

            Catch ex As Exception
                dpform.Close()
                Throw ex

            End Try

        Loop

        ' Runs only after every download step has succeeded, so アンケート処理 receives the complete log
        ' set and the questionnaires from all units.
        Me.アンケート処理(Me.CATログModel.CATログc, a, dpform)

        ' Clearing CATログc_フィルタ適用 before saving keeps a filtered view built on the previous logs
        ' out of the stored state, and the download time is stamped just before the write.
        dpform.msg.Text = "CATログを保存しています"
        dpform.Refresh()

        'フィルタを初期化
        Me.CATログModel.CATログc_フィルタ適用 = Nothing

        'ダウンロード時刻を記録
        Me.CATログModel.ダウンロード時刻 = Now

        'jsonに保存
        Await ローカルファイルに保存()

        ' The waiting form is closed here when every step has finished, or by a download step that
        ' fails before it rethrows. An exception thrown above skips this line.
        dpform.Close()

    End Function

End Class
