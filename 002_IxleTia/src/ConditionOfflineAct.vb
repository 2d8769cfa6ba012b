Public Class ConditionOfflineAct
    ''' <summary>
    ''' The OK button closes this dialog with DialogResult.OK.
    ''' </summary>
    Private Sub ConditionOfflineAct_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Dalrorio.DalrorioIcon

        DalrorioSettings.AllControls設定(Me, New Control() {Me.cmb製品, Me.txt発行数}, False)
        ' The products of the product master, as the other issue dialogs list them ("ID：name", the ID as value).
        cmb製品.DataSource = Dalrorio.製品マスターc.Select(Function(x) New KeyValuePair(Of Integer, String)(x.製品ID, x.製品ID & "：" & x.製品名)).ToList
        cmb製品.DisplayMember = "Value"
        cmb製品.ValueMember = "Key"
    End Sub


End Class
