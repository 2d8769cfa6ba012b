' Survey form that collects a grade, a humanities/science/general track and a
' national-public/private choice, then uploads them through the 試験ログ given to its constructor. The
' submit handler checks the internet connection and each required selection, maps the checked
' radio button of each group box to a fixed string, and closes with OK.
Imports IxleTia.psService

Public Class スタートアップスキルチェックアンケート
    Dim m_test As 試験ログ

    Private Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub
    ''' <summary>
    ''' The parameterless constructor is private, so this one must be used; m_test must be set
    ''' because submit calls it.
    ''' </summary>
    Public Sub New(test As 試験ログ)
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        m_test = test
    End Sub
    Private Sub スタートアップスキルチェックアンケート_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AllControls設定(Me, Nothing, False)
        Me.Icon = Dalrorio.DalrorioIcon
    End Sub

    Private Sub btn送信_Click(sender As System.Object, e As System.EventArgs) Handles btn送信.Click
        Try

            If Not CommonCode.インターネットに接続されているか Then
                MsgBox("インターネットに接続されていないため送信できません")
                Exit Sub
            End If

            ' SelectedIndex -1 means no grade was chosen.
            If cmb学年.SelectedIndex = -1 Then
                MsgBox("学年を入力してください")
                Exit Sub
            ElseIf SelectedItem(gp文系理系総合) Is Nothing Then
                MsgBox("文系理系総合を入力してください")
                Exit Sub
            ElseIf SelectedItem(gp国公立私立) Is Nothing Then
                MsgBox("国公立私立を入力してください")
                Exit Sub
            End If

            Dim 短文系理系総合 As String = SelectedValue(SelectedItem(gp文系理系総合))
            Dim 短国公立私立 As String = SelectedValue(SelectedItem(gp国公立私立))

            m_test.スキルチェックアンケートアップロード(cmb学年.SelectedItem, 短文系理系総合, 短国公立私立)
            MsgBox("アンケートへご協力いただきありがとうございました。")
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            MsgBox("アンケートへご協力いただきありがとうございました。")
            Me.DialogResult = DialogResult.Cancel
        End Try

    End Sub

    ''' <summary>
    ''' Returns the first checked RadioButton among the group's direct child controls, or Nothing
    ''' when none is checked.
    ''' </summary>
    Function SelectedItem(gp As GroupBox) As RadioButton
        For Each c As Object In gp.Controls
            If TypeName(c) = "RadioButton" Then
                If c.Checked = True Then
                    Return c
                End If
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Matches by control name, so a button other than the five listed yields an empty string.
    ''' </summary>
    Function SelectedValue(rb As RadioButton) As String
        Select Case rb.Name
            Case rb文系.Name
                Return "文系"
            Case rb理系.Name
                Return "理系"
            Case rb総合.Name
                Return "総合系"

            Case rb国公立.Name
                Return "国公立"
            Case rb私立.Name
                Return "私立"

            Case Else
                Return ""
        End Select
    End Function


End Class
