''' <summary>
''' Collects a custom subject name and, when the exam box is checked, an exam time in minutes,
''' returning the outcome through DialogResult. Load restores saved control settings, applies
''' localized captions and keeps the minutes box enabled only while the exam box is checked. OK
''' closes the dialog only when the minutes text passes validation.
''' </summary>
Public Class psカスタム科目

    Private Sub psカスタム科目_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = Dalrorio.DalrorioIcon

        'ユーザー設定
        Call DalrorioSettings.AllControls設定(Me, {txtカスタム科目_科目名, txt試験時間_分}, False)

        Call ローカライズリソース_バインド()

        '試験チェックボックスを操作し、自動で試験時間のON/OFFを行う
        txt試験時間_分.Enabled = ck試験.Checked
        AddHandler ck試験.CheckedChanged, AddressOf ck試験_CheckedChanged

    End Sub

    Private Sub ローカライズリソース_バインド()

        Me.Text = GetResourceString("r170111165442633", "IxleTia.LocalizeResourceString")
        btnカスタム科目_キャンセル.Text = GetResourceString("r170112181052115", "IxleTia.LocalizeResourceString")
        lblカスタム科目_科目名.Text = GetResourceString("r161115174954859", "IxleTia.LocalizeResourceString") & "："
        ck試験.Text = GetResourceString("r161117131922296", "IxleTia.LocalizeResourceString")
        lbl試験時間_分.Text = GetResourceString("r161115175056686", "IxleTia.LocalizeResourceString") & "："

    End Sub

    Private Sub btnカスタム科目_OK_Click(sender As Object, e As EventArgs) Handles btnカスタム科目_OK.Click

        '試験にチェックが入っている場合は、試験時間の入力を求める
        If ck試験.Checked Then
            ' Only checked when the exam box is ticked; otherwise any minutes text is accepted.
            If txt試験時間_分.Text = "" OrElse Not IsNumeric(txt試験時間_分.Text) Then
                MsgBox(GetResourceString("r170117113859932", "IxleTia.LocalizeResourceString"))
                Exit Sub
            End If
        End If

        ' Setting DialogResult closes a dialog shown with ShowDialog.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnカスタム科目_キャンセル_Click(sender As Object, e As EventArgs) Handles btnカスタム科目_キャンセル.Click

        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub ck試験_CheckedChanged(sender As Object, e As EventArgs)
        txt試験時間_分.Enabled = ck試験.Checked
    End Sub
End Class
