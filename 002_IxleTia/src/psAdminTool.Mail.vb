' ps管理ツール: the メールサポートの設定 tab (the course's mail support: which mails, when, the signature,
' the users it goes to) and the free mail to the course's users (ps任意メール送信).
Partial Public Class ps管理ツール

    Private Sub メールサポートバインド()
        Dim c = コース
        m_メールサポートバインド中 = True
        If cmb定期メール曜日値.Items.Count = 0 Then
            cmb定期メール曜日値.Items.AddRange({"日", "月", "火", "水", "木", "金", "土"})
            cmb未利用日数.Items.AddRange({"3", "5", "7", "10", "14", "30"})
        End If
        lblメールサポートステータス.Text = "メールサポート：" & If(c IsNot Nothing AndAlso c.メールサポート有効.GetValueOrDefault, "有効", "無効")
        ckすべての問題の習熟度がAになりました.Checked = c IsNot Nothing AndAlso c.すべての問題の習熟度がAになりましたメール.GetValueOrDefault
        ckナレローを使っていますか.Checked = c IsNot Nothing AndAlso c.ナレローを使っていますかメール.GetValueOrDefault
        cmb未利用日数.Text = If(c?.未利用日数 Is Nothing, "", CStr(c.未利用日数))
        ck定期メール毎日.Checked = c IsNot Nothing AndAlso c.定期メール毎日.GetValueOrDefault
        ck定期メール曜日.Checked = c IsNot Nothing AndAlso c.定期メール曜日.GetValueOrDefault
        cmb定期メール曜日値.SelectedIndex = If(c?.定期メール曜日値 Is Nothing, -1, c.定期メール曜日値.Value)
        ck定期メール日付.Checked = c IsNot Nothing AndAlso c.定期メール日付.GetValueOrDefault
        txt定期メール日付値.Text = c?.定期メール日付値
        ck定期メール月初.Checked = c IsNot Nothing AndAlso c.定期メール月初.GetValueOrDefault
        ck定期メール月末.Checked = c IsNot Nothing AndAlso c.定期メール月末.GetValueOrDefault
        ck管理者にもメールを送信する.Checked = c IsNot Nothing AndAlso c.管理者にもメールを送信する.GetValueOrDefault
        ckメール署名を設定する.Checked = c IsNot Nothing AndAlso c.コースメール署名有効.GetValueOrDefault
        txtメール署名.Text = c?.コースメール署名
        txtメール署名.Enabled = ckメール署名を設定する.Checked
        m_メールサポート情報の更新が必要 = False
        m_メールサポートバインド中 = False
    End Sub

    ''' <summary>A change of the settings marks them for 更新 (and for the question when the tool closes).</summary>
    Private Sub メールサポート設定_Changed(sender As Object, e As EventArgs) Handles ckメール署名を設定する.CheckedChanged, txtメール署名.TextChanged, ck定期メール月初.CheckedChanged, ck定期メール月末.CheckedChanged, txt定期メール日付値.TextChanged
        txtメール署名.Enabled = ckメール署名を設定する.Checked
        If m_メールサポートバインド中 Then Exit Sub
        ' Days typed in (e.g. "1,15") choose sending on those days.
        If sender Is txt定期メール日付値 Then ck定期メール日付.Checked = txt定期メール日付値.Text.Trim <> ""
        m_メールサポート情報の更新が必要 = True
    End Sub

    Private Sub btnメールサポート更新_Click(sender As Object, e As EventArgs) Handles btnメールサポート更新.Click
        If メールサポート更新() Then MsgBox("メールサポートの設定を更新しました")
    End Sub

    ''' <summary>Writes the tab into the current course and sends it (UpdateCourse); False when a value is wrong.</summary>
    Private Function メールサポート更新() As Boolean
        Dim c = コース
        If c Is Nothing Then Return False
        If cmb未利用日数.Text <> "" AndAlso Not IsNumeric(cmb未利用日数.Text) Then MsgBox("未利用日数を数値で指定してください") : Return False
        If ck定期メール日付.Checked AndAlso Not txt定期メール日付値.Text.Split(","c).All(Function(x) IsNumeric(x) AndAlso CInt(x) >= 1 AndAlso CInt(x) <= 31) Then
            MsgBox("定期メールの日付を1～31の数値（カンマ区切り）で指定してください") : Return False
        End If
        c.すべての問題の習熟度がAになりましたメール = ckすべての問題の習熟度がAになりました.Checked
        c.ナレローを使っていますかメール = ckナレローを使っていますか.Checked
        c.未利用日数 = If(cmb未利用日数.Text = "", CType(Nothing, Integer?), CInt(cmb未利用日数.Text))
        c.定期メール毎日 = ck定期メール毎日.Checked
        c.定期メール曜日 = ck定期メール曜日.Checked
        c.定期メール曜日値 = If(cmb定期メール曜日値.SelectedIndex < 0, CType(Nothing, Integer?), cmb定期メール曜日値.SelectedIndex)
        c.定期メール日付 = ck定期メール日付.Checked
        c.定期メール日付値 = txt定期メール日付値.Text.Trim
        c.定期メール月初 = ck定期メール月初.Checked
        c.定期メール月末 = ck定期メール月末.Checked
        c.管理者にもメールを送信する = ck管理者にもメールを送信する.Checked
        c.コースメール署名有効 = ckメール署名を設定する.Checked
        c.コースメール署名 = txtメール署名.Text
        コースを更新する(c, "メールサポートの設定を更新しています")
        メールサポートバインド()
        Return True
    End Function

    ''' <summary>The users mail support goes to (the others get メールサポート無効), chosen in ps選択.</summary>
    Private Sub btnメールサポートの利用者を指定する_Click(sender As Object, e As EventArgs) Handles btnメールサポートの利用者を指定する.Click
        If コース利用者c.Length = 0 Then MsgBox("利用者がいません") : Exit Sub
        Dim 対象 As Integer()
        Using dlg As New ps選択
            dlg.Text = "メールサポートの利用者"
            dlg.lblMsg.Text = "メールサポートを行う利用者を選択してください" & vbCrLf & "（[Shift]で範囲選択、[Ctrl]で複数選択できます）"
            dlg.ck後で登録する.Visible = False
            dlg.lv選択.Columns.Add("利用者ID", 0)
            dlg.lv選択.Columns.Add("利用者名", 200)
            For Each u In コース利用者c
                dlg.lv選択.Items.Add(行(u.利用者ID, u.利用者名)).Selected = Not u.メールサポート無効.GetValueOrDefault
            Next
            If dlg.ShowDialog <> DialogResult.OK Then Exit Sub
            対象 = dlg.lv選択.SelectedItems.Cast(Of ListViewItem).Select(Function(x) CInt(x.Text)).ToArray
        End Using
        Dim 変更 = コース利用者c.Where(Function(u) u.メールサポート無効.GetValueOrDefault = 対象.Contains(u.利用者ID)).ToArray
        If 変更.Length = 0 Then Exit Sub
        For Each u In 変更
            u.メールサポート無効 = Not 対象.Contains(u.利用者ID)
        Next
        利用者を更新する(変更, "メールサポートの利用者を更新しています")
    End Sub

    Private Sub btn任意のメールを送信する_Click(sender As Object, e As EventArgs) Handles btn任意のメールを送信する.Click
        Using dlg As New ps任意メール送信
            dlg.ShowDialog()
        End Using
    End Sub

    ''' <summary>Turns the course's mail support on (off when it runs) and sends it with the tab's settings.</summary>
    Private Sub btnメールサポートを開始する_Click(sender As Object, e As EventArgs) Handles btnメールサポートを開始する.Click
        Dim c = コース
        If c Is Nothing Then Exit Sub
        Dim 有効 = c.メールサポート有効.GetValueOrDefault
        If MsgBox(If(有効, "メールサポートを停止します。よろしいですか？", "メールサポートを開始します。よろしいですか？"), MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        c.メールサポート有効 = Not 有効
        If Not メールサポート更新() Then c.メールサポート有効 = 有効
    End Sub

    ''' <summary>The settings a new course gets (psご利用申し込み, the operations tool's 新規); 更新 sends them.</summary>
    Private Sub btnメールサポート既定値_Click(sender As Object, e As EventArgs) Handles btnメールサポート既定値.Click
        ckすべての問題の習熟度がAになりました.Checked = True
        ckナレローを使っていますか.Checked = True
        cmb未利用日数.Text = "7"
        ck定期メール毎日.Checked = False
        ck定期メール曜日.Checked = True
        cmb定期メール曜日値.SelectedIndex = 1
        txt定期メール日付値.Text = ""
        ck定期メール日付.Checked = False
        ck定期メール月初.Checked = False
        ck定期メール月末.Checked = False
        ck管理者にもメールを送信する.Checked = True
        m_メールサポート情報の更新が必要 = True
    End Sub

    ''' <summary>Whether today is a sending day of the course's regular mail support as stored on the service.</summary>
    Private Sub btn定期メールサポートをテスト_Click(sender As Object, e As EventArgs) Handles btn定期メールサポートをテスト.Click
        MsgBox(ServiceClientRun.再試行(Function(sc) sc.RunFunc2(Of Date, Integer, String)(AddressOf psApp.Service.CheckRegularMailSupport, Date.UtcNow, CurrentCourseID, "定期メールサポートをテストしています")))
    End Sub

    Private Sub btnプレビュー1_Click(sender As Object, e As EventArgs) Handles btnプレビュー1.Click
        メールのプレビュー("1")
    End Sub

    Private Sub btnプレビュー5_Click(sender As Object, e As EventArgs) Handles btnプレビュー5.Click
        メールのプレビュー("5")
    End Sub

    ''' <summary>
    ''' The mail support's message of that ID (GetMailMessages) as psApp.GetSupportMail makes it for a user of
    ''' the course: the user selected on 利用者情報, else the first one with a mail address.
    ''' </summary>
    Private Sub メールのプレビュー(ByVal メールメッセージID As String)
        Dim m = ServiceClientRun.再試行(Function(sc) sc.RunFunc(Of psService.メールメッセージ())(AddressOf psApp.Service.GetMailMessages, "メールメッセージを取得しています"))?.FirstOrDefault(Function(x) x.メールメッセージID = メールメッセージID)
        If m Is Nothing Then MsgBox("メールメッセージがありません") : Exit Sub
        Dim 選択 = 選択利用者ID
        Dim mail = コース利用者c.Where(Function(u) 選択.Contains(u.利用者ID)).Concat(コース利用者c).
            Select(Function(u) psApp.GetSupportMail(psApp.スクール, コース, u, {psApp.管理者}, Nothing, m, Nothing)).FirstOrDefault(Function(x) x IsNot Nothing)
        If mail Is Nothing Then MsgBox("メールアドレスが登録されている利用者がいません") : Exit Sub
        Using dlg As New テキストDisplay With {.Text = "メールのプレビュー"}
            dlg.txtテキスト.ReadOnly = True
            dlg.クリア_Button.Visible = False
            dlg.txtテキスト.Text = "宛先：" & String.Join(",", mail.To_) & vbCrLf & "件名：" & mail.Subject & vbCrLf & vbCrLf & mail.Body
            dlg.ShowDialog()
        End Using
    End Sub

End Class
