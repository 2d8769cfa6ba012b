Public Class ConditionOfflineAct
    ''' <summary>
    ''' The OK button closes this dialog with DialogResult.OK.
    ''' </summary>
    Private Sub ConditionOfflineAct_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Dalrorio.DalrorioIcon

        DalrorioSettings.AllControls設定(Me, New Control() {Me.cmb製品, Me.txt発行数}, False)
    End Sub


End Class
