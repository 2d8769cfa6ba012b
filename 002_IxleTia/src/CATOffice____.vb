Option Strict Off
Public Class CATOffice区分選択

    ''' <summary>
    ''' 初期処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CATOffice区分選択_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'アイコンの設定
        Me.Icon = Dalrorio.DalrorioIcon

        'フォームのコントロールの設定を行う
        DalrorioSettings.AllControls設定(Me, New Control() {}, False)

    End Sub

    ''' <summary>
    ''' OKボタン押下
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' An empty result means nothing is selected. Leaving DialogResult unset keeps the modal
        ' dialog open, so the user can pick an option.
        If GetOffice区分() = "" Then
            MsgBox(CommonCode.GetResourceString("r180215140556215", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If
        '処理を終了し、OKを返す。
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' キャンセルボタン押下
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        '処理を終了し、Cancelを返す。
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' 選択されたOffice区分を返す。
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetOffice区分() As String
        ' Reads from the group box itself, so any new Office option must be placed inside
        ' gpOffice区分 for this to return it.
        Return CommonCode.グループボックス選択項目取得(gpOffice区分)
    End Function

End Class
