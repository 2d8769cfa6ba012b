' The start menu's licence menus: activation (the user's, the staff's and the co-op's), cancelling it, the
' staff's activation menus for the subjects chosen in the list, the licence agreement, and the staff's
' cancel of an administrator's consent to the question-contribution subjects.
Partial Public Class frm_スタートメニュー

    ''' <summary>An activation or a cancel changes what is activated: the program starts again and binds the subjects anew.</summary>
    Private Sub 認証後に再起動()
        m_MyDialogResult = DialogResult区分.ナレロー再起動
        Me.Close()
    End Sub

    Private Function 選択した科目ID() As String()
        Return myListView.SelectedItems.Cast(Of ListViewItem).Select(Function(x) x.Text).ToArray
    End Function

    Private Sub ライセンス認証(ByVal 科目ID() As String, ByVal 認証理由 As String)
        Dim form As New ActivateForm(True) With {.科目ID = 科目ID, .認証理由 = 認証理由}
        If form.ShowDialog(Me) = DialogResult.OK Then 認証後に再起動()
    End Sub

    ''' <summary>
    ''' As at a direct-link start: the welcome, then the activation form. A package that does not show the
    ''' activation (NotDisplayLicenseActivation.ini) opens the page its file names instead.
    ''' </summary>
    Private Sub menuライセンス認証_Click(sender As Object, e As EventArgs) Handles menuライセンス認証.Click
        If Dalrorio.ライセンス認証を表示しない Then
            Webページを開く(Dalrorio.ライセンス認証を表示しないURL)
            Exit Sub
        End If
        Dim form As New ActivateFormWelcome
        form.ck表示しない.Visible = False
        If form.ShowDialog(Me) = DialogResult.OK Then 認証後に再起動()
    End Sub

    Private Sub menuライセンス認証スタッフ_Click(sender As Object, e As EventArgs) Handles menuライセンス認証スタッフ.Click
        ライセンス認証(Nothing, "スタッフ")
    End Sub

    Private Sub menuライセンス認証_大学生協_Click(sender As Object, e As EventArgs) Handles menuライセンス認証_大学生協.Click
        ライセンス認証(Nothing, "大学生協")
    End Sub

    Private Sub menu研究開発_prirelia_ライセンス認証_新_Click(sender As Object, e As EventArgs) Handles menu研究開発_prirelia_ライセンス認証_新.Click
        ライセンス認証(Nothing, "prirelia")
    End Sub

    ''' <summary>The user cancels this PC's activation of every activated subject, where the activation allows it.</summary>
    Private Sub menuライセンス認証取消_Click(sender As Object, e As EventArgs) Handles menuライセンス認証取消.Click
        If Not Dalrorio.ユーザーによる認証取消有効 Then
            MsgBox("このPCのライセンス認証は取り消せません", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("このPCのライセンス認証を取り消しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        If アクティベイト.認証を取り消す(Dalrorio.認証c.Select(Function(x) x.SubjectID).ToArray, True) Then 認証後に再起動()
    End Sub

    Private Sub menu認証する_Click(sender As Object, e As EventArgs) Handles menu認証する.Click
        If myListView.SelectedItems.Count = 0 Then
            MsgBox("科目を選択してください", MsgBoxStyle.Information)
            Exit Sub
        End If
        ライセンス認証(選択した科目ID(), "スタッフ")
    End Sub

    Private Sub menu認証を取り消す_Click(sender As Object, e As EventArgs) Handles menu認証を取り消す.Click
        If myListView.SelectedItems.Count = 0 Then
            MsgBox("科目を選択してください", MsgBoxStyle.Information)
            Exit Sub
        End If
        If アクティベイト.認証を取り消す(選択した科目ID(), False) Then 認証後に再起動()
    End Sub

    Private Sub menu認証を取り消す_すべて_Click(sender As Object, e As EventArgs) Handles menu認証を取り消す_すべて.Click
        If MsgBox("すべての科目のライセンス認証を取り消しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        If アクティベイト.認証を取り消す(Dalrorio.認証c.Select(Function(x) x.SubjectID).ToArray, False) Then 認証後に再起動()
    End Sub

    ''' <summary>The licence agreement, kept with the manuals in the manual storage and opened as they are.</summary>
    Private Sub menu使用許諾契約書_Click(sender As Object, e As EventArgs) Handles menu使用許諾契約書.Click
        Webページを開く(マニュアルManager.マニュアルクラウドフォルダパス & "/使用許諾契約書.pdf", Webページを開くブラウザ区分.既定のブラウザ)
    End Sub

    ''' <summary>
    ''' The logged-in administrator's consent (psApp.問題募集科目を利用するにあたっての同意事項 records its date) is
    ''' withdrawn on the premium service, so it is asked for again.
    ''' </summary>
    Private Sub menu問題募集科目を利用するにあたっての同意事項取消_Click(sender As Object, e As EventArgs) Handles menu問題募集科目を利用するにあたっての同意事項取消.Click
        If psApp.管理者 Is Nothing Then
            MsgBox("管理者としてログインしてください", MsgBoxStyle.Information)
            Exit Sub
        End If
        psApp.管理者.問題募集科目同意日 = Nothing
        Dim srv As New ServiceClientRun
        While True
            Try
                srv.RunSub1(Of psService.管理者)(AddressOf psApp.Service.UpdateAdministrator, psApp.管理者, "管理者を更新しています")
                Exit While
            Catch ex As ServiceClientRunException
            End Try
        End While
        MsgBox("問題募集科目を利用するにあたっての同意事項を取り消しました", MsgBoxStyle.Information)
    End Sub

End Class
