''' <summary>
''' Edits the fake client PC settings stored under the CurrentUser_Staff registry subkey. Load reads
''' six values, each with a default when nothing is saved yet: feature off, Office installed,
''' Windows10, Office2016, custom name off and "FakePC1". It also fills both version lists from enum
''' names, so a saved name comes back as the combo text. OK writes the same six keys back and
''' returns DialogResult.OK, while Cancel writes nothing. The key names in the load and save
''' handlers must stay identical, or a setting will read back as its default.
''' </summary>
Public Class FakeClientPC

    Private Sub FakeClientPC_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        'アイコンの設定
        Me.Icon = Dalrorio.DalrorioIcon

        Me.ckFakeClientPC.Checked = Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, "FakeClientPC", False)
        Me.ckOfficeInstalled.Checked = Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, "FakeClientPCOfficeInstalled", True)

        ' Items are added before Text is set below, so the stored version name can match an entry
        ' in the list.
        Me.cmbWindowsVersion.Items.Add(WindowsVersion.Windows10.ToString)
        Me.cmbWindowsVersion.Items.Add(WindowsVersion.Windows81.ToString)
        Me.cmbWindowsVersion.Items.Add(WindowsVersion.Windows8.ToString)
        Me.cmbWindowsVersion.Items.Add(WindowsVersion.Windows7.ToString)
        Me.cmbWindowsVersion.Items.Add(WindowsVersion.WindowsVista.ToString)
        Me.cmbWindowsVersion.Text = Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, "FakeClientPCWindowsVersion", WindowsVersion.Windows10.ToString)

        Me.cmbOfficeVersion.Items.Add(OfficeVersion.Office2016.ToString)
        Me.cmbOfficeVersion.Items.Add(OfficeVersion.Office2013.ToString)
        Me.cmbOfficeVersion.Items.Add(OfficeVersion.Office2010.ToString)
        Me.cmbOfficeVersion.Items.Add(OfficeVersion.Office2007.ToString)
        Me.cmbOfficeVersion.Text = Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, "FakeClientPCOfficeVersion", OfficeVersion.Office2016.ToString)

        Me.ckFakePCName.Checked = Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, "FakeClientPCNameEnable", False)
        ' The default name applies only when no name has been saved yet.
        Me.cmbPCName.Text = Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, "FakeClientPCName", "FakePC1")

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        ' Every value is saved whatever the checkbox states, so the versions and name persist even
        ' while the fake PC or custom name is switched off.
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "FakeClientPC", Me.ckFakeClientPC.Checked)
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "FakeClientPCOfficeInstalled", Me.ckOfficeInstalled.Checked)
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "FakeClientPCWindowsVersion", Me.cmbWindowsVersion.Text)
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "FakeClientPCOfficeVersion", Me.cmbOfficeVersion.Text)

        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "FakeClientPCNameEnable", Me.ckFakePCName.Checked)
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "FakeClientPCName", Me.cmbPCName.Text)

        ' Assigning DialogResult closes a modally shown form and reports OK to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
