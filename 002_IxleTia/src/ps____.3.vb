''' <summary>
''' Lets the user turn the premium system on or off and sends that choice as one admin-action
''' command. On load it sets the checkbox from an initial value, shows the stored school ID, and
''' locks the checkbox and hides the reset link when Dalrorio forbids disabling. OK and reset each
''' send one command, returning OK, or Cancel if the command throws. Enter moves focus between
''' controls.
''' </summary>
Public Class ps初期設定

  ''' <summary>
  ''' フォームLoad時
  ''' </summary>
  Private Sub psStメニュー_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
    '自作フォームはそのまま使うと、アイコンが表示されない場合にタスクバー上にデフォルトのフォームアイコンが表示されてしまいます。
    Me.Icon = Dalrorio.DalrorioIcon

    'フォーム初期設定
    DalrorioSettings.AllControls設定(Me, Nothing, False)

    Dim dbスクールID As String

    ' When disabling is forbidden, the user cannot change the checkbox.
    ckプレミアムシステムを有効にする.Enabled = Not Dalrorio.プレミアムシステムの無効化を禁ずる
    ckプレミアムシステムを有効にする.Checked = psApp.プレミアムシステム有効_初期値
    llbl初期設定リセット.Visible = Not Dalrorio.プレミアムシステムの無効化を禁ずる

    ' An empty result, the default passed here, is shown as not registered.
    dbスクールID = Dalrorio.AdminActionManager.AdminAction読み込み("psスクールID", "")
    If dbスクールID = "" Then
      lblスクールID.Text = "スクールID：未登録"
    Else
      lblスクールID.Text = "スクールID：" & dbスクールID
    End If

    ' Staff-only text showing the raw flag values and the configured school ID.
    lbl設定情報_スタッフ.Text = "プレミアムシステムの無効化を禁ずる：" & Dalrorio.プレミアムシステムの無効化を禁ずる _
            & vbCrLf & "スクールIDを登録する：" & Dalrorio.スクールIDを登録する _
            & vbCrLf & "スクールID：" & Dalrorio.スクールIDを登録する_スクールID

    lbl設定情報_スタッフ.Visible = Dalrorio.スタッフ専用
  End Sub

  Private Sub OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
    Try
      '「プレミアムシステムを有効にする」がTrueならば
      If ckプレミアムシステムを有効にする.Checked Then
        ' The command is "psInitialSettings enabled,schoolID,False,False". Without a school ID the
        ' second field is left empty, giving "psInitialSettings True,,False,False".
        If Dalrorio.スクールIDを登録する Then
          'スクールID がある場合ならば
          Dalrorio.AdminActionManager.AdminAction実行("psInitialSettings " & ckプレミアムシステムを有効にする.Checked & "," & Dalrorio.スクールIDを登録する_スクールID & "," & False & "," & False)
        Else
          'スクールID がない場合ならば
          Dalrorio.AdminActionManager.AdminAction実行("psInitialSettings " & ckプレミアムシステムを有効にする.Checked & ",," & False & "," & False)
        End If
      Else
        '「プレミアムシステムを有効にする」がFalseならば
        'チェックを外した場合は無効にするのみ
        Dalrorio.AdminActionManager.AdminAction実行("psInitialSettings " & ckプレミアムシステムを有効にする.Checked & ",," & False & "," & False)
      End If
      Me.DialogResult = Windows.Forms.DialogResult.OK
    Catch ex As Exception
      ' Any exception from the command turns into Cancel, so the caller sees the failure.
      Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Try
  End Sub

  Private Sub llbl初期設定リセット_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles llbl初期設定リセット.Click
    ' Anything other than OK in the confirmation aborts the reset.
    If MsgBox(CommonCode.GetResourceString("r161121114940810", "IxleTia.LocalizeResourceString"), vbOKCancel) <> vbOK Then Exit Sub

    Try
      ' When disabling is forbidden, a school-ID command is sent instead of a full clear.
      If Dalrorio.プレミアムシステムの無効化を禁ずる Then
        Dalrorio.AdminActionManager.AdminAction実行("psInitialSettings_SchoolID")
      Else
        Dalrorio.AdminActionManager.AdminAction実行("psInitialSettingsClear")
      End If
      Me.DialogResult = Windows.Forms.DialogResult.OK
    Catch ex As Exception
      Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Try
  End Sub

  Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
  End Sub

  Private Sub psログイン_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    If e.KeyCode = System.Windows.Forms.Keys.Enter Then

      ' Shift+Enter moves focus backward.
      Dim tab順 As Boolean = Not (e.Modifiers = Keys.Shift)

      '次のコントロールを選択する
      Me.SelectNextControl(Me.ActiveControl, tab順, True, True, True)

      e.Handled = True
    End If
  End Sub

End Class
