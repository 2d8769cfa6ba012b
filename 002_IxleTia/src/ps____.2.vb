''' <summary>
''' A date-picking dialog. OK closes with DialogResult.OK only when the calendar's selection start
''' is not before today. An earlier date shows a localized message and leaves the dialog open.
''' Cancel closes with DialogResult.Cancel.
''' </summary>
Public Class ps日付選択

    Private Sub ps日付選択_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = DalrorioIcon
        AllControls設定(Me, Nothing, False)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If MonthCalendar1.SelectionStart < Today Then
            MsgBox(CommonCode.GetResourceString("r161122134338275", "IxleTia.LocalizeResourceString"), MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
