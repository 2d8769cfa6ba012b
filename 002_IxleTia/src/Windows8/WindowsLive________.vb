' Simulates a mail-account setup wizard as a series of slides with named clickable areas, and
' overlays real text boxes and a checkbox on the slides where account details are typed. 初期設定
' registers the slides and their areas and starts on slide 0. Setup scales the overlaid controls
' to match the slide image. The mouse handler moves from slide to slide according to the area that
' was hit, switching which controls are visible. 判定 then checks the typed values against wildcard
' patterns passed as arguments and returns the labels of mismatched fields, or an empty string
' when everything matches.
Namespace Windows8
Public Class WindowsLiveメールの初期設定
    ''' <summary>
    ''' Counts mouse-down events so the handler acts on only every other one. It goes from 0 to 1
    ''' and that click is handled, then from 1 to 2, where it resets to 0 and that click is ignored.
    ''' </summary>
    Private counter As Integer = 0

    Public Sub New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Slides 0 to 4 get named areas, each starting in the オフ state; slide 5 gets none, so once the
    ''' wizard reaches it no further click moves it on.
    ''' </summary>
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.WindowsLiveメールの初期設定"

        ' The argument names are listed in the order 判定 reads them by index, from a(0), the
        ' display-name pattern, to a(6), the expected state of the authentication checkbox.
        m_ArgmentsPattern判定 = "表示名 As String,メールアドレス As String,受信メール As String,送信メール As String,ユーザー名 As String,パスワード As String, 認証が必要 As Boolean"
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(6)
        ステージ.スライドc(0).エリアc.Add(New エリア("アカウント", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("電子メール", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("次へ", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("次へ", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("戻る", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        ステージ.スライドc(4).エリアc.Add(New エリア("完了", エリア.エリアState.オフ))
        ステージ.スライドc(4).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    ''' <summary>
    ''' Converts the design-time location and size of each overlaid input control with App倍率変換 so
    ''' that the control lines up with the scaled slide; only the checkbox's location is converted.
    ''' </summary>
    Public Overrides Sub Setup(ByVal Argments As String)

        App倍率変換(表示名.Location, 表示名.Size)
        App倍率変換(メールアドレス.Location, メールアドレス.Size)
        App倍率変換(受信メール.Location, 受信メール.Size)
        App倍率変換(送信メール.Location, 送信メール.Size)
        App倍率変換(ユーザー名.Location, ユーザー名.Size)
        App倍率変換(パスワード.Location, パスワード.Size)
        App倍率変換(ck認証が必要.Location)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String

        ' Splits Argments according to m_ArgmentsPattern判定 into a list whose indexes follow the
        ' order of that pattern.
        Dim a As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
        Dim i_表示名 = CType(a(0), String)
        Dim iメールアドレス = CType(a(1), String)
        Dim i受信メール, i送信メール As String
        Dim iメールユーザー名 As String
        Dim iパスワード As String, i認証が必要 As Boolean

        判定 = ""

        i受信メール = CType(a(2), String)
        i送信メール = CType(a(3), String)
        iメールユーザー名 = CType(a(4), String)
        iパスワード = CType(a(5), String)
        i認証が必要 = CType(a(6), Boolean)

        ' The Like operator treats each expected value as a wildcard pattern, so the pattern "a*"
        ' accepts the text "abc". Labels of failing fields are appended in this fixed order.
        If 表示名.Text Like i_表示名 = False Then
            判定 += "表示名"
        End If
        If メールアドレス.Text Like iメールアドレス = False Then
            ' A line break is added only when a label is already present, so two mismatches give
            ' two labels separated by one CRLF, with no leading or trailing break.
            If 判定 <> "" Then 判定 += vbCrLf
            判定 += "電子メールアドレス"
        End If
        If 受信メール.Text Like i受信メール = False Then
            If 判定 <> "" Then 判定 += vbCrLf
            判定 += "受信サーバー"
        End If
        If 送信メール.Text Like i送信メール = False Then
            If 判定 <> "" Then 判定 += vbCrLf
            判定 += "送信サーバー"
        End If
        If ユーザー名.Text Like iメールユーザー名 = False Then
            If 判定 <> "" Then 判定 += vbCrLf
            判定 += "ログオンユーザー名"
        End If
        If パスワード.Text Like iパスワード = False Then
            If 判定 <> "" Then 判定 += vbCrLf
            判定 += "パスワード"
        End If
        ' The checkbox is compared exactly against the Boolean argument rather than by pattern.
        If ck認証が必要.Checked <> i認証が必要 Then
            If 判定 <> "" Then 判定 += vbCrLf
            判定 += "認証が必要"
        End If

    End Function

    ''' <summary>
    ''' Drives the wizard: the base handler runs first, then the current slide ID and the name of
    ''' the area under the click pick the next slide and the set of visible input controls.
    ''' </summary>
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)
        counter += 1

        ' Every second click lands here and is discarded without hit-testing.
        If counter = 2 Then
            counter = 0
        Else

            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    ' Only the area names listed in each Case cause a transition; a click on any
                    ' other area leaves the current slide unchanged.
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "アカウント"
                            ステージ.スライドc.SetCurrentスライド(1)
                            ステージ.Show()
                    End Select
                Case 1
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        ' Entering the first form page shows the display-name, address and
                        ' password boxes and hides the server, user-name and authentication
                        ' controls.
                        Case "電子メール"
                            ステージ.スライドc.SetCurrentスライド(2)
                            ステージ.Show()
                            メールアドレス.Visible = True
                            パスワード.Visible = True
                            表示名.Visible = True
                            受信メール.Visible = False
                            ユーザー名.Visible = False
                            送信メール.Visible = False
                            ck認証が必要.Visible = False
                    End Select
                Case 2
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "次へ"
                            ステージ.スライドc.SetCurrentスライド(3)
                            ステージ.Show()
                            ' Pre-fills the user name with the part of the address before "@". For
                            ' "user@host", InStr gives 5 and Mid takes 4 characters, giving
                            ' "user".
                            If メールアドレス.Text <> "" Then
                                ' Without an "@", InStr returns 0 and Mid is given a length of -1,
                                ' which throws; the catch leaves the user name unchanged.
                                Try
                                    ユーザー名.Text = Mid(メールアドレス.Text, 1, InStr(メールアドレス.Text, "@") - 1)
                                Catch ex As Exception

                                End Try
                            End If
                            メールアドレス.Visible = False
                            パスワード.Visible = False
                            表示名.Visible = False
                            受信メール.Visible = True
                            ユーザー名.Visible = True
                            送信メール.Visible = True
                            ck認証が必要.Visible = True
                        ' Cancel and close go back to slide 1, not slide 0, and hide every input
                        ' control.
                        Case "キャンセル", "閉じる"
                            ステージ.スライドc.SetCurrentスライド(1)
                            ステージ.Show()
                            表示名.Visible = False
                            メールアドレス.Visible = False
                            受信メール.Visible = False
                            送信メール.Visible = False
                            ユーザー名.Visible = False
                            パスワード.Visible = False
                            ck認証が必要.Visible = False
                    End Select
                Case 3
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        ' Moving to the confirmation slide hides every input control; their text
                        ' is kept, so 判定 can still read it.
                        Case "次へ"
                            ステージ.スライドc.SetCurrentスライド(4)
                            ステージ.Show()
                            表示名.Visible = False
                            メールアドレス.Visible = False
                            受信メール.Visible = False
                            送信メール.Visible = False
                            ユーザー名.Visible = False
                            パスワード.Visible = False
                            ck認証が必要.Visible = False
                        Case "キャンセル", "閉じる"
                            ステージ.スライドc.SetCurrentスライド(1)
                            ステージ.Show()
                            表示名.Visible = False
                            メールアドレス.Visible = False
                            受信メール.Visible = False
                            送信メール.Visible = False
                            ユーザー名.Visible = False
                            パスワード.Visible = False
                            ck認証が必要.Visible = False
                        ' Going back restores the first form page's set of visible controls, and
                        ' the values already typed remain because the controls are only hidden.
                        Case "戻る"
                            ステージ.スライドc.SetCurrentスライド(2)
                            ステージ.Show()
                            メールアドレス.Visible = True
                            パスワード.Visible = True
                            表示名.Visible = True
                            受信メール.Visible = False
                            ユーザー名.Visible = False
                            送信メール.Visible = False
                            ck認証が必要.Visible = False
                    End Select
                Case 4
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        ' Either button ends on slide 5, which has no areas.
                        Case "完了", "閉じる"
                            ステージ.スライドc.SetCurrentスライド(5)
                            ステージ.Show()
                            表示名.Visible = False
                            メールアドレス.Visible = False
                            受信メール.Visible = False
                            送信メール.Visible = False
                            ユーザー名.Visible = False
                            パスワード.Visible = False
                            ck認証が必要.Visible = False
                    End Select
            End Select
        End If
    End Sub

End Class
End Namespace
