''' <summary>
''' Lets the user pick a CSV file, upload it through UserUserUploader, view the upload log and
''' expand a usage help area. The chosen path is written to the registry, and the label is then
''' redrawn from UserUserUploader.UserUploadFile. Form height doubles as the help toggle state: 180
''' means collapsed and 480 means expanded.
''' </summary>
Public Class ps利用者情報アップロード

    Private Sub ps利用者情報アップロード_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'フォームのアイコンを設定する
        Me.Icon = Dalrorio.DalrorioIcon

        '全てのコントロールにユーザー設定を反映させる
        DalrorioSettings.AllControls設定(Me, New Control() {Me.txt説明}, False)

        ' Start collapsed at exactly 180, because the usage link compares against this value to
        ' decide which way to toggle.
        Me.Height = 180
        フォーム再描画()
    End Sub

    Private Sub フォーム再描画()
        ' With no path set, a localized prompt is shown in place of a path.
        If UserUserUploader.UserUploadFile = "" Then
            Me.lblアップロードするCSVファイルの場所.Text = GetResourceString("r161121115946269", "IxleTia.LocalizeResourceString")

        Else
            Me.lblアップロードするCSVファイルの場所.Text = UserUserUploader.UserUploadFile
        End If
    End Sub

    Private Sub llblアップロードするCSVファイルを指定する_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblアップロードするCSVファイルを指定する.LinkClicked
        Dim dlg As New OpenFileDialog
        dlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        dlg.Filter = GetResourceString("r161119162138681", "IxleTia.LocalizeResourceString") & "(*.csvl;*.csv)|*.csv|" & _
            GetResourceString("r161116110224828", "IxleTia.LocalizeResourceString") & "(*.*)|*.*"
        ' Index 1 selects the first filter pair, the CSV entry, as the default.
        dlg.FilterIndex = 1
        dlg.Title = GetResourceString("r161121120155465", "IxleTia.LocalizeResourceString")
        dlg.RestoreDirectory = True
        dlg.CheckFileExists = True
        dlg.CheckPathExists = True
        If dlg.ShowDialog() = DialogResult.OK Then
            ' Save the path under the current user's key, then redraw so the label shows the new
            ' path.
            Dalrorio.SetRegistry(サブキー区分.CurrentUser_Dalrorio, "UserUploadFile", dlg.FileName)
            フォーム再描画()
        End If

    End Sub

    Private Sub llblアップロードする_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblアップロードする.LinkClicked
        If UserUserUploader.UserUploadFile = "" Then
            MsgBox(GetResourceString("r161121120238673", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If

        ' Checking both empty and missing files first means アップロード is only called with an existing
        ' path.
        If IO.File.Exists(UserUserUploader.UserUploadFile) = False Then
            MsgBox(GetResourceString("r161121120250589", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If

        Dim strMsg As String
        strMsg = UserUserUploader.アップロード()
        ' An empty return means success; any other text is treated as an error message and shown
        ' as is.
        If strMsg = "" Then
            '正常終了
            MsgBox(GetResourceString("r161119162303008", "IxleTia.LocalizeResourceString"))
            ' Setting DialogResult closes the form with OK when it was shown modally.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            'エラー終了
            MsgBox(strMsg)
        End If
    End Sub

    Private Sub llblアップロードログを表示する_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblアップロードログを表示する.LinkClicked
        ' Using disposes the log dialog once it closes.
        Using UpLog As New ps利用者情報アップロードログ
            UpLog.ShowDialog()
        End Using
    End Sub

    Private Sub llbl使い方_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbl使い方.LinkClicked
        ' Any height other than 180, such as after a manual resize, counts as expanded, so the
        ' click collapses the form back to 180.
        If Me.Height = 180 Then
            Me.llbl使い方.Text = GetResourceString("r161121120341760", "IxleTia.LocalizeResourceString") & "（" & GetResourceString("r161121120358874", "IxleTia.LocalizeResourceString") & "）"
            Me.Height = 480
        Else
            Me.llbl使い方.Text = GetResourceString("r161121120341760", "IxleTia.LocalizeResourceString")
            Me.Height = 180
        End If
    End Sub
End Class
