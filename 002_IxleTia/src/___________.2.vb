''' <summary>
''' Shows a list of six answer-result kinds and, when one is chosen, opens the matching result
''' dialog (a correct form or an incorrect form) configured with that kind's text, images and
''' colours. The Load handler fills the list, and the OK/double-click handler dispatches on the
''' selected item's text, so both must use identical strings. The two plain correct kinds also play
''' the correct-answer sound and wait before the dialog opens, using the two wait fields at the end
''' of the class. Both incorrect kinds can optionally ask for a custom comment, which is remembered
''' in the current user's registry area.
''' </summary>
Public Class 正解不正解フォーム表示

    Private Sub 正解不正解フォーム表示_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Dalrorio.DalrorioIcon
        DalrorioSettings.AllControls設定(Me, New Control() {}, False)


        ' These exact texts are the Case labels in btnOK_Click; renaming one here without changing
        ' the matching Case makes that choice fall through to Case Else and do nothing.
        ListView1.Items.Add("正解")
        ListView1.Items.Add("正解（連続アップ不可）")
        ListView1.Items.Add("正解（アップ）")
        ListView1.Items.Add("正解（アップSpecial）")
        ListView1.Items.Add("不正解")
        ListView1.Items.Add("不正解（ダウン）")
    End Sub

    ''' <summary>
    ''' Handles both the OK button and a double-click on the list, so double-clicking an item opens
    ''' its dialog directly.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click, ListView1.DoubleClick
        ' With no selection there is nothing to show, so the click is ignored rather than failing
        ' on SelectedItems(0).
        If ListView1.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        Select Case ListView1.SelectedItems(0).Text
            Case "正解"
                ' Level C colours, the B circle image and a hidden up arrow; the message is moved
                ' to a fixed point, while the up-level cases keep the designer layout.
                Dim フォーム As New 正解アップダミー
                フォーム.Text = "正解"
                フォーム.msg.Location = New Point(160, 48)
                フォーム.msg.Text = "正解です！"
                フォーム.アップコメント.Visible = False
                フォーム.picMaru.Image = My.Resources.Maru_B
                フォーム.picUe.Visible = False
                フォーム.BackColor = DalrorioSettings.MasterLevelC_BackColor
                フォーム.ForeColor = DalrorioSettings.MasterLevelC_ForeColor
                フォーム.msg.BackColor = DalrorioSettings.MasterLevelC_BackColor
                フォーム.msg.ForeColor = DalrorioSettings.MasterLevelC_ForeColor
                フォーム.アップコメント.BackColor = DalrorioSettings.MasterLevelC_BackColor
                フォーム.アップコメント.ForeColor = DalrorioSettings.MasterLevelC_ForeColor

                フォーム.Owner = Me

                ' The sound and the wait both run before ShowDialog, so the sound starts and the
                ' wait finishes before the dialog appears.
                CommonCode.サウンド再生(Dalrorio.GetPath(DalrorioPath.正解wav, ""))

                ' "/" on Integers yields a Double in VB, so with the default field value this
                ' passes 1.0 (10 / 10).
                CommonCode.一定時間待機する(待機時間正解 / 10)

                フォーム.ShowDialog()
                フォーム.Close()
            ' As in the 正解 case, the sound and wait run before the preview opens; the wait uses
            ' 待機時間不正解, as the question screen does for this result.
            Case "正解（連続アップ不可）"
                Dim フォーム As New 正解アップダミー
                フォーム.Text = "正解"
                フォーム.msg.Location = New Point(160, 48)
                フォーム.msg.Text = "すべての問題がBになるまでAにアップできません"
                フォーム.アップコメント.Visible = False
                フォーム.picMaru.Image = My.Resources.Maru_B
                フォーム.picUe.Visible = False
                フォーム.BackColor = DalrorioSettings.MasterLevelC_BackColor
                フォーム.ForeColor = DalrorioSettings.MasterLevelC_ForeColor
                フォーム.msg.BackColor = DalrorioSettings.MasterLevelC_BackColor
                フォーム.msg.ForeColor = DalrorioSettings.MasterLevelC_ForeColor
                フォーム.アップコメント.BackColor = DalrorioSettings.MasterLevelC_BackColor
                フォーム.アップコメント.ForeColor = DalrorioSettings.MasterLevelC_ForeColor

                フォーム.Owner = Me

                CommonCode.サウンド再生(Dalrorio.GetPath(DalrorioPath.正解wav, ""))

                ' With the default field value this passes 1.8 (18 / 10).
                CommonCode.一定時間待機する(待機時間不正解 / 10)

                フォーム.ShowDialog()

                フォーム.Close()
            ' Level B colours and the white circle and up-arrow images; this case plays no sound
            ' and does not wait.
            Case "正解（アップ）"
                Dim フォーム As New 正解アップダミー
                フォーム.Text = "正解　習熟度アップ！"
                フォーム.msg.Text = "正解です！"
                フォーム.アップコメント.Text = "習熟度がBにアップしました！"
                フォーム.picMaru.Image = My.Resources.Maru_W
                フォーム.picUe.Image = My.Resources.Ue_W
                フォーム.BackColor = DalrorioSettings.MasterLevelB_BackColor
                フォーム.ForeColor = DalrorioSettings.MasterLevelB_ForeColor
                フォーム.msg.BackColor = DalrorioSettings.MasterLevelB_BackColor
                フォーム.msg.ForeColor = DalrorioSettings.MasterLevelB_ForeColor
                フォーム.アップコメント.BackColor = DalrorioSettings.MasterLevelB_BackColor
                フォーム.アップコメント.ForeColor = DalrorioSettings.MasterLevelB_ForeColor

                フォーム.Owner = Me
                フォーム.ShowDialog()

            ' Same as the previous case but with level A colours and text.
            Case "正解（アップSpecial）"
                Dim フォーム As New 正解アップダミー
                フォーム.Text = "正解　習熟度アップ！"
                フォーム.msg.Text = "正解です！"
                フォーム.アップコメント.Text = "習熟度がAにアップしました！"
                フォーム.picMaru.Image = My.Resources.Maru_W
                フォーム.picUe.Image = My.Resources.Ue_W
                フォーム.BackColor = DalrorioSettings.MasterLevelA_BackColor
                フォーム.ForeColor = DalrorioSettings.MasterLevelA_ForeColor
                フォーム.msg.BackColor = DalrorioSettings.MasterLevelA_BackColor
                フォーム.msg.ForeColor = DalrorioSettings.MasterLevelA_ForeColor
                フォーム.アップコメント.BackColor = DalrorioSettings.MasterLevelA_BackColor
                フォーム.アップコメント.ForeColor = DalrorioSettings.MasterLevelA_ForeColor

                フォーム.Owner = Me
                フォーム.ShowDialog()
            Case "不正解"
                Dim 不正解コメント As String

                ' InputBox returns an empty string when the user cancels or clears the box, so
                ' that case aborts with no dialog and no registry write. The box is prefilled with
                ' the last saved comment.
                If ck不正解コメントを指定する.Checked Then
                    不正解コメント = InputBox("不正解コメント： ", "不正解コメント", Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, "不正解コメント", ""))
                    If 不正解コメント = "" Then
                        Exit Sub
                    End If
                    ' Only a non-empty comment is saved, so the next prompt offers it as the
                    ' default.
                    Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "不正解コメント", 不正解コメント)
                Else
                    不正解コメント = "不正解"
                End If

                ' The down arrow is hidden and the comment is placed at a fixed point; the down
                ' case below keeps the designer position.
                Dim フォーム As New 不正解ダウンダミー
                フォーム.Text = "不正解"
                フォーム.判定コメント.Location = New Point(128, 8)
                フォーム.判定コメント.Text = 不正解コメント
                フォーム.picBatsu.Image = My.Resources.Batsu_W
                フォーム.picShita.Visible = False
                フォーム.BackColor = DalrorioSettings.Batsu_BackColor
                フォーム.ForeColor = Color.White
                フォーム.判定コメント.BackColor = DalrorioSettings.Batsu_BackColor
                フォーム.判定コメント.ForeColor = DalrorioSettings.Batsu_ForeColor

                フォーム.Owner = Me
                フォーム.ShowDialog()
            Case "不正解（ダウン）"
                Dim 不正解コメント As String

                ' Same prompt and save as the plain incorrect case, sharing one registry value, so
                ' a comment typed in either case becomes the default for both.
                If ck不正解コメントを指定する.Checked Then
                    不正解コメント = InputBox("不正解コメント： ", "不正解コメント", Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, "不正解コメント", ""))
                    If 不正解コメント = "" Then
                        Exit Sub
                    End If
                    Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "不正解コメント", 不正解コメント)
                Else
                    不正解コメント = "不正解（ダウン）"
                End If

                Dim フォーム As New 不正解ダウンダミー
                フォーム.Text = "不正解です！　習熟度ダウン"
                フォーム.判定コメント.Text = 不正解コメント
                フォーム.picBatsu.Image = My.Resources.Batsu_W
                フォーム.picShita.Image = My.Resources.Shita_W
                フォーム.BackColor = DalrorioSettings.Batsu_BackColor
                フォーム.ForeColor = Color.White
                フォーム.判定コメント.BackColor = DalrorioSettings.Batsu_BackColor
                フォーム.判定コメント.ForeColor = DalrorioSettings.Batsu_ForeColor

                フォーム.Owner = Me
                フォーム.ShowDialog()
            ' Any other text leaves the form unchanged.
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Plays one sound, blocks the calling thread for 900 ms, then plays the second sound; on the
    ''' UI thread the form stops responding during the pause.
    ''' </summary>
    Private Sub サウンド(ファイル名 As String, アップダウンファイル名 As String)
        CommonCode.サウンド再生(ファイル名)
        Threading.Thread.Sleep(900)
        CommonCode.サウンド再生(アップダウンファイル名)
    End Sub

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        ' Setting DialogResult ends the dialog when this form was opened with ShowDialog, and the
        ' caller sees Cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' The wait fields are divided by 10 where they are used, so 10 and 18 become 1.0 and 1.8.
    ''' </summary>
    Private 待機時間正解 As Integer = 10
    Private 待機時間不正解 As Integer = 18
End Class
