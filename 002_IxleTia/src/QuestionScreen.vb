Imports System.IO

''' <summary>
''' The question screen's moves through the run (next, previous, jump, related, reset, end), its
''' judging button, the explanation and comment windows, the sticky note, the detached button
''' panel and the global hotkeys.
''' </summary>
Partial Public Class frm_問題

    ''' <summary>
    ''' Holds the detached button panel while it is open and is set back to Nothing by its
    ''' FormClosed handler, so a non-Nothing value is what the menu toggle and the sticky-note sync
    ''' test for.
    ''' </summary>
    Private 切り離しボタン As frm_切り離しボタン

    ''' <summary>The staff note on the correct-answer file: ResourceCorrect\&lt;ファイル名&gt;.txt.</summary>
    Private ReadOnly Property 正解コメント As String
        Get
            ' The path is ResourceCorrect, a backslash, the current question's ファイル名 and ".txt"; a
            ' missing file yields an empty string rather than an exception.
            Dim f As String = Dalrorio.GetPath(DalrorioPath.ResourceCorrect, "") & "\" & Dalrorio.問題c.現在の問題.ファイル名 & ".txt"
            Return If(File.Exists(f), File.ReadAllText(f), "")
        End Get
    End Property

    Private ReadOnly Property 試験中 As Boolean
        Get
            ' Both the exam mode and the CAT mode count as an exam, which hides related questions,
            ' explanation and the learning record.
            Return Dalrorio.学習.学習モード = 学習モード区分.試験モード OrElse Dalrorio.学習.学習モード = 学習モード区分.CATモード
        End Get
    End Property

    ''' <summary>The questions of the run without the related ones put behind them.</summary>
    Private ReadOnly Property 通常の問題数 As Integer
        Get
            ' Related questions are excluded, so this is the last position of the regular run that
            ' next, previous and the button states use as their upper bound.
            Return Dalrorio.問題c.Where(Function(x) Not x.関連問題かどうか).Count
        End Get
    End Property

    ''' <summary>
    ''' Measures the wrapped height of the text at the question text's current width; Math.Max keeps
    ''' the width at least 1 so a collapsed control still gives a usable measurement.
    ''' </summary>
    Private Function 文字列の高さを取得(ByVal 文字列 As String, ByVal フォント名 As String, ByVal サイズ As Single) As Single
        Using f As New Font(フォント名, サイズ)
            Return TextRenderer.MeasureText(文字列, f, New Size(Math.Max(問題文.ClientSize.Width, 1), Integer.MaxValue), TextFormatFlags.WordBreak).Height
        End Using
    End Function

