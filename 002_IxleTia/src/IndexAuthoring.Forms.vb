' The learning-field builder the index screen's 学習分野ビルダ編集 opens: it edits the learning fields of the
' current subject's question data through 学習分野c (Add, Remove) and 学習分野 (学習分野名, 更新).

''' <summary>The current subject's learning fields: add, rename, delete.</summary>
Public Class 学習分野Builder
    Inherits Form

    ''' <summary>
    ''' Lists one row per learning field, showing its ID and name; only one row can be selected, and
    ''' HideSelection is off so the selected row stays highlighted while the textbox or buttons have
    ''' focus.
    ''' </summary>
    Friend WithEvents list学習分野 As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .MultiSelect = False, .HideSelection = False}
    Friend WithEvents txt学習分野名 As New TextBox With {.Location = New Point(8, 10), .Width = 260}
    Friend WithEvents btn追加 As New Button With {.Text = "追加", .Location = New Point(276, 8), .Width = 60}
    Friend WithEvents btn更新 As New Button With {.Text = "更新", .Location = New Point(340, 8), .Width = 60}
    Friend WithEvents btn削除 As New Button With {.Text = "削除", .Location = New Point(404, 8), .Width = 60}
    ''' <summary>
    ''' DialogResult Cancel closes the form when it is shown as a dialog, and it is also registered
    ''' as the CancelButton so Esc does the same.
    ''' </summary>
    Friend WithEvents btn閉じる As New Button With {.Text = "閉じる", .Location = New Point(468, 8), .Width = 60, .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "学習分野ビルダ"
        list学習分野.Columns.Add("学習分野ID", 80)
        list学習分野.Columns.Add("学習分野名", 340)
        Dim 下 As New Panel With {.Dock = DockStyle.Bottom, .Height = 40}
        下.Controls.AddRange({txt学習分野名, btn追加, btn更新, btn削除, btn閉じる})
        Controls.Add(list学習分野)
        Controls.Add(下)
        ClientSize = New Size(540, 320)
        StartPosition = FormStartPosition.CenterParent
        CancelButton = btn閉じる
    End Sub

    ''' <summary>
    ''' The list is filled at Load from the collection as it stands when the form opens.
    ''' </summary>
    Private Sub 学習分野Builder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = DalrorioIcon
        list学習分野再描画()
    End Sub

    ''' <summary>
    ''' Clears and rebuilds every row from Dalrorio.学習分野c; column 0 holds the ID as text, which
    ''' 選択された学習分野 parses back with CInt, so that column must stay the numeric ID.
    ''' </summary>
    Private Sub list学習分野再描画()
        list学習分野.Items.Clear()
        For Each k As 学習分野 In Dalrorio.学習分野c
            list学習分野.Items.Add(New ListViewItem({CStr(k.学習分野ID), k.学習分野名}))
        Next
    End Sub

    ''' <summary>
    ''' Gives Nothing when no row is selected; otherwise it looks the field up again by the selected
    ''' row's ID on each read.
    ''' </summary>
    Private ReadOnly Property 選択された学習分野 As 学習分野
        Get
            If list学習分野.SelectedItems.Count = 0 Then Return Nothing
            Return Dalrorio.学習分野c.FindBy学習分野ID(CInt(list学習分野.SelectedItems(0).Text))
        End Get
    End Property

    ''' <summary>
    ''' Copies the selected field's name into the textbox so 更新 starts from the current name;
    ''' clearing the selection leaves the textbox unchanged.
    ''' </summary>
    Private Sub list学習分野_SelectedIndexChanged(sender As Object, e As EventArgs) Handles list学習分野.SelectedIndexChanged
        If 選択された学習分野 IsNot Nothing Then txt学習分野名.Text = 選択された学習分野.学習分野名
    End Sub

    ''' <summary>
    ''' An empty name is refused; otherwise a new entry is added, named, passed to 更新, and the list
    ''' is redrawn from the collection.
    ''' </summary>
    Private Sub btn追加_Click(sender As Object, e As EventArgs) Handles btn追加.Click
        If txt学習分野名.Text = "" Then
            MsgBox("学習分野名を入力してください")
            Exit Sub
        End If
        Dim k = Dalrorio.学習分野c.Add()
        k.学習分野名 = txt学習分野名.Text
        k.更新()
        list学習分野再描画()
    End Sub

    ''' <summary>
    ''' Needs a selected row, then writes the textbox text to that field and calls 更新.
    ''' </summary>
    Private Sub btn更新_Click(sender As Object, e As EventArgs) Handles btn更新.Click
        Dim k = 選択された学習分野
        If k Is Nothing Then
            MsgBox(GetResourceString("r161119125756179", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If
        k.学習分野名 = txt学習分野名.Text
        k.更新()
        list学習分野再描画()
    End Sub

    Private Sub btn削除_Click(sender As Object, e As EventArgs) Handles btn削除.Click
        Dim k = 選択された学習分野
        If k Is Nothing Then
            MsgBox(GetResourceString("r161119125756179", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If
        ' Removes by key, passing the ID in an object array; the redraw drops the selection, but
        ' the textbox keeps the deleted name.
        Dalrorio.学習分野c.Remove(New Object() {k.学習分野ID})
        list学習分野再描画()
    End Sub
End Class
