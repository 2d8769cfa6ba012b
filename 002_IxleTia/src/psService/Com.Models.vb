' Classes psService/Com.vb uses and no file holds: the manual page list entry and the dialog that
' runs a psApp start-up task while a waiting message shows.

''' <summary>An entry of マニュアルManager.マニュアルページc.</summary>
Public Class マニュアルページ
End Class

''' <summary>
''' Runs the task of its 非同期処理タイプ when shown; OK when it ends, Abort (after the message)
''' when it fails.
''' </summary>
Public Class 非同期処理
    Inherits System.Windows.Forms.Form

    Public Enum 非同期処理タイプ
        psApp_初期設定Async_ログイン
    End Enum

    Private ReadOnly m_タイプ As 非同期処理タイプ

    Public Sub New(ByVal タイプ As 非同期処理タイプ)
        m_タイプ = タイプ
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.ControlBox = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Size = New Size(320, 100)
        Me.Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
            .Text = CommonCode.GetResourceString("r161119172358631", "IxleTia.LocalizeResourceString")})
    End Sub

    Private Async Sub 非同期処理_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Select Case m_タイプ
                Case 非同期処理タイプ.psApp_初期設定Async_ログイン
                    Await psApp.初期設定Async_ログイン()
            End Select
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.DialogResult = DialogResult.Abort
        End Try
    End Sub

End Class