#Region "移動"
    ''' <summary>Shows the question at 出題順 (a related question's run goes back to where it came from).</summary>
    Private Sub 出題順へ移動(ByVal 出題順 As Integer)
        ' Captured before anything changes, because the related check and 直前の問題 must refer to the
        ' question being left.
        Dim 直前 As 問題 = Dalrorio.問題c.現在の問題
        If 直前.関連問題かどうか Then
            ' Leaving a related question drops every related entry, so the run shrinks back to its
            ' regular questions.
            Dalrorio.問題c.RemoveAll(Function(x) x.関連問題かどうか)
            ' With 10 regular questions, a target of 11 no longer exists after the removal, so the
            ' move goes back to the question the related ones came from.
            If 出題順 > 通常の問題数 Then 出題順 = Dalrorio.問題c.関連元の出題順
        End If
        Dalrorio.問題c.現在の出題順 = 出題順
        Dalrorio.問題c.直前の問題 = 直前
        問題表示(問題の設定区分.更新した問題の設定)
    End Sub

    ''' <summary>
    ''' Goes on after judging: to the next question; from the last one back to the main menu in a
    ''' judgment inspection, to the first skipped one in an exam (or ends the exam when none is left),
    ''' otherwise round to the first question. In CAT the answer is recorded and the next item set
    ''' (none: the exam ends).
    ''' </summary>
    Private Sub 次へ移動()
        ' CAT decides the next item itself: the answer is recorded first, and Exit Sub keeps the
        ' position logic below from running.
        If Dalrorio.学習.学習モード = 学習モード区分.CATモード Then
            Dalrorio.CATManager.解答を記録する(Dalrorio.問題c.現在の問題.正誤)
            If Dalrorio.CATManager.次のアイテムを出題する() Then
                問題表示(問題の設定区分.更新した問題の設定)
            Else
                メインメニューへ戻る(False)
            End If
            Exit Sub
        End If
        ' A related question stands in for its origin, so with origin 4 and 10 regular questions
        ' the next one is 5.
        Dim 現在 As Integer = If(Dalrorio.問題c.現在の問題.関連問題かどうか, Dalrorio.問題c.関連元の出題順, Dalrorio.問題c.現在の出題順)
        If 現在 < 通常の問題数 Then
            出題順へ移動(現在 + 1)
        ElseIf Dalrorio.学習.判定検査モード区分 <> 判定検査モード区分.無効 Then
            メインメニューへ戻る(False)
        ElseIf 試験中 Then
            Dalrorio.問題c.更新した問題の設定()
            ' The first regular question that is not answered yet, in run order, is where an exam
            ' resumes.
            Dim 未解答 = Dalrorio.問題c.FirstOrDefault(Function(x) Not x.関連問題かどうか AndAlso x.問題状態 <> 問題状態区分.解答済)
            If 未解答 Is Nothing Then
                ' The end reason is set before leaving so the exam log reports it as finished
                ' within the time.
                Dalrorio.学習.試験終了区分 = 試験終了区分.試験時間内
                メインメニューへ戻る(False)
            Else
                出題順へ移動(未解答.出題順)
            End If
        Else
            出題順へ移動(1)
        End If
    End Sub

    ''' <summary>Judges the work on the question (a question whose time ran out counts as wrong) and acts on the result.</summary>
    Public Sub 次へ_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 次へ.Click, menu判定.Click
        Dim q As 問題 = Dalrorio.問題c.現在の問題
        If q Is Nothing Then Exit Sub
        Try
            ' A timed-out question is marked wrong and answered without running the judgement.
            If q.問題タイムオーバー Then
                q.正誤 = False
                q.判定後処理区分 = 判定後処理区分.不正解
                q.問題状態 = 問題状態区分.解答済
            Else
                ' Outside a simulation, an open dialog in the application returns a message;
                ' judging stops and the question stays as it was.
                If q.アプリケーション区分 <> アプリケーション区分.シミュレーション Then
                    Dim msg As String = Dalrorio.App構造.App操作.ダイアログチェック()
                    If msg <> "" Then
                        MsgBox(msg, MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                End If
                q.判定()
                Dim 検査 As 判定検査モード区分 = Dalrorio.学習.判定検査モード区分
                ' Inspection runs when the result differs from what the mode expects: in 正解検査 a
                ' False result runs it, and in the other mode a True one.
                If 検査 <> 判定検査モード区分.無効 AndAlso q.正誤 <> (検査 = 判定検査モード区分.正解検査) AndAlso Dalrorio.判定検査有効 Then
                    Dalrorio.判定検査マネージャー.検査実行(判定検査結果(q))
                End If
            End If
            判定後処理()
        Catch ex As Exception
            エラーを記録する(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Unlike 次へ移動, there is no wrap-around here: on the last regular question the button does
    ''' nothing.
    ''' </summary>
    Public Sub 次_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 次.Click
        Dim 現在 As Integer = If(Dalrorio.問題c.現在の問題.関連問題かどうか, Dalrorio.問題c.関連元の出題順, Dalrorio.問題c.現在の出題順)
        If 現在 < 通常の問題数 Then 出題順へ移動(現在 + 1)
    End Sub

    Public Sub 前_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 前.Click
        Dim 現在 As Integer = If(Dalrorio.問題c.現在の問題.関連問題かどうか, Dalrorio.問題c.関連元の出題順, Dalrorio.問題c.現在の出題順)
        If 現在 > 1 Then 出題順へ移動(現在 - 1)
    End Sub

    Public Sub ジャンプ_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ジャンプ.Click
        Using f As New frm_ジャンプ
            ' Only an OK with a positive position that differs from the current one causes a move.
            If f.ShowDialog(Me) = DialogResult.OK AndAlso f.選択された出題順 > 0 AndAlso f.選択された出題順 <> Dalrorio.問題c.現在の出題順 Then
                出題順へ移動(f.選択された出題順)
            End If
        End Using
    End Sub

    ''' <summary>frm_関連問題 puts the links into the run and moves to the chosen one.</summary>
    Public Sub 関連_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 関連.Click
        Using f As New frm_関連問題
            ' Cancelling the dialog leaves the screen as it is; OK shows whatever the dialog made
            ' current.
            If f.ShowDialog(Me) = DialogResult.OK Then 問題表示(問題の設定区分.更新した問題の設定)
        End Using
    End Sub

    Public Sub リセット_Click(ByVal sender As Object, ByVal e As EventArgs) Handles リセット.Click
        Dalrorio.問題c.現在の出題順 = Dalrorio.問題c.現在の出題順
        問題表示(問題の設定区分.リセットした問題の設定)
    End Sub

    Public Sub 終了_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 終了.Click, menu終了.Click
        If 試験中 Then
            ' Answering No keeps the exam running, and the end reason is left untouched.
            If MsgBox("試験を中断して終了しますか？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            Dalrorio.学習.試験終了区分 = 試験終了区分.中断
        End If
        メインメニューへ戻る(False)
    End Sub

    ''' <summary>
    ''' Leaves the question screen for the main menu: undoes the question's settings and closes the
    ''' application (forced when the time ran out), keeps the learning record of a study run.
    ''' </summary>
    Private Sub メインメニューへ戻る(ByVal 強制終了 As Boolean)
        ' The timer is stopped first so that no tick judges or moves while the screen is being
        ' torn down.
        Timer1.Enabled = False
        Try
            If 強制終了 Then
                Dalrorio.App構造.App操作.Office強制終了()
            Else
                ' The null-conditional covers a run with no current question; any failure here is
                ' logged and leaving goes on.
                Dalrorio.問題c.現在の問題?.Remove()
                Dalrorio.App構造.App操作.終了()
            End If
        Catch ex As Exception
            エラーを記録する(ex, "")
        End Try
        ' Exams keep no learning record; for study runs, record or upload errors are logged
        ' without stopping the return.
        If Not 試験中 Then
            Try
                With Dalrorio.科目.LearningRecord
                    .最終学習日 = Now
                    .最終学習時間 = Dalrorio.学習.学習経過時間
                    ' The run's elapsed seconds are added to the total, so 1200 seconds stored
                    ' plus a 300-second run gives 1500.
                    .学習時間_秒 += Dalrorio.学習.学習経過時間
                    .問題数 = Dalrorio.問題ALLc.Count
                    Dim k = Dalrorio.問題ALLc.習熟度構成
                    .習熟度A = k.習熟度A
                    .習熟度B = k.習熟度B
                    .更新()
                End With
                psApp.学習ログ_アップロード(Dalrorio.科目, Dalrorio.学習.学習経過時間)
            Catch ex As Exception
                エラーを記録する(ex, "")
            End Try
        End If
        次の画面遷移区分 = 画面遷移区分.メインメニュー_問題より
        ' CAT closes the form inside CAT試験を終える after its log is sent; the other modes close right
        ' away.
        If Dalrorio.学習.学習モード = 学習モード区分.CATモード Then
            CAT試験を終える()
        Else
            If Dalrorio.学習.学習モード = 学習モード区分.試験モード Then
                Try
                    Dalrorio.学習.試験ログを送信する()
                Catch ex As Exception
                    エラーを記録する(ex, "")
                End Try
            End If
            Close()
        End If
    End Sub

    ''' <summary>A CAT exam sends its CAT log; a finished one goes on to the next Office区分 (frm_CAT試験継続) while one is left.</summary>
    Private Async Sub CAT試験を終える()
        ' Because this is Async Sub, the caller returns at once, and the form stays open until the
        ' log has been sent.
        Await Dalrorio.CATManager.CATログを送信する(Dalrorio.学習.試験終了区分)
        ' An interrupted CAT exam never continues; a finished one moves on only while another
        ' Office区分 remains.
        If Dalrorio.学習.試験終了区分 <> 試験終了区分.中断 AndAlso Dalrorio.CATManager.次のOffice区分がある Then
            Dalrorio.CATManager.次のOffice区分へ進む()
            次の画面遷移区分 = 画面遷移区分.試験継続
        End If
        Close()
    End Sub

    ''' <summary>In the clear mode, every question of the subject at A clears it (the mastery starts again).</summary>
    Private Function クリア処理() As Boolean
        If Dalrorio.学習.学習モード <> 学習モード区分.クリアモード Then Return False
        ' Questions marked 出題しない are ignored, so one such question at B does not block the clear.
        If Dalrorio.問題ALLc.Any(Function(x) Not x.出題しない AndAlso x.習熟度 <> "A") Then Return False
        MsgBox("すべての問題の習熟度がAになりました。クリアです！", MsgBoxStyle.Information)
        Dalrorio.科目.習熟度c.クリア(Nothing)
        Return True
    End Function
#End Region

#Region "ボタン"
    ''' <summary>Enables the buttons of a panel (the form's own or the detached one) for the question and the mode.</summary>
    Private Sub メインボタン構築(ByVal パネル As Panel)
        Dim q As 問題 = Dalrorio.問題c.現在の問題
        ' A related question takes its origin's position, so on origin 1 the previous button stays
        ' disabled.
        Dim 現在 As Integer = If(q.関連問題かどうか, Dalrorio.問題c.関連元の出題順, q.出題順)
        Dim CAT As Boolean = Dalrorio.学習.学習モード = 学習モード区分.CATモード
        Dim 関連あり As Boolean = q.関連問題かどうか OrElse q.関連問題c.Count > 0
        For Each c As Control In パネル.Controls
            Select Case c.Name
                ' CAT allows no free navigation, so previous, next and jump are all disabled in
                ' that mode.
                Case "前" : c.Enabled = Not CAT AndAlso 現在 > 1
                Case "次" : c.Enabled = Not CAT AndAlso 現在 < 通常の問題数
                Case "ジャンプ" : c.Enabled = Not CAT
                Case "関連" : c.Enabled = Not 試験中 AndAlso 関連あり
                ' The label is copied from the form's own explanation button, so both panels show
                ' the same text.
                Case "解説" : c.Enabled = Not 試験中 : c.Text = 解説.Text
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Builds the shared buttons and then copies the sticky-note and taskbar checks, which only the
    ''' detached panel has separate controls for.
    ''' </summary>
    Private Sub 切り離しボタン構築(ByVal パネル As Panel)
        メインボタン構築(パネル)
        切り離しボタン.ふせん.Checked = ふせん.Checked
        切り離しボタン.ふせん.Visible = Not 試験中 AndAlso Not Dalrorio.問題c.現在の問題.関連問題かどうか
        切り離しボタン.タスクバーを表示.Checked = タスクバーを表示.Checked
    End Sub

    Private Sub menu操作ボタンを切り離す_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu操作ボタンを切り離す.Click, 操作ボタンを切り離す.Click
        ' The same command closes an open panel, so it works as a toggle.
        If 切り離しボタン IsNot Nothing Then
            切り離しボタン.閉じる()
            Exit Sub
        End If
        切り離しボタン = New frm_切り離しボタン
        AddHandler 切り離しボタン.FormClosed, AddressOf 切り離しボタン_FormClosed
        切り離しボタン.Owner = Me
        切り離しボタン.Show()
        ボタンパネル.Visible = False
        タスクバーを表示.Visible = False
        ' Without a current question, the buttons are built later, when a question is shown.
        If Dalrorio.問題c.現在の問題 IsNot Nothing Then 切り離しボタン構築(切り離しボタン.ボタンパネル)
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Dalrorio, "ButtonFloating", True)
    End Sub

    Private Sub 切り離しボタン_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        ' When the owner closes it, the saved True is kept, so the preference survives the screen
        ' closing.
        If e.CloseReason <> CloseReason.FormOwnerClosing Then Dalrorio.SetRegistry(サブキー区分.CurrentUser_Dalrorio, "ButtonFloating", False)
        切り離しボタン = Nothing
    End Sub

    Private Sub ふせん_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ふせん.CheckedChanged
        Dim q As 問題 = Dalrorio.問題c.現在の問題
        ' Related questions keep no sticky note; comparing first avoids writing an unchanged
        ' value.
        If q Is Nothing OrElse q.関連問題かどうか Then Exit Sub
        If q.ふせん <> ふせん.Checked Then q.ふせん = ふせん.Checked
        If 切り離しボタン IsNot Nothing Then 切り離しボタン.ふせん.Checked = ふせん.Checked
    End Sub
#End Region

#Region "解説・コメント・完成例・指導書・動画"
    Public Sub 解説_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 解説.Click, menu解説.Click
        Dim q As 問題 = Dalrorio.問題c.現在の問題
        ' Only one explanation window is kept, so a previous one is closed before the new one is
        ' made.
        If m_解説 IsNot Nothing Then m_解説.Close()
        m_解説 = New frm_デモ解説("デモ解説", q.解説見出)
        m_解説.Owner = Me
        m_解説.Show()
        q.解説を見た = True
    End Sub

    Private Sub menuコメント_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuコメント.Click
        Dim q As 問題 = Dalrorio.問題c.現在の問題
        If コメントDisplay IsNot Nothing Then コメントDisplay.Close()
        コメントDisplay = New テキストDisplay With {.Owner = Me, .Text = GetResourceString("r161117054635094", "IxleTia.LocalizeResourceString")}
        コメントDisplay.txtテキスト.Text = q.コメント
        ' The closure keeps the question the comment was opened for, so the text is saved to it
        ' even after moving on; the form is rebuilt only while it is still current.
        AddHandler コメントDisplay.FormClosed,
            Sub(s, a)
                Dim d = DirectCast(s, テキストDisplay)
                If d.DialogResult = DialogResult.OK Then
                    q.コメント = d.txtテキスト.Text
                    If q Is Dalrorio.問題c.現在の問題 Then 問題フォーム構築()
                End If
            End Sub
        コメントDisplay.Show()
    End Sub

    ''' <summary>
    ''' An empty or missing example file closes the viewer instead of showing a stale image.
    ''' </summary>
    Private Sub menu完成例_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu完成例.Click
        完成例.Instance.表示する(Dalrorio.問題c.現在の問題.完成例)
    End Sub

    Private Sub menu指導書_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu指導書.Click
        ' Every guide file of the question is opened, each in its own program.
        For Each f In Dalrorio.問題c.現在の問題.指導書mht
            Process.Start(f)
        Next
    End Sub

    Private Sub menu動画_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu動画.Click
        Dalrorio.問題c.現在の問題.デモを再生()
    End Sub

    Private Sub menuコピー_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuコピー.Click
        ' Copies the selection when there is one, otherwise the whole text.
        Clipboard.SetText(If(問題文.SelectionLength > 0, 問題文.SelectedText, 問題文.Text))
    End Sub
#End Region

#Region "判定機能拡張（一定間隔の判定）"
    Private Sub menu判定機能拡張_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu判定機能拡張_有効.Click, menu判定機能拡張_正解で次の問題へ移動しない.Click, menu判定機能拡張_途中経過を表示.Click
        ' All three menu items share this handler, so every check is written back on each click,
        ' and the interval counter starts over.
        Dalrorio.判定機能拡張_有効 = menu判定機能拡張_有効.Checked
        Dalrorio.判定機能拡張_正解で次の問題へ移動しない = menu判定機能拡張_正解で次の問題へ移動しない.Checked
        Dalrorio.判定機能拡張_途中経過を表示 = menu判定機能拡張_途中経過を表示.Checked
        judgmentCounter = 1
    End Sub

    Private Sub menu判定機能拡張_判定間隔_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu判定機能拡張_判定間隔.Click
        Dim s As String = InputBox("判定する間隔（秒）", menu判定機能拡張_判定間隔.Text, CStr(Dalrorio.判定機能拡張_判定間隔_秒))
        ' Anything that is not a positive number is ignored; IsNumeric accepts "1.5", and CInt
        ' then rounds it to 2.
        If IsNumeric(s) AndAlso CInt(s) > 0 Then
            Dalrorio.判定機能拡張_判定間隔_秒 = CInt(s)
            judgmentInterval = CInt(s)
            judgmentCounter = 1
        End If
    End Sub

    Private Sub menu判定機能拡張_正解で次の問題へ移動するまでの時間_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu判定機能拡張_正解で次の問題へ移動するまでの時間.Click
        Dim s As String = InputBox("正解で次の問題へ移動するまでの時間（秒）", menu判定機能拡張_正解で次の問題へ移動するまでの時間.Text, CStr(Dalrorio.判定機能拡張_正解で次の問題へ移動するまでの時間_秒))
        ' Zero is allowed here, unlike the judging interval.
        If IsNumeric(s) AndAlso CInt(s) >= 0 Then Dalrorio.判定機能拡張_正解で次の問題へ移動するまでの時間_秒 = CInt(s)
    End Sub

    ''' <summary>Shows what each criterion of the question finds (kept in Desktop\JudgmentInspection.txt when 判定検査有効).</summary>
    Private Sub menu判定検査_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu判定検査.Click, menu判定検査_利用者用.Click
        Dim 結果 As String = 判定検査結果(Dalrorio.問題c.現在の問題)
        ' The result is always shown; it is also written to the inspection output only when that
        ' is enabled.
        If Dalrorio.判定検査有効 Then Dalrorio.判定検査マネージャー.検査実行(結果)
        MsgBox(結果, MsgBoxStyle.Information, menu判定検査.Text)
    End Sub

    Private Function 判定検査結果(ByVal q As 問題) As String
        ' The result is a header line of 科目ID and 問題ID, then one line per judgement from every
        ' sub-question.
        Return q.科目ID & "." & q.問題ID & vbCrLf &
            String.Join(vbCrLf, q.設問c.SelectMany(Function(k) k.設問判定c.Cast(Of 設問判定)).Select(Function(h) h.判定検査()))
    End Function

    Private Sub menuエリア測定を無効にする_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles menuエリア測定を無効にする.CheckedChanged
        Dalrorio.エリア測定を無効にする = menuエリア測定を無効にする.Checked
    End Sub
#End Region

#Region "ショートカットキー"
    ''' <summary>Registers Ctrl+Alt+key for デモと解説, リセット and 判定 (keys from the user's settings) when enabled.</summary>
    Private Sub ショートカットキー登録()
        If Not Dalrorio.ショートカットキー有効 Then Exit Sub
        Try
            ' Global atoms provide the hotkey ids, and the same ids later free both the hotkeys
            ' and the atoms.
            hotkeyID_デモと解説 = GlobalAddAtom("DalrorioHotKeyDemoGuide")
            RegisterHotKey(Handle, hotkeyID_デモと解説, MOD_CONTROL Or MOD_ALT, CType(Dalrorio.ショートカットキー_デモと解説, Keys))
            hotkeyID_リセット = GlobalAddAtom("DalrorioHotKeyReset")
            RegisterHotKey(Handle, hotkeyID_リセット, MOD_CONTROL Or MOD_ALT, CType(Dalrorio.ショートカットキー_リセット, Keys))
            hotkeyID_判定 = GlobalAddAtom("DalrorioHotKeyJudgment")
            RegisterHotKey(Handle, hotkeyID_判定, MOD_CONTROL Or MOD_ALT, CType(Dalrorio.ショートカットキー_判定, Keys))
        Catch ex As Exception When TypeOf ex Is DllNotFoundException OrElse TypeOf ex Is EntryPointNotFoundException
            ' no user32/kernel32 here: the buttons remain
        End Try
    End Sub

    Private Sub ショートカットキー解除()
        Try
            ' An id of 0 means that hotkey was never registered and is skipped.
            For Each id As Short In {hotkeyID_デモと解説, hotkeyID_リセット, hotkeyID_判定}
                If id <> 0 Then
                    UnregisterHotKey(Handle, id)
                    GlobalDeleteAtom(id)
                End If
            Next
        Catch ex As Exception When TypeOf ex Is DllNotFoundException OrElse TypeOf ex Is EntryPointNotFoundException
        End Try
        ' The ids are reset even after a failure, so a second release does nothing.
        hotkeyID_デモと解説 = 0 : hotkeyID_リセット = 0 : hotkeyID_判定 = 0
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_HOTKEY AndAlso Not Dalrorio.問題c.問題準備中 Then
            Select Case m.WParam.ToInt32
                ' Empty Case 0 catches wParam 0 first, so ids reset to 0 after release never
                ' trigger an action.
                Case 0
                Case hotkeyID_デモと解説 : If 解説.Enabled Then 解説_Click(Nothing, Nothing)
                Case hotkeyID_リセット : リセット_Click(Nothing, Nothing)
                Case hotkeyID_判定 : 次へ_Click(Nothing, Nothing)
            End Select
        End If
        ' Every message, hotkeys included, still goes to the base handler.
        MyBase.WndProc(m)
    End Sub
#End Region

End Class
