' Creates a study plan for the current user from a published study-plan template picked in a
' single-select dialog. The handler first checks for a course ID and for at least one published
' template. After confirmation, and behind a waiting form, it adds the plan through the service.
' It then adds one task for each of the template's task templates, using the new plan's ID.
' Finally it appends both results to the psApp arrays and rebinds the plan views.
Partial Public Class ps学習計画
    Inherits System.Windows.Forms.Form

#Region "ボタンイベント"

    Private Async Sub btn学習計画テンプレートから作成_Click(sender As Object, e As EventArgs) Handles btn学習計画テンプレートから作成.Click
        If psApp.利用者.コースID Is Nothing Then
            MsgBox(CommonCode.GetResourceString("r161122102827103", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If

        ' Only templates with 公開済 set count, so a missing collection or one with none published
        ' ends the handler before any dialog opens.
        If psApp.学習計画テンプレートc Is Nothing OrElse psApp.学習計画テンプレートc.Where(Function(x As psService.学習計画テンプレート) x.公開済).Count = 0 Then
            MsgBox(CommonCode.GetResourceString("r161122102839199", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If

        'ダイアログインスタンスを生成
        Using dlg As New ps選択()
        With dlg
            '「後で登録する」を非表示
            .ck後で登録する.Visible = False
            'マルチセレクトを禁止
            .lv選択.MultiSelect = False
            .lblMsg.Text = CommonCode.GetResourceString("r161122103034634", "IxleTia.LocalizeResourceString")

            'カラムを追加
            .lv選択.Columns.Add(CommonCode.GetResourceString("r161122103046528", "IxleTia.LocalizeResourceString"), 0, HorizontalAlignment.Center)
            .lv選択.Columns.Add(CommonCode.GetResourceString("r161122103100886", "IxleTia.LocalizeResourceString"), 200, HorizontalAlignment.Left)

            Dim r As psService.学習計画テンプレート
            Dim lvi As ListViewItem

            For Each r In (From x In psApp.学習計画テンプレートc
                           Where x.公開済
                           Select x)
                ' The item text holds the template ID in the zero-width first column, and after
                ' the dialog closes the selected item's text is matched against it.
                lvi = New ListViewItem(r.学習計画テンプレートID)
                lvi.SubItems.Add(r.学習計画テンプレート名)
                .lv選択.Items.Add(lvi)
            Next

            ' Cancelling returns here, before the waiting form exists.
            If .ShowDialog <> DialogResult.OK Then Exit Sub

            Dim wf = New WaitingForm()
            wf.msg.Text = CommonCode.GetResourceString("r161122095532097", "IxleTia.LocalizeResourceString")
            wf.Show()
            wf.Refresh()

            ' With MultiSelect off, SelectedItems(0) is the one template chosen.
            Dim t = (From x In psApp.学習計画テンプレートc
                     Where x.学習計画テンプレートID = .lv選択.SelectedItems(0).Text
                     Select x).FirstOrDefault

            Dim kyoken = (From x In psApp.学習計画タスクテンプレートc
                          Where x.学習計画テンプレートID = t.学習計画テンプレートID
                          Select x).ToArray

            Dim u = psApp.利用者

            ' The plan takes its creation date from the template rather than the current date, and
            ' starts unsubmitted.
            Dim k As New psService.学習計画 With { _
                .利用者ID = u.利用者ID,
                .作成日 = t.作成日,
                .提出済 = False,
                .提出日 = Nothing
            }

            Dim stcr As New ServiceClientRun
            Dim nk As psService.学習計画 = Nothing
            ' Any ServiceClientRunException repeats the block; a plan already added is not added
            ' again. Other exceptions are rethrown.
            Do
                Try
                    If nk Is Nothing Then
                        nk = Await stcr.RunFunc1Async(Of psService.学習計画, psService.学習計画)(AddressOf psApp.Service.Add学習計画Async,
                                                                                k, "")
                    End If

                    ' The task list is rebuilt on each pass, so a repeated pass sends the full set
                    ' again with the saved plan's ID.
                    Dim kt As New List(Of psService.学習計画タスク)

                    '教材群登録
                    For Each tt In kyoken
                        Dim nt As New psService.学習計画タスク With { _
                           .学習計画ID = nk.学習計画ID,
                           .科目ID = tt.科目ID,
                           .期日 = tt.期日
                        }
                        kt.Add(nt)
                    Next

                    'サービスでタスク登録
                    Dim nkt = Await stcr.RunFunc1Async(Of psService.学習計画タスク(), psService.学習計画タスク())(AddressOf psApp.Service.AddRange学習計画タスクAsync,
                                                                                        kt.ToArray, "")

                    ' The local arrays change only after both service calls succeed, and the two
                    ' bind calls then refresh what the form shows.
                    CommonCode.配列の末尾に値を追加(Of psService.学習計画)(psApp.学習計画c, nk)
                    CommonCode.配列の末尾に値を追加(Of psService.学習計画タスク)(psApp.学習計画タスクc, nkt)
                    psApp.学習計画バインド()

                    Call lv学習計画バインド(Nothing)
                    Exit Do
                Catch ex As ServiceClientRunException
                Catch ex As Exception
                    Throw ex
                End Try
            Loop

            wf.Close()
        End With
        End Using
    End Sub

#End Region
End Class
