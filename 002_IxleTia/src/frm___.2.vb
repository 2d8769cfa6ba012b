' Prepares the question screen when it loads and tears it down when it closes. On load it sets up
' the menus, title and mode labels from the staff flag, the subject settings, the learning mode
' and the login kind. It can show a modal how-to-learn dialog, then starts Timer1. It queues the
' first question with BeginInvoke, so it is shown only after Load returns, and then starts
' suspend. Closing stops Timer1, releases the shortcut keys registered on load and closes the
' completion-example instance.
Imports System.Media
Imports System.ComponentModel
Imports System.ServiceModel

Partial Public Class frm_問題
    Inherits System.Windows.Forms.Form

    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents context解説 As System.Windows.Forms.ContextMenuStrip
    Public WithEvents context終了 As System.Windows.Forms.ContextMenuStrip
    Public WithEvents contextQuestion As System.Windows.Forms.ContextMenuStrip
    Public WithEvents 問題文 As System.Windows.Forms.TextBox

    Public Property 次の画面遷移区分 As 画面遷移区分

    Private Sub frm_問題_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any exception here is logged and not rethrown, so the steps after the failing one are
        ' skipped and the form still opens, only partly set up.
        Try

            Panel切り離し画像.BackColor = DalrorioSettings.BaseColor1

            ' The staff flag both shows the staff menu and makes the question text editable;
            ' everyone else gets a read-only question.
            menuスタッフ専用.Visible = スタッフ専用

            問題文.ReadOnly = Not スタッフ専用

            ' This check is synced only for staff, since the menu that holds it is hidden
            ' otherwise.
            If スタッフ専用 Then menuエリア測定を無効にする.Checked = エリア測定を無効にする

            ショートカットキー登録()

            ' Most learning-mode branches below overwrite this title. Only the CAL branch leaves
            ' the subject-name title in place.
            Text = "DALRORIO - " & Dalrorio.科目.科目マスター.科目名

            menu完成例.Text = CommonCode.GetResourceString("r161231131512877", "IxleTia.LocalizeResourceString")


            '完成例ツール関連
            menu完成例.Visible = Dalrorio.科目マスター.完成例を使用する
            menu完成例ビルダ.Visible = Dalrorio.科目マスター.完成例を使用する

            menu判定検査_利用者用.Visible = 判定検査有効

            menu判定機能拡張_有効.Checked = 判定機能拡張_有効
            menu判定機能拡張_正解で次の問題へ移動しない.Checked = 判定機能拡張_正解で次の問題へ移動しない
            menu判定機能拡張_途中経過を表示.Checked = 判定機能拡張_途中経過を表示

            menuシミュレーションサイズ自動調整を無効にする.Checked = シミュレーションサイズ自動調整を無効にする


            'ローカライズ
            ローカライズ()


            ' A CAL subject takes precedence, and the learning-mode Select is not evaluated at
            ' all.
            If Dalrorio.科目マスター.CAL Then
                学習モード.Text = "（CAL）"

                問題位置.Visible = True
                スキップ数.Visible = False
            Else
                '表示の設定
                Select Case Dalrorio.学習.学習モード
                    Case 学習モード区分.標準モード
                        学習モード.Text = "（" & CommonCode.GetResourceString("r161117131805839", "IxleTia.LocalizeResourceString") & "）"
                        Text = CommonCode.GetResourceString("r161117131805839", "IxleTia.LocalizeResourceString")
                        問題位置.Visible = True
                        スキップ数.Visible = False
                    ' Exam mode is the only mode that shows the skip count. Exam and CAT modes
                    ' both hide proficiency and show the learning content.
                    Case 学習モード区分.試験モード
                        学習モード.Text = "（" & CommonCode.GetResourceString("r161117131922296", "IxleTia.LocalizeResourceString") & "）"
                        Text = CommonCode.GetResourceString("r161117131922296", "IxleTia.LocalizeResourceString")
                        習熟度.Visible = False
                        学習内容.Visible = True
                        問題位置.Visible = True
                        スキップ数.Visible = True
                    Case 学習モード区分.CATモード
                        学習モード.Text = "（CAT）"
                        Text = "CAT"
                        習熟度.Visible = False
                        学習内容.Visible = True
                        問題位置.Visible = True
                        スキップ数.Visible = False
                    Case 学習モード区分.復習モード
                        学習モード.Text = "（" & CommonCode.GetResourceString("r161117163657787", "IxleTia.LocalizeResourceString") & "）"
                        Text = CommonCode.GetResourceString("r161117163657787", "IxleTia.LocalizeResourceString")
                        問題位置.Visible = True
                        スキップ数.Visible = False
                    Case 学習モード区分.アドベンチャーモード
                        学習モード.Text = "（" & CommonCode.GetResourceString("r161117163752932", "IxleTia.LocalizeResourceString") & "）"
                        Text = CommonCode.GetResourceString("r161117163752932", "IxleTia.LocalizeResourceString")
                        問題位置.Visible = True
                        スキップ数.Visible = False
                    Case 学習モード区分.クリアモード
                        学習モード.Text = "（" & CommonCode.GetResourceString("r161117163919191", "IxleTia.LocalizeResourceString") & "）"
                        Text = CommonCode.GetResourceString("r161117163919191", "IxleTia.LocalizeResourceString")
                        問題位置.Visible = True
                        スキップ数.Visible = False
                    Case Else
                        学習モード.Text = "（" & CommonCode.GetResourceString("r161116135729830", "IxleTia.LocalizeResourceString") & "）"
                        Text = CommonCode.GetResourceString("r161116135729830", "IxleTia.LocalizeResourceString")
                        問題位置.Visible = True
                        スキップ数.Visible = False
                End Select
            End If

            ' The click handler is called directly with Nothing for sender and e, so that handler
            ' must not use either argument.
            If Dalrorio.GetRegistry(サブキー区分.CurrentUser_Dalrorio, "ButtonFloating", False) = True Then
                menu操作ボタンを切り離す_Click(Nothing, Nothing)
            End If

            ' The feedback menu can appear only for the administrator or user login kinds, and
            ' only when feedback is enabled. Main operator and not-logged-in always hide it, and a
            ' login kind with no Case keeps its current visibility.
            If psApp.スタッフログイン OrElse psApp.プレミアムシステム有効_初期値 Then
                Select Case psApp.ログイン区分
                    Case ログイン区分.管理者

                        menuナレローへのフィードバック.Visible = ナレローへのフィードバック有効

                    Case ログイン区分.メイン運用者
                        menuナレローへのフィードバック.Visible = False

                    Case ログイン区分.利用者
                        menuナレローへのフィードバック.Visible = ナレローへのフィードバック有効

                    Case ログイン区分.未ログイン
                        menuナレローへのフィードバック.Visible = False

                End Select

            Else
                menuナレローへのフィードバック.Visible = False
            End If


            ' The guide is skipped in exam and CAT modes, and also once the user has ticked "don't
            ' show" on an earlier load.
            If Dalrorio.学習.学習モード <> 学習モード区分.試験モード AndAlso Dalrorio.学習.学習モード <> 学習モード区分.CATモード AndAlso Dalrorio.GetRegistry(サブキー区分.CurrentUser_Dalrorio, "NotDisplayHowToLearn", False) = False Then
                Dim how As New ナレローへようこそ(False)
                how.picご利用の手引き.Image = CommonCode.GetResourceObject(Of System.Drawing.Bitmap)("Study", "IxleTia.LocalizeResourceObject")
                how.Owner = Me
                how.Text = CommonCode.GetResourceString("r161115163937901", "IxleTia.LocalizeResourceString")

                API.ウィンドウをアクティブにする(how.Handle)
                ' ShowDialog blocks Load until the guide closes, so its checkbox below is read
                ' after the user has answered.
                how.ShowDialog()

                ' This only ever sets the flag to True; nothing in this code clears it again.
                If how.ck表示しない.Checked = True Then
                    Dalrorio.SetRegistry(サブキー区分.CurrentUser_Dalrorio, "NotDisplayHowToLearn", True)
                End If
            End If

            Timer1.Enabled = True

            '問題表示
            ' Once ShowDialog's modal loop runs, as 次へ and リセット show theirs: under Mono the loop disables every
            ' form already open when it starts, and a simulation's form shown here would take no clicks.
            BeginInvoke(Sub() 問題表示(問題の設定区分.最初の問題の設定))

            ' Because the first question is only queued, suspend starts before the question is on
            ' screen.
            suspend.Start()

        Catch ex As Exception
            Dalrorio.エラーを記録する(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Sets localized tooltips on two controls; the text comes from resource keys in the IxleTia
    ''' resource set.
    ''' </summary>
    Private Sub ローカライズ()
        ToolTip1.SetToolTip(ふせん, CommonCode.GetResourceString("r170227103252327", "IxleTia.LocalizeResourceString"))
        ToolTip1.SetToolTip(タスクバーを表示, CommonCode.GetResourceString("r170227103647481", "IxleTia.LocalizeResourceString"))

    End Sub

    Private Sub menuナレローへのフィードバック_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuナレローへのフィードバック.Click

        ' The feedback form is shown modeless and owned by this form, so the question screen stays
        ' usable while it is open.
        Dim p As New psフィードバック(psフィードバック.Invoker.frm_問題)
        p.Owner = Me
        p.Show()

    End Sub

    Private Sub frm_問題_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stops the timer started on load before teardown, so its ticks do not run against a
        ' closing form.
        Timer1.Enabled = False

        ショートカットキー解除()

        完成例.Instance.閉じる()

    End Sub


End Class '問題
