''' <summary>
''' Dialog for one 講座単元ID that shows its 講座名 and 単元名, and fills date, hour, minute,
''' capacity-checkbox and capacity controls from the matching 講座単元 in 出席管理Model, or uses defaults
''' when none matches. OK and Enter close with DialogResult.OK only after the capacity check passes.
''' Cancel closes with Cancel. The form writes no data itself.
''' </summary>
Public Class 講座単元設定
    Private m_講座単元ID As String
    Public Sub New(ByVal _講座単元ID As String)
        m_講座単元ID = _講座単元ID
        InitializeComponent()
    End Sub
    Public ReadOnly Property 講座単元ID As String
        Get
            Return m_講座単元ID
        End Get
    End Property
    Public ReadOnly Property 講座ID As Integer
        Get
            Return psService.講座単元.Get講座IDFrom講座単元ID(講座単元ID)
        End Get
    End Property
    Public ReadOnly Property 単元ID As Integer
        Get
            Return psService.講座単元.Get単元IDFrom講座単元ID(講座単元ID)
        End Get
    End Property
    Public ReadOnly Property 講座単元 As psService.講座単元
        Get
            ' Queried again on every access, and returns Nothing when no entry has this ID.
            Return 出席管理Model.講座単元c.Where(Function(x) x.講座単元ID = m_講座単元ID).FirstOrDefault
        End Get
    End Property
    Private Sub 講座単元設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = DalrorioIcon

        AllControls設定(Me, {開催日, cmb時, cmb分, txt定員}, False)
        lbl講座名.Text = "講座名：" & 出席管理Model.講座c.Where(Function(x) x.講座ID = 講座ID).FirstOrDefault.講座名
        lbl単元名.Text = "単元名：" & 出席管理Model.単元c.Where(Function(x) x.単元ID = 単元ID).FirstOrDefault.単元名

        For i As Integer = 0 To 23
            cmb時.Items.Add(i)
        Next
        For i As Integer = 0 To 59
            ' Minute items are two-digit strings, so SelectedItem must be given as a string such
            ' as "05". Hour items are Integers.
            cmb分.Items.Add(Format(i, "00"))
        Next

        ' With no matching entry the form starts at today, 10:00, with an empty capacity.
        If 講座単元 Is Nothing Then
            開催日.Value = Today
            cmb時.SelectedItem = 10
            cmb分.SelectedItem = "00"
            txt定員.Text = ""
            Return
        End If

        開催日.Value = 講座単元.開催日時.Value.Date
        ' For example, a 開催日時 of 14:05 selects hour 14 and minute "05".
        cmb時.SelectedItem = Date.Parse(講座単元.開催日時.Value).Hour
        cmb分.SelectedItem = Format(Date.Parse(講座単元.開催日時.Value).Minute, "00")
        ck定員を設定する.Checked = 講座単元.定員を設定する.Value

        If 講座単元.定員.HasValue Then
            txt定員.Text = 講座単元.定員.Value
        Else
            txt定員.Text = ""
        End If

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Capacity is checked only while the checkbox is ticked. Text such as "abc" shows the
        ' message and keeps the form open.
        If ck定員を設定する.Checked AndAlso Not IsNumeric(txt定員.Text) Then
            MsgBox("定員が不適切です")
            Return
        End If
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub ck定員を設定する_CheckedChanged(sender As Object, e As EventArgs) Handles ck定員を設定する.CheckedChanged
        Dim ck = DirectCast(sender, CheckBox)
        txt定員.Enabled = ck.Checked
        lbl定員.Enabled = ck.Checked
    End Sub

    Private Sub psログイン_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Passes Nothing for both arguments, which btnOK_Click never reads.
            btnOK_Click(Nothing, Nothing)
        End If
    End Sub
End Class
