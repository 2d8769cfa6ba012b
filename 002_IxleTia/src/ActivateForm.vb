''' <summary>
''' The licence activation form: the serial number is entered (formatted XXXXX-XXXXX as typed) and
''' アクティベイト.認証する activates this PC with it. ActivateFormWelcome opens it modeless and owned
''' (メニューから False): an activation closes the welcome with OK, and StartUp starts again. The start
''' menu's licence menus show it as a dialog (メニューから True): an activation closes it with OK.
''' </summary>
Public Class ActivateForm
    Inherits Form

    Friend WithEvents txtシリアルNO As New TextBox With {.Location = New Point(16, 48), .Width = 300}
    Friend WithEvents btnOK As New Button With {.Text = "認証する", .Location = New Point(130, 88), .Width = 90}
    Friend WithEvents btnキャンセル As New Button With {.Text = "キャンセル", .Location = New Point(226, 88), .Width = 90, .DialogResult = DialogResult.Cancel}
    Private lblシリアルNO As New Label With {.Text = "シリアルNOを入力してください", .Location = New Point(16, 20), .AutoSize = True}
    Private Formatter As New SerialNOFormatter
    Private m_メニューから As Boolean

    ''' <summary>The subjects to activate; Nothing: every installed subject of the serial number's product.</summary>
    Public Property 科目ID As String()
    ''' <summary>Recorded with this PC's activation on the service (認証.認証理由).</summary>
    Public Property 認証理由 As String = ""

    Public Sub New(ByVal メニューから As Boolean)
        m_メニューから = メニューから
        Text = "ライセンス認証"
        ClientSize = New Size(336, 128)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        TopMost = True
        Controls.AddRange({lblシリアルNO, txtシリアルNO, btnOK, btnキャンセル})
        AcceptButton = btnOK
        CancelButton = btnキャンセル
    End Sub

    Private Sub ActivateForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = DalrorioIcon
        AllControls設定(Me, {txtシリアルNO}, False)
    End Sub

    Private Sub txtシリアルNO_TextChanged(sender As Object, e As EventArgs) Handles txtシリアルNO.TextChanged
        Formatter.Format(txtシリアルNO)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Not アクティベイト.認証する(txtシリアルNO.Text, 科目ID, 認証理由) Then Exit Sub
        MsgBox("ライセンス認証が完了しました", MsgBoxStyle.Information)
        If m_メニューから Then
            Me.DialogResult = DialogResult.OK
        Else
            Me.Owner.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        Me.Close()
    End Sub
End Class
