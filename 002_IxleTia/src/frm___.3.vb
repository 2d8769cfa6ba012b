' Drives the question screen of a study session: Timer1_Tick keeps the session and per-question
' clocks, 問題表示 rebuilds the screen for the current question, and 判定後処理 reacts to a judged answer
' with a feedback dialog and navigation. While 問題表示 hides the form and builds the application and
' question layout, it sets Dalrorio.問題c.問題準備中, so the timer does nothing until the build ends. In
' 試験モード and CATモード time counts down and feedback dialogs are skipped. In other modes time counts
' up, and when the judging extension is on, the timer judges the answer periodically and passes
' correct results to 判定後処理. 判定後処理 then moves on, returns to the main menu, or re-shows a reset
' simulation question through 問題表示.
Imports System
Imports System.IO
Imports System.Collections.Generic
Imports System.Data
Imports System.Windows.Forms
Imports System.ServiceModel
Imports Microsoft.WindowsAzure.StorageClient
Partial Public Class frm_問題
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each tick moves the counters by one unit, which are shown as seconds. The handler does
    ''' nothing until a subject and a current question exist.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Dalrorio.科目 IsNot Nothing AndAlso Dalrorio.問題c IsNot Nothing Then
            If Dalrorio.問題c.現在の問題 IsNot Nothing Then
                ' 問題表示 sets this flag for the whole rebuild, so clocks and judging do not run
                ' against a half-built question.
                If Dalrorio.問題c.問題準備中 Then
                    Exit Sub
                End If
                ' In exam and CAT modes the session clock counts down to a time limit, and the
                ' per-question stay time still grows.
                If Dalrorio.学習.学習モード = 学習モード区分.試験モード OrElse Dalrorio.学習.学習モード = 学習モード区分.CATモード Then
                    Dalrorio.問題c.現在の問題.問題滞在時間 += 1

                    ' A CAT session that does not end on test time has no overall limit, so the
                    ' clock label is blanked instead of counting down.
                    If Dalrorio.学習.学習モード = 学習モード区分.CATモード AndAlso (CATManager.CAT環境設定.終了方法_試験時間 = False) Then
                        時間.Text = ""
                    Else
                        Dalrorio.学習.学習経過時間 -= 1
                        ' Timeout fires one tick after the counter reaches zero. Starting at 2,
                        ' the label shows 1, then 0, and the next tick takes it to -1, which stops
                        ' the timer and ends the session.
                        If Dalrorio.学習.学習経過時間 < 0 Then
                            Timer1.Stop()
                            Dalrorio.学習.試験終了区分 = 試験終了区分.タイムオーバー
                            メインメニューへ戻る(True)
                        Else
                            時間.Text = 経過時間の文字列表現(Dalrorio.学習.学習経過時間)
                        End If
                    End If

                    ' 問題残り時間 is nullable. Nothing means this question has no per-question limit.
                    ' It is set only by 問題フォーム構築 when CAT time limits are on.
                    If Dalrorio.問題c.現在の問題.問題残り時間 IsNot Nothing Then
                        Dalrorio.問題c.現在の問題.問題残り時間 -= 1
                        ' Two thresholds shape the message. Take 30 and 10 as example values: at
                        ' 25 remaining the popup shows the fixed 30-second warning, and from 10
                        ' down it shows the live count (10, 9, ...).
                        If Dalrorio.問題c.現在の問題.問題残り時間 <= CATManager.メッセージを表示する問題残り時間 Then
                            If Dalrorio.問題c.現在の問題.問題残り時間 > CATManager.カウントダウンする問題残り時間 Then
                                frm_判定経過.Instance.表示文字列 = "残り時間：" & CATManager.メッセージを表示する問題残り時間 & "秒"
                                frm_判定経過.Instance.Show()
                                frm_判定経過.Instance.文字列を表示する()
                            Else
                                frm_判定経過.Instance.表示文字列 = "残り時間：" & Dalrorio.問題c.現在の問題.問題残り時間 & "秒"
                                frm_判定経過.Instance.Show()
                                frm_判定経過.Instance.文字列を表示する()
                            End If
                        Else
                            ' Above the warning threshold the popup appears only when the
                            ' development option to always show the time is on, as "remaining /
                            ' limit". Otherwise it is closed.
                            If CAT開発支援Manager.常に問題残り時間を表示する Then
                                frm_判定経過.Instance.表示文字列 = Dalrorio.問題c.現在の問題.問題残り時間 & "秒 / " & Dalrorio.問題c.現在の問題.問題制限時間 & "秒"
                                frm_判定経過.Instance.Show()
                                frm_判定経過.Instance.文字列を表示する()
                            Else
                                frm_判定経過.Instance.Close()
                            End If
                        End If
                        ' At zero the question is flagged as timed out, Office強制終了 is called, and
                        ' the handler advances as if 次へ had been clicked. The flag is set first so
                        ' that it is recorded before the move.
                        If Dalrorio.問題c.現在の問題.問題残り時間 <= 0 Then
                            Dalrorio.問題c.現在の問題.問題タイムオーバー = True
                            Dalrorio.App構造.App操作.Office強制終了()
                            Call 次へ_Click(Nothing, Nothing)
                        End If
                    Else
                        ' A question with no per-question limit shows a fixed text only under the
                        ' development display option.
                        If CAT開発支援Manager.常に問題残り時間を表示する Then

                            frm_判定経過.Instance.表示文字列 = "問題制限時間なし"
                            frm_判定経過.Instance.Show()
                            frm_判定経過.Instance.文字列を表示する()
                        Else
                            frm_判定経過.Instance.Close()
                        End If
                    End If

                Else
                    ' Outside exam modes the clock counts up and is paused while suspend.Suspend
                    ' is set. The paused state shows a resource text instead of the time.
                    If suspend.Suspend = False Then
                        Dalrorio.学習.学習経過時間 += 1
                        時間.Text = 経過時間の文字列表現(Dalrorio.学習.学習経過時間)
                        Dalrorio.問題c.現在の問題.問題滞在時間 += 1
                        ' Periodic auto-judging runs only when both the form-level switch and the
                        ' subject's 判定機能拡張 are on.
                        If 判定機能拡張_有効 Then
                            If Not Dalrorio.科目.科目マスター.判定機能拡張 Then
                                Exit Sub
                            End If
                            ' Once a correct answer has been handled, judging stops for this
                            ' question. 問題表示 clears the flag when the next question is built.
                            If 判定機能拡張_正解で次の問題へ移動しない_正解済 = True Then
                                Exit Sub
                            End If
                            If suspend.Moved = True Then
                                Exit Sub
                            End If

                            ' The counter starts at 1 after each judgment, so judging runs every
                            ' judgmentInterval ticks. With an interval of 3, ticks with counter
                            ' values 1, 2, 3 judge on the third and then reset.
                            If judgmentCounter = judgmentInterval Then
                                Dalrorio.問題c.現在の問題.判定()
                                Select Case Dalrorio.問題c.現在の問題.判定後処理区分
                                    ' Any of the four correct kinds marks the question as done
                                    ' before 判定後処理, so later ticks leave it alone even if the
                                    ' extension keeps the user on this question.
                                    Case 判定後処理区分.正解,
                                        判定後処理区分.正解_連続アップ不可,
                                        判定後処理区分.正解アップ,
                                        判定後処理区分.正解アップSpecial

                                        判定機能拡張_正解で次の問題へ移動しない_正解済 = True
                                        判定後処理()
                                    Case Else
                                        ' For non-correct results only a progress popup is shown:
                                        ' the rate as a percentage plus the current minutes and
                                        ' seconds. A rate of 0.75 shows as "75% " followed by
                                        ' mm:ss.
                                        If 判定機能拡張_途中経過を表示 Then
                                            Dim 正答率 As Double = Dalrorio.問題c.現在の問題.設問判定_正答率
                                            frm_判定経過.Instance.表示文字列 = (正答率 * 100) & "% " & Format(Now, "mm:ss")
                                            frm_判定経過.Instance.Show()
                                            frm_判定経過.Instance.文字列を表示する()
                                        End If
                                End Select
                                judgmentCounter = 1
                            Else
                                judgmentCounter += 1
                            End If
                        End If
                    Else
                        時間.Text = GetResourceString("r161117164150855", "IxleTia.LocalizeResourceString")
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub menuシミュレーションサイズ自動調整を無効にする_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuシミュレーションサイズ自動調整を無効にする.CheckedChanged
        ' Stores the menu checkbox state in the shared Dalrorio setting so other code can read it.
        Dalrorio.シミュレーションサイズ自動調整を無効にする = menuシミュレーションサイズ自動調整を無効にする.Checked
    End Sub

    ''' <summary>
    ''' Rebuilds the whole screen for Dalrorio.問題c.現在の出題順, using the given 問題の設定区分 to build the
    ''' application structure.
    ''' </summary>
    Private Sub 問題表示(ByVal 問題の設定区分 As 問題の設定区分)
        ' The previous and next buttons are disabled at the first and last positions. With 10
        ' questions, position 1 disables 前 and position 10 disables 次.
        If Dalrorio.問題c.現在の出題順 = 1 Then
            前.Enabled = False
        Else
            前.Enabled = True
        End If
        If Dalrorio.問題c.現在の出題順 = Dalrorio.問題c.Count Then
            次.Enabled = False
        Else
            次.Enabled = True
        End If
        判定機能拡張_正解で次の問題へ移動しない_正解済 = False

        ' Owned editor windows are matched by Form.Name and closed, so no builder stays open for
        ' the previous question.
        Dim 開いているFormを取得する As New List(Of String) From {
            "問題Builder",
            "設問Builder",
            "設問判定Builder",
            "設問基準Builder",
            "設問設定Builder"
        }
        For Each F As System.Windows.Forms.Form In Me.OwnedForms
            If 開いているFormを取得する.Contains(F.Name) Then
                F.Close()
                F.Dispose()
            End If
        Next
        ' The shared progress popup is closed and disposed, so no stale time or rate text carries
        ' over to the new question.
        frm_判定経過.Instance.Close()
        frm_判定経過.Instance.Dispose()


        Dim fa As New WaitingForm

        Try
            ' The form is hidden and the timer is blocked while App構造ビルド builds the application
            ' for the question. A waiting window is shown meanwhile.
            Dalrorio.問題c.問題準備中 = True
            Me.Hide()
            Dalrorio.App構造.App構造ビルド(問題の設定区分)
            fa.msg.Text = GetResourceString("r161117165603474", "IxleTia.LocalizeResourceString")
            fa.Show()
            fa.Refresh()
            ' DoEvents lets the waiting window paint before the long build steps below run on the
            ' UI thread.
            Application.DoEvents()

            問題フォーム構築()
            問題文_文字列の高さ = 文字列の高さを取得(問題文.Text, 問題文.Font.FontFamily.Name, 問題文.Font.Size)

            ' Each newly shown question starts in the non-maximized layout, whatever state the
            ' previous one had.
            Dalrorio.問題c.現在の問題.問題フォームを最大化 = False
            Appと問題フォームを配置(タスクバーを表示.Checked, Dalrorio.問題c.現在の問題.問題フォームを最大化)
            If Dalrorio.科目.プレミアムシステム有効 Then
                If Dalrorio.科目.科目マスター.試験 = False Then
                    rtxtLearningInfomation.Text = Dalrorio.科目.ポイントサマリー情報_Vertical
                End If
            End If
            fa.Close()
            Show()

            ' When a judging-inspection mode is active, the question is advanced at once, so
            ' questions are stepped through without user input.
            If Dalrorio.学習.判定検査モード区分 <> 判定検査モード区分.無効 Then
                Call 次へ_Click(Nothing, Nothing)
            End If


        Catch ex As Exception
            エラーを記録する(ex, "")
            ' Shown again on failure because the form was hidden above. Otherwise the screen would
            ' stay invisible after an error.
            Show()
        Finally
            ' The Finally block always clears 問題準備中. An exception here would otherwise leave
            ' Timer1_Tick skipping forever.
            fa.Close()
            Dalrorio.問題c.問題準備中 = False
        End Try
    End Sub

    ''' <summary>
    ''' Places the application window and this form through App配置, and sets the scroll toggle's icon
    ''' and tooltip to match the maximize state.
    ''' </summary>
    Private Sub Appと問題フォームを配置(ByVal タスクバーを表示 As Boolean, ByVal 問題フォームを最大化 As Boolean)
        ' When the question text cannot be maximized, the toggle is hidden and layout always uses
        ' the non-maximized form, whatever 問題フォームを最大化 holds.
        If 問題文_最大化可能 Then
            pic問題文スクロール.Visible = True
            If 問題フォームを最大化 = False Then
                pic問題文スクロール.Image = My.Resources.Resources.Scroll_Ue
                Me.ToolTip1.SetToolTip(Me.pic問題文スクロール, GetResourceString("r161117165706279", "IxleTia.LocalizeResourceString"))
                Call Dalrorio.App構造.App操作.App配置(Me, タスクバーを表示, False)
            Else
                pic問題文スクロール.Image = My.Resources.Resources.Scroll_Shita
                Me.ToolTip1.SetToolTip(Me.pic問題文スクロール, GetResourceString("r161117165734174", "IxleTia.LocalizeResourceString"))
                Call Dalrorio.App構造.App操作.App配置(Me, タスクバーを表示, True)
            End If
        Else
            pic問題文スクロール.Visible = False
            Call Dalrorio.App構造.App操作.App配置(Me, タスクバーを表示, False)
        End If
    End Sub

    Private Sub pic問題文スクロール_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic問題文スクロール.Click
        ' Flips the current question's maximize flag and lays out again, so each click alternates
        ' between the two layouts.
        Dalrorio.問題c.現在の問題.問題フォームを最大化 = Not Dalrorio.問題c.現在の問題.問題フォームを最大化
        Call Appと問題フォームを配置(タスクバーを表示.Checked, Dalrorio.問題c.現在の問題.問題フォームを最大化)
    End Sub

    Private Sub pic問題文スクロール_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic問題文スクロール.MouseHover
        pic問題文スクロール.BackColor = Color.Aqua
    End Sub

    Private Sub pic問題文スクロール_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic問題文スクロール.MouseLeave


        ' Restores the normal background after hover. Related questions use KanrenBackColor, so
        ' the toggle matches the rest of the form.
        If Dalrorio.問題c.現在の問題.関連問題かどうか Then
            pic問題文スクロール.BackColor = DalrorioSettings.KanrenBackColor
        Else
            pic問題文スクロール.BackColor = DalrorioSettings.DefaultBackColor
        End If
    End Sub

    Private Sub タスクバーを表示_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles タスクバーを表示.CheckedChanged
        ' The detached button window has its own taskbar checkbox, which is kept in step with this
        ' one.
        If 切り離しボタン IsNot Nothing Then
            切り離しボタン.タスクバーを表示.Checked = タスクバーを表示.Checked
        End If

        ' Setting タスクバーを表示.Checked in 問題フォーム構築 also lands here when the value changes, so layout
        ' can run during a rebuild too.
        Call Appと問題フォームを配置(タスクバーを表示.Checked, Dalrorio.問題c.現在の問題.問題フォームを最大化)

    End Sub

    ''' <summary>
    ''' Fills the controls from the current question and chooses visibility by study mode,
    ''' related-question status and subject settings. Errors are logged and swallowed, so a partial
    ''' build leaves the form as far as it got.
    ''' </summary>
    Private Sub 問題フォーム構築()
        Try
            Dim 対象問題 As 問題 = Dalrorio.問題c.現在の問題
            Dim フォントサイズ As Integer = 12
            ' An empty font name falls back to MS UI Gothic. The size is always 12.
            If 対象問題.問題文フォント = "" Then
                問題文.Font = New Font("MS UI Gothic", フォントサイズ)
            Else
                問題文.Font = New Font(対象問題.問題文フォント, フォントサイズ)
            End If
            ' Explanation and comment windows from the previous question are closed, and the
            ' question's 解説を見た flag is reset.
            If m_解説 IsNot Nothing Then
                m_解説.Close()
            End If
            対象問題.解説を見た = False
            If コメントDisplay IsNot Nothing Then
                コメントDisplay.Close()
            End If
            If Dalrorio.タスクバーを常に表示する Then
                タスクバーを表示.Checked = True
            Else
                タスクバーを表示.Checked = 対象問題.タスクバーを表示
            End If
            Me.ふせん.Checked = 対象問題.ふせん
            ' The resource-builder correct-answer menus are enabled only when a file named after
            ' the question exists in the ResourceCorrect folder. A trailing asterisk marks that
            ' 正解コメント is not empty.
            If File.Exists(Dalrorio.GetPath(DalrorioPath.ResourceCorrect, "") & "\" & 対象問題.ファイル名) Then
                menuリソースビルダ正解を開く.Enabled = True
                menuリソースビルダ_正解を削除.Enabled = True
                menuリソースビルダ_正解コメント.Enabled = True
                If 正解コメント = "" Then
                    menuリソースビルダ_正解コメント.Text = "正解コメント"
                Else
                    menuリソースビルダ_正解コメント.Text = "正解コメント*"
                End If
            Else
                menuリソースビルダ正解を開く.Enabled = False
                menuリソースビルダ_正解を削除.Enabled = False
                menuリソースビルダ_正解コメント.Enabled = False
            End If
            ' The completion-example menus and the appended note follow 完成例があるかどうか. The example
            ' window is shown only when the global 完成例を表示しない switch is off.
            If 対象問題.完成例があるかどうか Then
                menu完成例.Enabled = True
                menu完成例ビルダ_削除ローカル.Enabled = True
                menu完成例ビルダ_開く.Enabled = True
            Else
                menu完成例.Enabled = False
                menu完成例ビルダ_削除ローカル.Enabled = False
                menu完成例ビルダ_開く.Enabled = False
            End If
            問題文.Text = 対象問題.問題文
            If 対象問題.アプリケーション区分 = アプリケーション区分.シミュレーション AndAlso Not 対象問題.Simulationコメントを表示しない Then
                問題文.Text &= vbCrLf & vbCrLf & GetResourceString("r161117170341761", "IxleTia.LocalizeResourceString")
            End If
            If 対象問題.完成例があるかどうか Then
                問題文.Text &= vbCrLf & "（" & GetResourceString("r161231135429203", "IxleTia.LocalizeResourceString") & "）"
                If Dalrorio.完成例を表示しない Then
                    完成例.Instance.閉じる()
                Else
                    完成例.Instance.表示する(Dalrorio.問題c.現在の問題.完成例)
                End If
            Else
                完成例.Instance.閉じる()
            End If
            Me.習熟度.Text = 対象問題.習熟度
            Me.習熟度.BackColor = 対象問題.習熟度カラー_BackColor
            Me.習熟度.ForeColor = 対象問題.習熟度カラー_ForeColor
            ' Study modes show the learning content, position and proficiency. Exam and CAT modes
            ' go to the Else branch, which hides them and disables 解説.
            If Dalrorio.学習.学習モード <> 学習モード区分.試験モード AndAlso Not (Dalrorio.学習.学習モード = 学習モード区分.CATモード) Then
                学習内容.Text = 対象問題.学習内容
                問題位置.Text = 対象問題.出題順 & "/" & Dalrorio.問題c.Count
                DalrorioSettings.AllControls設定(Me, New Control() {Me, Me.習熟度, 問題文, Panel問題文, Panel切り離し画像, ボタンパネル}, Dalrorio.問題c.現在の問題.関連問題かどうか)
                DalrorioSettings.Controlsカスタム設定(ボタンパネル, DalrorioSettings.BaseColor3, Dalrorio.問題c.現在の問題.関連問題かどうか)
                ' Related questions hide proficiency and sticky-note controls and the comment
                ' menu, and show the linked 関連先の問題ID instead of their own ID.
                If Dalrorio.問題c.現在の問題.関連問題かどうか Then
                    Me.習熟度.Visible = False
                    Me.ふせん.Visible = False
                    問題位置.Text = GetResourceString("r161117170804358", "IxleTia.LocalizeResourceString")
                    問題ID.Text = "（" & GetResourceString("r161116142206095", "IxleTia.LocalizeResourceString") & ":" & 対象問題.関連先の問題ID & "）"
                    解説.Text = "解説"
                    menuコメント.Visible = False
                Else
                    Me.ふせん.Visible = True
                    Me.習熟度.Visible = True
                    問題ID.Text = "（" & GetResourceString("r161116142206095", "IxleTia.LocalizeResourceString") & ":" & 対象問題.問題ID & "）"
                    ' An asterisk is added to the comment menu when the question has a comment,
                    ' and the 解説 button text is set from that menu text.
                    If Dalrorio.問題c.現在の問題.コメント = "" Then
                        menuコメント.Text = GetResourceString("r161117054635094", "IxleTia.LocalizeResourceString")
                    Else
                        menuコメント.Text = GetResourceString("r161117054635094", "IxleTia.LocalizeResourceString") & "*"
                    End If
                    If menuコメント.Text = "コメント*" Then
                        解説.Text = GetResourceString("r161116175449611", "IxleTia.LocalizeResourceString") & "*"
                    Else
                        解説.Text = GetResourceString("r161116175449611", "IxleTia.LocalizeResourceString")
                    End If
                    menuコメント.Visible = True
                    If Dalrorio.科目.指導書が搭載されている Then
                        menu指導書.Visible = True
                        ' The instruction menu is enabled only when the Instruction folder exists
                        ' and the question lists at least one 指導書mht entry.
                        If Dir(Dalrorio.GetPath(DalrorioPath.Instruction, ""), FileAttribute.Directory) <> "" AndAlso 対象問題.指導書mht.Count() <> 0 Then
                            menu指導書.Enabled = True
                        Else
                            menu指導書.Enabled = False
                        End If
                    Else
                        menu指導書.Visible = False
                    End If
                End If
            Else
                学習内容.Text = GetResourceString("r161117171416060", "IxleTia.LocalizeResourceString")
                DalrorioSettings.AllControls設定(Me, New Control() {Me, Me.習熟度, 問題文, Panel問題文, Panel切り離し画像, ボタンパネル}, Dalrorio.問題c.現在の問題.関連問題かどうか)
                DalrorioSettings.Controlsカスタム設定(ボタンパネル, DalrorioSettings.BaseColor3, Dalrorio.問題c.現在の問題.関連問題かどうか)
                Me.習熟度.Visible = False
                Me.ふせん.Visible = False
                問題ID.Text = "（" & GetResourceString("r161116142206095", "IxleTia.LocalizeResourceString") & ":" & 対象問題.問題ID & "）"
                解説.Enabled = False
                If Dalrorio.学習.学習モード = 学習モード区分.CATモード Then
                    ' The CAT position is the count of recorded responses plus one. With 4
                    ' responses and 20 items it reads "5/20", and without an item-count end rule
                    ' it reads "5/ -".
                    If Dalrorio.CATManager.CAT環境設定.終了方法_項目数 Then
                        問題位置.Text = (Dalrorio.CATManager.recordResponse.items.Count() + 1) & "/" & Dalrorio.CATManager.CAT環境設定.項目数
                    Else
                        問題位置.Text = (Dalrorio.CATManager.recordResponse.items.Count() + 1) & "/ -"
                    End If
                    ' The per-question limit comes from the item bank entry with the same 問題ID.
                    ' Staff with the development override get the development limit instead. Both
                    ' the limit and the remaining time start at the same value.
                    If Dalrorio.CATManager.CAT環境設定.問題制限時間有効 Then
                        Dim 対象アイテム As DalrorioCloudService.アイテム = Dalrorio.CATManager.ItemBank.items.Where(Function(item) item.問題ID = 対象問題.問題ID).FirstOrDefault()
                        If Dalrorio.スタッフ専用 AndAlso CAT開発支援Manager.開発中の問題制限時間有効 Then
                            対象問題.問題制限時間 = CAT開発支援Manager.開発中の問題制限時間
                            対象問題.問題残り時間 = CAT開発支援Manager.開発中の問題制限時間
                        Else
                            対象問題.問題制限時間 = 対象アイテム.問題制限時間
                            対象問題.問題残り時間 = 対象アイテム.問題制限時間
                        End If
                    End If
                Else
                    問題位置.Text = 対象問題.出題順 & "/" & Dalrorio.問題c.Count
                    ' A skip count of zero blanks the label, and any other count is shown in
                    ' parentheses.
                    If Dalrorio.問題c.スキップ数 = 0 Then
                        スキップ数.Text = ""
                    Else
                        スキップ数.Text = "( " & Dalrorio.問題c.スキップ数 & GetResourceString("r161117170449280", "IxleTia.LocalizeResourceString") & " )"
                    End If
                End If
            End If
            ' The side panel width has two settings: 30 when the learning-information panel is
            ' hidden, and 215 when the premium panel is shown. Exam subjects and related questions
            ' always use 30.
            If Dalrorio.科目.科目マスター.試験 Then
                pb習熟度.Visible = False
                Panel切り離し画像.Width = 30
                pnLearningInfomation.Visible = False
            Else
                If Dalrorio.科目.問題c.現在の問題.関連問題かどうか Then
                    pb習熟度.Visible = False
                    Panel切り離し画像.Width = 30
                    pnLearningInfomation.Visible = False
                Else
                    ' CAL subjects never show the proficiency bar. Other subjects redraw it before
                    ' showing it.
                    If Dalrorio.科目マスター.CAL Then
                        pb習熟度.Visible = False
                    Else
                        習熟度バー再描画()
                        pb習熟度.Visible = True
                    End If
                    If Dalrorio.科目.プレミアムシステム有効 Then
                        rtxtLearningInfomation.BackColor = DalrorioSettings.BaseColor3
                        pnLearningInfomation.BackColor = DalrorioSettings.BaseColor3
                        llbl学習計画.BackColor = DalrorioSettings.BaseColor3
                        llblランキング.BackColor = DalrorioSettings.BaseColor3
                        Panel切り離し画像.Width = 215
                        pnLearningInfomation.Visible = True
                    Else
                        Panel切り離し画像.Width = 30
                        pnLearningInfomation.Visible = False
                    End If
                End If
            End If
            メインボタン構築(ボタンパネル)
            ' When the buttons are detached, the separate window is rebuilt too, and its title
            ' shows the ID, proficiency and learning content.
            If 切り離しボタン IsNot Nothing Then
                切り離しボタン構築(切り離しボタン.ボタンパネル)
                If Dalrorio.問題c.現在の問題.関連問題かどうか Then
                    切り離しボタン.Text = "(" & GetResourceString("r161116142206095", "IxleTia.LocalizeResourceString") & "：" & 対象問題.関連先の問題ID & ") " & 対象問題.習熟度 & " " & 対象問題.学習内容
                Else
                    切り離しボタン.Text = "(" & GetResourceString("r161116142206095", "IxleTia.LocalizeResourceString") & "：" & 対象問題.問題ID & ") " & 対象問題.習熟度 & " " & 対象問題.学習内容
                End If
            End If
        Catch ex As Exception
            エラーを記録する(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Draws a 200-by-10 borderless bar on BaseColor2 from the A, B and C proficiency counts across
    ''' all questions. The clear values are zeroed so only the proficiency split is drawn.
    ''' </summary>
    Private Sub 習熟度バー再描画()
        Dim pb As New 習熟度バー(New Size(200, 10))

        pb.バーに枠を付ける = False
        pb.キャンバスカラー = BaseColor2
        pb.クリア = 0
        pb.最大クリア = 0
        With Dalrorio.問題ALLc.習熟度構成
            pb習熟度.Image = pb.Get習熟度バーWithキャンバス(.習熟度A, .習熟度B, .習熟度C)
        End With
    End Sub
    ''' <summary>
    '''  解答結果を表示後の動作を行います。
    ''' </summary>
    Public Sub 判定後処理()

        '２）習熟度アップ / 問題の内部正誤記録　と　次の問題へ

        If Dalrorio.問題c.現在の問題.正誤 Then
            ' Correct and wrong answers are logged per question before any branching, so every
            ' judged result is counted once per call.
            Dalrorio.問題c.現在の問題.正答数_問題ログ += 1
        Else
            Dalrorio.問題c.現在の問題.誤答数_問題ログ += 1
        End If

        ' The waits are given in tenths. With VB's "/" operator, 10 / 10 gives 1 and 18 / 10 gives
        ' 1.8, both as Double. Wrong answers and correct answers that do not raise the level use
        ' the longer wait.
        Dim 正解アップ待機時間 As Integer = 10
        Dim 不正解待機時間 As Integer = 18
        Dim 判定後停止ミリ秒 As Integer = 0
        Select Case Dalrorio.問題c.現在の問題.判定後処理区分
            Case 判定後処理区分.正解,
                 判定後処理区分.正解_連続アップ不可

                ' Exam and CAT modes move on at once, with no dialog and no proficiency change.
                Select Case Dalrorio.学習.学習モード
                    Case 学習モード区分.試験モード, 学習モード区分.CATモード

                        次へ移動()
                    Case Else
                        ' Feedback dialogs are shown only when no judging-inspection mode is
                        ' active. Inspection modes go straight to the next question.
                        If Dalrorio.学習.判定検査モード区分 = 判定検査モード区分.無効 Then
                            Dim hnt As New frm_正解()
                            hnt.正解コメント.Text = Dalrorio.問題c.現在の問題.判定コメント
                            hnt.Owner = Me
                            hnt.Show()
                            hnt.Refresh()

                            If Dalrorio.問題c.現在の問題.判定後処理区分 = 判定後処理区分.正解_連続アップ不可 Then
                                一定時間待機する(不正解待機時間 / 10)
                            Else
                                一定時間待機する(正解アップ待機時間 / 10)
                            End If

                            hnt.Close()
                            hnt.Dispose()
                            ' Related questions never navigate here. For others, a true クリア処理
                            ' result ends the session to the main menu, and otherwise the question
                            ' advances unless the extension keeps correct answers in place.
                            If Not Dalrorio.問題c.現在の問題.関連問題かどうか Then
                                If クリア処理() = True Then
                                    メインメニューへ戻る(False)
                                Else
                                    If Not 判定機能拡張_正解で次の問題へ移動しない Then
                                        次へ移動()
                                    End If
                                End If
                            End If
                        Else
                            次へ移動()
                        End If
                End Select
            Case 判定後処理区分.正解アップ
                Select Case Dalrorio.学習.学習モード
                    Case 学習モード区分.試験モード, 学習モード区分.CATモード

                        次へ移動()
                    Case Else
                        If Dalrorio.学習.判定検査モード区分 = 判定検査モード区分.無効 Then
                            If Not Dalrorio.問題c.現在の問題.関連問題かどうか Then
                                ' Only non-related questions raise proficiency. This branch does
                                ' not call クリア処理 and goes straight to the next-question check.
                                Dalrorio.問題c.現在の問題.習熟度アップ()
                            End If
                            Dim lvup As New frm_正解アップ()
                            lvup.Owner = Me
                            lvup.Show()

                            lvup.Refresh()
                            一定時間待機する(正解アップ待機時間 / 10)
                            lvup.Close()
                            lvup.Dispose()

                            If Not Dalrorio.問題c.現在の問題.関連問題かどうか Then
                                If Not 判定機能拡張_正解で次の問題へ移動しない Then
                                    次へ移動()
                                End If
                            End If
                        Else
                            次へ移動()
                        End If


                End Select
            Case 判定後処理区分.正解アップSpecial
                Select Case Dalrorio.学習.学習モード
                    Case 学習モード区分.試験モード, 学習モード区分.CATモード

                        次へ移動()
                    Case Else

                        If Dalrorio.学習.判定検査モード区分 = 判定検査モード区分.無効 Then
                            If Not Dalrorio.問題c.現在の問題.関連問題かどうか Then
                                ' Same as 正解アップ, but with the special dialog and a クリア処理 check
                                ' before advancing.
                                Dalrorio.問題c.現在の問題.習熟度アップ()
                            End If
                            Dim lvup As New frm_正解アップSpecial()
                            lvup.Owner = Me
                            lvup.Show()

                            lvup.Refresh()
                            一定時間待機する(正解アップ待機時間 / 10)
                            lvup.Close()
                            lvup.Dispose()

                            If Not Dalrorio.問題c.現在の問題.関連問題かどうか Then
                                If クリア処理() = True Then
                                    メインメニューへ戻る(False)
                                Else
                                    If Not 判定機能拡張_正解で次の問題へ移動しない Then
                                        次へ移動()
                                    End If
                                End If
                            End If
                        Else
                            次へ移動()
                        End If
                End Select
            Case 判定後処理区分.不正解,
                 判定後処理区分.不正解_ダウン
                Select Case Dalrorio.学習.学習モード
                    Case 学習モード区分.試験モード, 学習モード区分.CATモード

                        次へ移動()
                    Case Else

                        If Dalrorio.学習.判定検査モード区分 = 判定検査モード区分.無効 Then
                            ' 不正解_ダウン lowers proficiency for non-related questions and redraws the
                            ' bar. A plain 不正解 only refreshes the proficiency label. Neither moves
                            ' to another question.
                            If Dalrorio.問題c.現在の問題.判定後処理区分 = 判定後処理区分.不正解_ダウン Then
                                If Not Dalrorio.問題c.現在の問題.関連問題かどうか Then
                                    Dalrorio.問題c.現在の問題.習熟度ダウン()
                                End If
                                Dim ldown As New frm_不正解ダウン()
                                ldown.判定コメント.Text = Dalrorio.問題c.現在の問題.判定コメント
                                ldown.Owner = Me
                                ldown.Show()
                                ldown.Refresh()
                                一定時間待機する(不正解待機時間 / 10)
                                ldown.Close()

                                ldown.Dispose()
                                習熟度バー再描画()
                            Else
                                If Not Dalrorio.問題c.現在の問題.関連問題かどうか Then
                                    Me.習熟度.Text = Dalrorio.問題c.現在の問題.習熟度
                                End If
                                Dim hnt As New frm_不正解
                                hnt.判定コメント.Text = Dalrorio.問題c.現在の問題.判定コメント
                                hnt.Owner = Me
                                hnt.Show()
                                hnt.Refresh()
                                一定時間待機する(不正解待機時間 / 10)
                                hnt.Close()
                                hnt.Dispose()
                            End If
                            ' A wrong simulation answer rebuilds the same question through 問題表示
                            ' with the reset setting, so the user retries from a fresh state.
                            If Dalrorio.問題c.現在の問題.アプリケーション区分 = アプリケーション区分.シミュレーション Then
                                Dalrorio.問題c.現在の出題順 = Dalrorio.問題c.現在の出題順
                                問題表示(問題の設定区分.リセットした問題の設定)
                            End If
                            ' Focus goes back to the application, so the user can keep working on
                            ' the answer after the dialog closes.
                            Dalrorio.App構造.App操作.Appアクティブ()
                        Else
                            次へ移動()
                        End If


                End Select
        End Select


    End Sub
End Class
