''' <summary>
''' Welcome step of activation that first applies the shared control settings, then picks one of two
''' localized notes by authentication method; only in the offline case is the title set to the
''' product name looked up by product ID. Abort sets DialogResult to No, while Next (or Enter) opens
''' a modeless ActivateForm(False) owned by this form, which stays open.
''' </summary>
Public Class ActivateFormWelcome

    Private Sub ActivateForm1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        DalrorioSettings.AllControls設定(Me, Nothing, False)
        If アクティベイト.認証方法 = 認証方法.オフライン Then
            lblオフラインmsg.Text = "※" & CommonCode.GetResourceString("r161119094236148", "IxleTia.LocalizeResourceString")
            タイトル.Text = Dalrorio.製品マスターc.FindBy製品ID(アクティベイト.製品ID).製品名
        Else
            lblオフラインmsg.Text = "※" & CommonCode.GetResourceString("r161119094251350", "IxleTia.LocalizeResourceString")

        End If

    End Sub
    Private Sub 中断_Click(sender As Object, e As EventArgs) Handles 中断.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub
    Private Sub 次へ_Click(sender As Object, e As EventArgs) Handles 次へ.Click
        Dim aform As New ActivateForm(False)
        aform.Owner = Me
        aform.Show()
    End Sub

    Private Sub ActivateForm1_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            次へ_Click(Nothing, Nothing)
        End If
    End Sub
End Class
