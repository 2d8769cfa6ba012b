' Fills the customer and product drop-downs with ID and label pairs, checks the search conditions
' on a serial-number search form, and then runs the search. Each combo puts a -1 placeholder pair
' first, so index 0 means nothing is chosen; the reset and search handlers rely on that index. A
' valid search calls ダウンロード and then rebinds the serial list view.
Option Explicit On

Imports Microsoft.VisualBasic

Partial Public Class シリアルNO検索
    Inherits System.Windows.Forms.Form

    Private Sub cmb販売先_バインド()
        cmb販売先.Items.Add("--- 選択してください ---")

        ' Each pair's Key becomes the combo's selected value and its Value the shown text, so ID 5
        ' named A shows as "5：A".
        Dim data As New List(Of KeyValuePair(Of Integer, String))

        data.Add(New KeyValuePair(Of Integer, String)(-1, "--- 選択してください ---"))

        For Each rec As DalrorioCloudService.販売先 In m_Customers
            data.Add(New KeyValuePair(Of Integer, String)(rec.販売先ID, rec.販売先ID & "：" & rec.販売先名))
        Next

        cmb販売先.DataSource = data
        cmb販売先.DisplayMember = "Value"
        cmb販売先.ValueMember = "Key"


    End Sub
    Private Sub cmb製品ID_バインド()

        Dim data As New List(Of KeyValuePair(Of Integer, String))

        data.Add(New KeyValuePair(Of Integer, String)(-1, "--- 選択してください ---"))

        For Each rec As 製品マスター In Dalrorio.製品マスターc
            data.Add(New KeyValuePair(Of Integer, String)(rec.製品ID, rec.製品ID & "：" & rec.製品名))
        Next

        cmb製品ID.DataSource = data
        cmb製品ID.DisplayMember = "Value"
        cmb製品ID.ValueMember = "Key"

    End Sub

    Private Sub btn検索条件リセット_Click(sender As Object, e As EventArgs) Handles btn検索条件リセット.Click

        txtシリアルNO.Text = ""
        txtシリアル管理NOfrom.Text = ""
        txtシリアル管理NOto.Text = ""
        txt検索条件_備考.Text = ""
        cmb販売先.SelectedIndex = 0

    End Sub

    Private Sub btn検索_Click(sender As Object, e As EventArgs) Handles btn検索.Click

        ' Only the from box counts as a management-number condition, so text in the to box alone
        ' is rejected here.
        If txtシリアル管理NOfrom.Text = "" AndAlso txtシリアルNO.Text = "" AndAlso _
            txt検索条件_備考.Text = "" AndAlso cmb販売先.SelectedIndex = 0 _
        Then
            MsgBox("検索条件を入力してください")
            Exit Sub
        End If

        If txtシリアル管理NOfrom.Text <> "" AndAlso txtシリアルNO.Text <> "" Then
            MsgBox("シリアル管理NOとシリアルNOを同時に検索することはできません")
            Exit Sub
        End If

        ダウンロード()
        lvシリアル_バインド()
    End Sub

End Class
