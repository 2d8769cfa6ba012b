' ps学部: registers a faculty (学部) of the school; opened from ps新規登録利用者, whose owner's
' ps運用ツール.学部c then holds it.
Public Class ps学部
    Inherits System.Windows.Forms.Form

    Friend WithEvents txt学部名 As New TextBox With {.Location = New Point(80, 16), .Width = 200}
    Friend WithEvents btnOK As New Button With {.Text = "登録", .Location = New Point(124, 52)}
    Friend WithEvents btnキャンセル As New Button With {.Text = "キャンセル", .DialogResult = DialogResult.Cancel, .Location = New Point(205, 52)}

    Public Sub New()
        Text = "学部登録"
        Controls.AddRange({New Label With {.Text = "学部名", .Location = New Point(12, 19), .AutoSize = True}, txt学部名, btnOK, btnキャンセル})
        ClientSize = New Size(296, 88)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        AcceptButton = btnOK
        CancelButton = btnキャンセル
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' The name is trimmed before it is checked, so a name of only spaces counts as empty and
        ' the dialog stays open without a message.
        Dim 学部名 = txt学部名.Text.Trim
        If 学部名 = "" Then Exit Sub
        ' A duplicate name is refused against the cached list, and a Nothing list counts as empty.
        ' Only an exact match counts, so a name that differs by one character is registered.
        If If(ps運用ツール.学部c, {}).Any(Function(x) x.学部名 = 学部名) Then MsgBox("この学部は登録済みです") : Exit Sub
        Dim sc As New ServiceClientRun
        ' Each ServiceClientRunException sends the loop round to repeat AddDepartmentReturn, so it
        ' ends only on success. The returned faculty is appended to 学部c.
        Do
            Try
                Dim r = sc.RunFunc1(Of psService.学部, psService.学部)(AddressOf psApp.Service.AddDepartmentReturn,
                    New psService.学部 With {.スクールID = psApp.スクール.スクールID, .学部名 = 学部名}, "")
                ps運用ツール.学部c = If(ps運用ツール.学部c, {}).Concat({r}).ToArray
            Catch ex As ServiceClientRunException
                Continue Do
            End Try
            Exit Do
        Loop
        ' OK is set only after a faculty was added, which the caller can rely on.
        DialogResult = DialogResult.OK
    End Sub

End Class
