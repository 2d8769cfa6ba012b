' ps選択: the selection dialog the premium tools open (message, list to pick from, "register later"
' box, OK/Cancel). Callers set Text, lblMsg, the list's columns and items, and read SelectedItems.
Public Class ps選択
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblMsg As New Label With {.Dock = DockStyle.Top, .AutoSize = False, .Height = 48}
    Friend WithEvents lv選択 As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .HideSelection = False}
    Friend WithEvents ck後で登録する As New CheckBox With {.Text = "後で登録する", .AutoSize = True, .Location = New Point(8, 12)}
    Friend WithEvents btnOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(200, 8)}
    Friend WithEvents btnキャンセル As New Button With {.Text = "キャンセル", .DialogResult = DialogResult.Cancel, .Location = New Point(285, 8)}

    Public Sub New()
        Dim pn As New Panel With {.Dock = DockStyle.Bottom, .Height = 40}
        pn.Controls.AddRange({ck後で登録する, btnOK, btnキャンセル})
        Controls.AddRange({lv選択, pn, lblMsg})
        ClientSize = New Size(370, 360)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        AcceptButton = btnOK
        CancelButton = btnキャンセル
    End Sub

    Private Sub lv選択_DoubleClick(sender As Object, e As EventArgs) Handles lv選択.DoubleClick
        DialogResult = DialogResult.OK
    End Sub

End Class
