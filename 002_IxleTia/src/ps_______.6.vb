''' <summary>
''' A modal dialog that collects a new user's login ID, name, course and department. On load it
''' fills the course list from psApp.コースc and the department list from ps運用ツール.学部c, then focuses the
''' name box. OK first checks that the login ID and name are non-empty and that the ID is not
''' "administrator" in any letter case. It then asks the service whether the current school already
''' has a user or an admin with that ID, and sets DialogResult.OK only when neither exists. It saves
''' nothing itself.
''' </summary>
Public Class ps新規登録利用者

    Private Sub psStメニュー_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.Icon = DalrorioIcon
        AllControls設定(Me, {txt利用者ログインID, txt利用者名, cmb利用者コース, cmb学部}, False)
        Call cmb利用者コースバインド()
        Call cmb学部_データバインド()
        txt利用者名.Focus()
    End Sub
    Sub cmb利用者コースバインド()

        Dim 利用者コース1 As New List(Of KeyValuePair(Of Integer?, String))
        利用者コース1.Add(New KeyValuePair(Of Integer?, String)(-1, GetResourceString("r161119174830062", "IxleTia.LocalizeResourceString")))
        For Each key In psApp.コースc
            利用者コース1.Add(New KeyValuePair(Of Integer?, String)(key.コースID, key.コース名))
        Next
        cmb利用者コース.DataSource = 利用者コース1.ToArray
        ' With "Key" as ValueMember, SelectedValue yields the Integer? course ID, or -1 for the
        ' leading entry.
        cmb利用者コース.ValueMember = "Key"
        cmb利用者コース.DisplayMember = "Value"
    End Sub
    Sub cmb学部_データバインド()
        ' The list is rebuilt from scratch, so calling this again after departments change leaves
        ' no duplicates. Items are names only, so the selection gives a name, not an ID.
        cmb学部.Items.Clear()
        cmb学部.Items.Add("")
        For Each col In ps運用ツール.学部c.OrderBy(Function(x) x.学部ID)
            cmb学部.Items.Add(col.学部名)
        Next
    End Sub
    Private Sub psログイン_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Here back is actually the forward flag: Enter moves to the next control and
            ' Shift+Enter to the previous one, wrapping at the ends.
            Dim back As Boolean = (e.Modifiers <> Keys.Shift)
            SelectNextControl(ActiveControl, back, True, True, True)
            e.Handled = True
        End If
    End Sub
    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btn学部登録_Click(sender As Object, e As EventArgs) Handles btn学部登録.Click

        Dim frm As New ps学部
        frm.Owner = Me
        frm.ShowDialog()
        ' Rebinding after the department dialog closes makes newly added departments selectable
        ' here.
        cmb学部_データバインド()
        ' The owner is ps運用ツール or ps管理ツール (which rebinds its own list after this dialog).
        TryCast(Me.Owner, ps運用ツール)?.cmb学部_データバインド()

    End Sub

    Private Async Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Me.txt利用者ログインID.Text = "" Then
            MsgBox(GetResourceString("r161120085914014", "IxleTia.LocalizeResourceString"), vbOKOnly) '利用者ログインIDを設定してください。
            Exit Sub
        End If
        If Me.txt利用者名.Text = "" Then
            MsgBox(GetResourceString("r161120085926872", "IxleTia.LocalizeResourceString"), vbOKOnly) '利用者名を設定してください。
            Exit Sub
        End If
        If LCase(Me.txt利用者ログインID.Text) = "administrator" Then
            MsgBox(GetResourceString("r161122133759153", "IxleTia.LocalizeResourceString"), vbOKOnly) '"administrator"はログインID名に使用できません。
            Exit Sub
        End If

        Dim ser As New ServiceClientRun

        Dim ret既存user As Integer?

        Dim ret既存Admin As Integer?
        ' Both lookups rerun whenever ServiceClientRunException is caught. Any other exception is
        ' rethrown and ends the click.
        While True
            Try

                ret既存user = Await ser.RunFunc2Async(Of String, String, Integer?)(AddressOf psApp.Service.GetUserIDByLoginIDAsync, psApp.スクール.スクールID, Me.txt利用者ログインID.Text, "")
                ret既存Admin = Await ser.RunFunc2Async(Of String, String, Integer?)(AddressOf psApp.Service.GetAdminIDByLoginIDAsync, psApp.スクール.スクールID, Me.txt利用者ログインID.Text, "")
                Exit While

            Catch ex As ServiceClientRunException
            Catch ex As Exception
                Throw ex
            End Try
        End While
        ' A clash with an existing user is reported before a clash with an admin.
        If ret既存user.HasValue Then
            MsgBox(GetResourceString("r161119163545932", "IxleTia.LocalizeResourceString"), vbOKOnly) '同じ「利用者ログインID」がすでに登録されてます。変更してください。
            Exit Sub
        End If
        If ret既存Admin.HasValue Then
            MsgBox(GetResourceString("r161119163515006", "IxleTia.LocalizeResourceString"), vbOKOnly) '同じ「利用者ログインID」がすでに登録されてます。変更してください。
            Exit Sub
        End If

        ' Setting DialogResult closes the modal dialog and hands OK back to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub


End Class
