''' <summary>
''' Passes the DigitalLicenceCard path kind to Dalrorio.GetPath when the link is clicked.
''' </summary>
Public Class デジタルライセンスカード

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        [Dalrorio].GetPath(DalrorioPath.DigitalLicenceCard, "")
    End Sub
End Class
