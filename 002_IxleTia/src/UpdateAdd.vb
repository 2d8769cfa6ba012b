''' <summary>
''' アップデート追加: the entry of one update for アップデートと同期's 追加 (kind, subject, container, blob
''' name, the local file that goes up as that blob, 概要, 詳細, スタッフコメント, automatic and
''' semi-automatic). OK makes アップデート, registered as of that moment.
''' </summary>
Public Class アップデート追加
    Inherits Form

    ''' <summary>
    ''' A drop-down list, so the text is always one of the enum's names and the Enum.Parse in
    ''' btnOK_Click can resolve it.
    ''' </summary>
    Friend WithEvents cmbアップデート区分 As New ComboBox With {.Location = New Point(120, 12), .Width = 200, .DropDownStyle = ComboBoxStyle.DropDownList}
    ''' <summary>
    ''' Not a drop-down list, so a subject ID can also be typed in, and the typed text is stored as
    ''' is.
    ''' </summary>
    Friend WithEvents cmb科目ID As New ComboBox With {.Location = New Point(120, 40), .Width = 200}
    Friend WithEvents cmbコンテナ名 As New ComboBox With {.Location = New Point(120, 68), .Width = 200, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents txtファイル As New TextBox With {.Location = New Point(120, 96), .Width = 280}
    Friend WithEvents btn参照 As New Button With {.Text = "参照", .Location = New Point(405, 94), .Width = 45}
    Friend WithEvents txtブロブ名 As New TextBox With {.Location = New Point(120, 124), .Width = 330}
    Friend WithEvents txtアップデート概要 As New TextBox With {.Location = New Point(120, 152), .Width = 330}
    Friend WithEvents txtアップデート詳細 As New TextBox With {.Location = New Point(120, 180), .Size = New Size(330, 70), .Multiline = True}
    Friend WithEvents txtスタッフコメント As New TextBox With {.Location = New Point(120, 258), .Width = 330}
    Friend WithEvents ck自動アップデート As New CheckBox With {.Text = "自動アップデート", .Location = New Point(120, 286), .AutoSize = True}
    Friend WithEvents ck準自動アップデート As New CheckBox With {.Text = "準自動アップデート", .Location = New Point(250, 286), .AutoSize = True}
    Friend WithEvents btnOK As New Button With {.Text = "OK", .Location = New Point(294, 316)}
    ''' <summary>
    ''' Its DialogResult closes the dialog without a handler, so m_アップデート stays Nothing after a
    ''' cancel.
    ''' </summary>
    Friend WithEvents btnキャンセル As New Button With {.Text = "キャンセル", .Location = New Point(375, 316), .DialogResult = DialogResult.Cancel}

    ''' <summary>
    ''' Set only in btnOK_Click; the アップデート property returns it.
    ''' </summary>
    Private m_アップデート As DalrorioCloudService.アップデート

    Public Sub New()
        Text = "アップデート追加"
        Dim y = 15
        ' The labels are stacked 28 pixels apart: 15, 43, 71 … 183 for アップデート詳細. The next step
        ' would be 211, inside the 70-pixel multiline box, so スタッフコメント gets its own position
        ' below.
        For Each l In {"アップデート区分", "科目ID", "コンテナ名", "ファイル", "ブロブ名", "アップデート概要", "アップデート詳細"}
            Controls.Add(New Label With {.Text = l, .Location = New Point(12, y), .AutoSize = True})
            y += 28
        Next
        Controls.Add(New Label With {.Text = "スタッフコメント", .Location = New Point(12, 261), .AutoSize = True})
        Controls.AddRange({cmbアップデート区分, cmb科目ID, cmbコンテナ名, txtファイル, btn参照, txtブロブ名, txtアップデート概要, txtアップデート詳細,
                           txtスタッフコメント, ck自動アップデート, ck準自動アップデート, btnOK, btnキャンセル})
        cmbアップデート区分.Items.AddRange([Enum].GetNames(GetType(DalrorioCloudService.UpdateType)))
        ' Selecting the first item keeps the text from being empty when OK is pressed straight
        ' away, since Enum.Parse would throw on "".
        cmbアップデート区分.SelectedIndex = 0
        cmbコンテナ名.Items.AddRange([Enum].GetNames(GetType(DalrorioCloudContainerType)))
        cmbコンテナ名.SelectedIndex = 0
        cmb科目ID.Items.AddRange(Dalrorio.科目マスターc.Select(Function(x) x.科目ID).ToArray)
        ClientSize = New Size(462, 350)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        ' Enter runs btnOK_Click and Esc cancels.
        AcceptButton = btnOK : CancelButton = btnキャンセル
    End Sub

    ''' <summary>The update entered, made when OK was pressed (Nothing before).</summary>
    Public ReadOnly Property アップデート As DalrorioCloudService.アップデート
        Get
            Return m_アップデート
        End Get
    End Property

    ''' <summary>The local file that goes up to the blob storage as the update's blob ("" for none).</summary>
    Public ReadOnly Property ファイル As String
        Get
            ' Returned as typed or picked; whether the file exists is not checked here.
            Return txtファイル.Text
        End Get
    End Property

    Private Sub btn参照_Click(sender As Object, e As EventArgs) Handles btn参照.Click
        Dim dlg As New OpenFileDialog
        ' On cancel, every field keeps its value.
        If dlg.ShowDialog <> DialogResult.OK Then Exit Sub
        txtファイル.Text = dlg.FileName
        ' The blob name is filled only when it is empty, so a name already typed is kept. For
        ' example, C:\work\a.zip gives a.zip.
        If txtブロブ名.Text = "" Then txtブロブ名.Text = IO.Path.GetFileName(dlg.FileName)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' The kind is stored as the integer value of the enum member named in the combo box, and
        ' the time is the UTC moment of the click. The file itself does not go up here; the caller
        ' reads ファイル.
        m_アップデート = New DalrorioCloudService.アップデート With {
            .アップデート区分 = CInt([Enum].Parse(GetType(DalrorioCloudService.UpdateType), cmbアップデート区分.Text)), .科目ID = cmb科目ID.Text,
            .コンテナ名 = cmbコンテナ名.Text, .ブロブ名 = txtブロブ名.Text, .アップデート時刻 = Date.UtcNow,
            .アップデート概要 = txtアップデート概要.Text, .アップデート詳細 = txtアップデート詳細.Text, .スタッフコメント = txtスタッフコメント.Text,
            .自動アップデート = ck自動アップデート.Checked, .準自動アップデート = ck準自動アップデート.Checked}
        ' Setting DialogResult closes the modal dialog and hands OK back to ShowDialog.
        DialogResult = DialogResult.OK
    End Sub
End Class
