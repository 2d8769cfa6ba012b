' Simulates a mail account setup wizard as ten slides driven by mouse clicks. 初期設定 builds the
' slides and their named click areas, Setup sizes and places six text inputs from coordinate
' arguments, and MainPictureBox_MouseDown moves between slides and shows only the inputs the
' current wizard page needs. 判定 then checks the text in those inputs against Like patterns and
' reports the names of the fields that do not match. The click handler and the slide list share
' the current slide of ステージ and the counter field.
Namespace WindowsVista
Public Class Windowsメールの初期設定
    Inherits Simulation基準

    ''' <summary>
    ''' Rises by one on each MouseDown and is set back to 0 once it reaches 2, so it reads 1 on the
    ''' 1st, 3rd, 5th… click and 2 on the 2nd, 4th, 6th… click. The wizard's forward buttons only
    ''' act when it is 1.
    ''' </summary>
    Private counter As Integer = 0

    ''' <summary>
    ''' InitializeComponent runs after the base constructor, so the six input controls used by Setup
    ''' and the click handler exist from here on.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "初期設定"
    Protected Overrides Sub 初期設定()
        ' ID string for this simulation, in namespace-and-class form.
        m_Simulation基準ID = "WindowsVista.Windowsメールの初期設定"
        ' Six string arguments in a fixed order; 判定 reads them back by position as items 0 to 5 in
        ' this same order.
        m_ArgmentsPattern判定 = "表示名 As String," & _
                                "メールアドレス As String," & _
                                "受信メール As String," & _
                                "送信メール As String," & _
                                "ユーザー名 As String," & _
                                "パスワード As String"
        ' Six groups of W, H, X, Y, one group per input in the order 表示名, メールアドレス, 受信メール, 送信メール,
        ' ユーザー名, パスワード. Setup reads group k as items 4k to 4k+3; for example, the third group
        ' (W=393, H=12, X=257, Y=261) becomes items 8 to 11 for 受信メール.
        m_ArgmentsPatternSetup = "Optional W As Integer=305,Optional H As Integer=12,Optional X As Integer=410,Optional Y As Integer=214," & _
                            "Optional W As Integer=305,Optional H As Integer=12,Optional X As Integer=410,Optional Y As Integer=232," & _
                            "Optional W As Integer=393,Optional H As Integer=12,Optional X As Integer=257,Optional Y As Integer=261," & _
                            "Optional W As Integer=393,Optional H As Integer=12,Optional X As Integer=257,Optional Y As Integer=360," & _
                            "Optional W As Integer=309,Optional H As Integer=12,Optional X As Integer=418,Optional Y As Integer=191," & _
                            "Optional W As Integer=309,Optional H As Integer=12,Optional X As Integer=418,Optional Y As Integer=278"


        'ステージ設定
        Me.ステージ.スライドc.Add(New スライド(0))
        ' The number given to each slide is the スライドID matched by Case 0 to 9 in the click
        ' handler. It is also the index passed to SetCurrentスライド, so the two must stay the same.
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))
        Me.ステージ.スライドc.Add(New スライド(5))
        Me.ステージ.スライドc.Add(New スライド(6))
        Me.ステージ.スライドc.Add(New スライド(7))
        Me.ステージ.スライドc.Add(New スライド(8))
        Me.ステージ.スライドc.Add(New スライド(9))

        ' Each area name is the exact string the click handler's Select Case matches. Renaming an
        ' area here needs the same change there. Slides 3 to 8 each add a "キャンセル" and a "×" area
        ' that share one handler.
        Me.ステージ.スライドc.Item(0).エリアc.Add(New エリア("ツール", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(1).エリアc.Add(New エリア("アカウント", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(2).エリアc.Add(New エリア("追加", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(2).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(2).エリアc.Add(New エリア("×", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(3).エリアc.Add(New エリア("次へ1", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(3).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(3).エリアc.Add(New エリア("×", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(4).エリアc.Add(New エリア("次へ2", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(4).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(4).エリアc.Add(New エリア("×", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(5).エリアc.Add(New エリア("次へ3", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(5).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(5).エリアc.Add(New エリア("×", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(6).エリアc.Add(New エリア("次へ4", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(6).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(6).エリアc.Add(New エリア("×", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(7).エリアc.Add(New エリア("次へ5", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(7).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(7).エリアc.Add(New エリア("×", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(8).エリアc.Add(New エリア("完了", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(8).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(8).エリアc.Add(New エリア("×", エリア.エリアState.オフ))
        ' Slide 9 is the end page: it has only close areas and leads back to slide 0.
        Me.ステージ.スライドc.Item(9).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(9).エリアc.Add(New エリア("×", エリア.エリアState.オフ))

        '初期設定
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub
#End Region

#Region "Setup セットアップ"
    ''' <summary>
    ''' Sizes and places the six inputs from the parsed arguments. Items come back in an ArrayList
    ''' and are converted to Integer where Size and Point are built.
    ''' </summary>
    Public Overrides Sub Setup(ByVal Argments As String)
        Dim pattern As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPatternSetup)
        ' Items 0 to 3 (W, H, X, Y) belong to 表示名. Each later input takes the next four items.
        Me.表示名.Size = New Size(pattern.Item(0), pattern.Item(1))
        Me.表示名.Location = New Point(pattern.Item(2), pattern.Item(3))
        Me.メールアドレス.Size = New Size(pattern.Item(4), pattern.Item(5))
        Me.メールアドレス.Location = New Point(pattern.Item(6), pattern.Item(7))
        Me.受信メール.Size = New Size(pattern.Item(8), pattern.Item(9))
        Me.受信メール.Location = New Point(pattern.Item(10), pattern.Item(11))
        Me.送信メール.Size = New Size(pattern.Item(12), pattern.Item(13))
        Me.送信メール.Location = New Point(pattern.Item(14), pattern.Item(15))
        Me.ユーザー名.Size = New Size(pattern.Item(16), pattern.Item(17))
        Me.ユーザー名.Location = New Point(pattern.Item(18), pattern.Item(19))
        Me.パスワード.Size = New Size(pattern.Item(20), pattern.Item(21))
        Me.パスワード.Location = New Point(pattern.Item(22), pattern.Item(23))
    End Sub
#End Region

#Region "判定 正誤判定"
    ''' <summary>
    ''' Returns an empty string when every input matches its pattern. Otherwise it returns the names
    ''' of the failing fields, in input order, separated by CRLF. For example, if only 表示名 and パスワード
    ''' fail, the result is "表示名" &amp; vbCrLf &amp; "パスワード".
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim pattern As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)
        Dim 表示名判定 As String = pattern.Item(0)
        Dim メールアドレス判定 As String = pattern.Item(1)
        Dim 受信メール判定 As String = pattern.Item(2)
        Dim 送信メール判定 As String = pattern.Item(3)
        Dim ユーザー名判定 As String = pattern.Item(4)
        Dim パスワード判定 As String = pattern.Item(5)
        Dim ErrorItem As String = ""
        ' Like and = have equal precedence and are evaluated left to right, so this is (Text Like
        ' pattern) = False. The pattern may use Like wildcards such as * and ?.
        If Me.表示名.Text Like 表示名判定 = False Then
            ErrorItem += "表示名"
        End If
        If Me.メールアドレス.Text Like メールアドレス判定 = False Then
            ' A line break is added only when a name is already present, so the result never
            ' starts with a blank line.
            If ErrorItem <> "" Then ErrorItem += vbCrLf
            ErrorItem += "メールアドレス"
        End If
        If Me.受信メール.Text Like 受信メール判定 = False Then
            If ErrorItem <> "" Then ErrorItem += vbCrLf
            ErrorItem += "受信メール"
        End If
        If Me.送信メール.Text Like 送信メール判定 = False Then
            If ErrorItem <> "" Then ErrorItem += vbCrLf
            ErrorItem += "送信メール"
        End If
        If Me.ユーザー名.Text Like ユーザー名判定 = False Then
            If ErrorItem <> "" Then ErrorItem += vbCrLf
            ErrorItem += "ユーザー名"
        End If
        If Me.パスワード.Text Like パスワード判定 = False Then
            If ErrorItem <> "" Then ErrorItem += vbCrLf
            ErrorItem += "パスワード"
        End If

        ' Every field is checked even after one fails, so all mismatches are reported together.
        Return ErrorItem
    End Function
#End Region

#Region "MouseDown エリアクリック"
    ''' <summary>
    ''' The base handler runs first, then the counter is updated before the current slide decides
    ''' what the click means.
    ''' </summary>
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        counter += 1
        ' The slide shown when the click happens picks the branch. Inside it, エリア判定 maps the click
        ' point to an area, and only that area's Name is compared.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                ' Slides 0, 1 and 2 move forward without checking the counter.
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ツール"
                        'クリックされた
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        ' Show is called after each change of slide so the stage displays the
                        ' slide just selected.
                        Me.ステージ.Show()
                End Select


            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "アカウント"
                        'クリックされた
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select


            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "追加"
                        'クリックされた
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                    ' Closing the account page returns to slide 0 and hides every input. Text
                    ' already typed stays in the controls, because only Visible changes.
                    Case "閉じる", "×"
                        'クリックされた
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        Me.表示名.Visible = False
                        Me.メールアドレス.Visible = False
                        Me.受信メール.Visible = False
                        Me.送信メール.Visible = False
                        Me.ユーザー名.Visible = False
                        Me.パスワード.Visible = False
                End Select


            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "次へ1"
                        'クリックされた
                        If counter = 1 Then
                            Me.ステージ.スライドc.SetCurrentスライド(4)
                            Me.ステージ.Show()
                            ' Page 4 asks only for the display name, so 表示名 is the only input
                            ' shown.
                            Me.表示名.Visible = True
                            Me.メールアドレス.Visible = False
                            Me.受信メール.Visible = False
                            Me.送信メール.Visible = False
                            Me.ユーザー名.Visible = False
                            Me.パスワード.Visible = False
                        End If

                    ' Cancelling or closing any wizard page from slide 3 to slide 8 goes back to
                    ' the account page, slide 2, not to slide 0, and hides all inputs.
                    Case "キャンセル", "×"
                        'クリックされた
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                        Me.表示名.Visible = False
                        Me.メールアドレス.Visible = False
                        Me.受信メール.Visible = False
                        Me.送信メール.Visible = False
                        Me.ユーザー名.Visible = False
                        Me.パスワード.Visible = False
                End Select


            Case 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "次へ2"
                        'クリックされた
                        If counter = 1 AndAlso Me.表示名.Text <> "" Then
                            Me.ステージ.スライドc.SetCurrentスライド(5)
                            Me.ステージ.Show()
                            Me.表示名.Visible = False
                            Me.メールアドレス.Visible = True
                            Me.受信メール.Visible = False
                            Me.送信メール.Visible = False
                            Me.ユーザー名.Visible = False
                            Me.パスワード.Visible = False
                        End If

                    Case "キャンセル", "×"
                        'クリックされた
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                        Me.表示名.Visible = False
                        Me.メールアドレス.Visible = False
                        Me.受信メール.Visible = False
                        Me.送信メール.Visible = False
                        Me.ユーザー名.Visible = False
                        Me.パスワード.Visible = False
                End Select


            Case 5
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "次へ3"
                        'クリックされた
                        If counter = 1 AndAlso Me.メールアドレス.Text <> "" Then
                            Me.ステージ.スライドc.SetCurrentスライド(6)
                            Me.ステージ.Show()
                            Me.表示名.Visible = False
                            Me.メールアドレス.Visible = False
                            Me.受信メール.Visible = True
                            Me.送信メール.Visible = True
                            Me.ユーザー名.Visible = False
                            Me.パスワード.Visible = False
                        End If

                    Case "キャンセル", "×"
                        'クリックされた
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                        Me.表示名.Visible = False
                        Me.メールアドレス.Visible = False
                        Me.受信メール.Visible = False
                        Me.送信メール.Visible = False
                        Me.ユーザー名.Visible = False
                        Me.パスワード.Visible = False
                End Select


            Case 6
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "次へ4"
                        'クリックされた
                        If counter = 1 AndAlso Me.受信メール.Text <> "" AndAlso Me.送信メール.Text <> "" Then
                            Me.ステージ.スライドc.SetCurrentスライド(7)
                            Me.ステージ.Show()
                            Me.表示名.Visible = False
                            Me.メールアドレス.Visible = False
                            Me.受信メール.Visible = False
                            Me.送信メール.Visible = False
                            Me.ユーザー名.Visible = True
                            Me.パスワード.Visible = True
                        End If

                    Case "キャンセル", "×"
                        'クリックされた
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                        Me.表示名.Visible = False
                        Me.メールアドレス.Visible = False
                        Me.受信メール.Visible = False
                        Me.送信メール.Visible = False
                        Me.ユーザー名.Visible = False
                        Me.パスワード.Visible = False
                End Select


            Case 7
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "次へ5"
                        'クリックされた
                        If counter = 1 AndAlso Me.ユーザー名.Text <> "" AndAlso Me.パスワード.Text <> "" Then
                            Me.ステージ.スライドc.SetCurrentスライド(8)
                            Me.ステージ.Show()
                            Me.表示名.Visible = False
                            Me.メールアドレス.Visible = False
                            Me.受信メール.Visible = False
                            Me.送信メール.Visible = False
                            Me.ユーザー名.Visible = False
                            Me.パスワード.Visible = False
                        End If

                    Case "キャンセル", "×"
                        'クリックされた
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                        Me.表示名.Visible = False
                        Me.メールアドレス.Visible = False
                        Me.受信メール.Visible = False
                        Me.送信メール.Visible = False
                        Me.ユーザー名.Visible = False
                        Me.パスワード.Visible = False
                End Select


            Case 8
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "完了"
                        'クリックされた
                        If counter = 1 Then
                            Me.ステージ.スライドc.SetCurrentスライド(9)
                            Me.ステージ.Show()
                        End If

                    Case "キャンセル", "×"
                        'クリックされた
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                        Me.表示名.Visible = False
                        Me.メールアドレス.Visible = False
                        Me.受信メール.Visible = False
                        Me.送信メール.Visible = False
                        Me.ユーザー名.Visible = False
                        Me.パスワード.Visible = False
                End Select


            Case 9
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "閉じる", "×"
                        'クリックされた
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        Me.表示名.Visible = False
                        Me.メールアドレス.Visible = False
                        Me.受信メール.Visible = False
                        Me.送信メール.Visible = False
                        Me.ユーザー名.Visible = False
                        Me.パスワード.Visible = False
                End Select
        End Select
        ' Resetting at 2 keeps the counter cycling 1, 2, 1, 2. For example, clicks 1 to 3 leave it
        ' at 1, then 0 (after reaching 2), then 1.
        If counter = 2 Then counter = 0

    End Sub
#End Region

End Class
End Namespace
