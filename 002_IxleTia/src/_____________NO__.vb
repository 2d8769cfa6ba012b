''' <summary>
''' Form that fills a product combo box from Dalrorio.製品マスターc when it loads.
''' </summary>
Public Class オンライン購入者用シリアルNO発行

    Private Sub オンライン購入者用シリアルNO発行_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = DalrorioIcon
        AllControls設定(Me, New Control() {cmb製品, txtMemo}, False)
        cmb製品_バインド()
    End Sub

    Private Sub cmb製品_バインド()
        Me.cmb製品.Items.Clear()
        Dim l As New List(Of KeyValuePair(Of String, String))
        For Each x As 製品マスター In Dalrorio.製品マスターc
            ' Key holds the product ID as text and Value shows "ID：name", for example "12：name".
            l.Add(New KeyValuePair(Of String, String)(CStr(x.製品ID), CStr(x.製品ID) & "：" & x.製品名))
        Next
        cmb製品.DataSource = l
        cmb製品.DisplayMember = "Value"
        cmb製品.ValueMember = "Key"
        ' Selecting index 0 needs at least one product in the list.
        cmb製品.SelectedIndex = 0
    End Sub
End Class
