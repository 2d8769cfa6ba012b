' Simulates inserting an online picture in Word 2013 as a sequence of slides. The user clicks 挿入
' on slide 0 and オンライン画像 on slide 1, then searches on slide 2 with the 検索 area or by typing the
' keyword and pressing Enter. On slide 3 the user picks 画像1, and it is inserted from slide 4 or by
' a double-click, which ends on slide 5. Setup supplies the caret position, the search keyword and
' twelve hover comments, and every mouse and key handler reads the current slide ID to decide what
' an input means. Two Boolean fields record progress, and 判定 reports whichever of the two steps is
' still unmet.
Namespace Word2013
Public Class オンライン画像
    Inherits Simulation基準

    Private m_キーワード As String       '検索用のキーワード
    ''' <summary>
    ''' Twelve comments, indices 0 to 11, where index N-1 belongs to area 画像N.
    ''' </summary>
    Private m_画像コメント(11) As String  '画像のコメント
    ''' <summary>
    ''' Set when the flow reaches slide 5, which is only reached through the insert branches on
    ''' slides 3 and 4.
    ''' </summary>
    Private m_オンライン画像の挿入 As Boolean
    ''' <summary>
    ''' Set only if the caret was visible when 挿入 was clicked on slide 0.
    ''' </summary>
    Private m_オンライン画像の位置 As Boolean
    ''' <summary>
    ''' Caret position in PictureBox1 coordinates, used both by the hit test and to place the caret
    ''' box.
    ''' </summary>
    Private m_カーソル位置 As Point
    ''' <summary>
    ''' Toggled on every MainPictureBox press, so alternate calls are dropped.
    ''' </summary>
    Private flag As Boolean = False

    '判定
    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Word2013.オンライン画像"
        m_ArgmentsPattern判定 = ""
        ' Setup reads the parsed list by position, so these fifteen names fix the order of its
        ' arguments.
        m_ArgmentsPatternSetup = "カーソルX As Integer,カーソルY As Integer,キーワード As String,画像コメント1 As String,画像コメント2 As String,画像コメント3 As String,画像コメント4 As String,画像コメント5 As String,画像コメント6 As String,画像コメント7 As String,画像コメント8 As String,画像コメント9 As String,画像コメント10 As String,画像コメント11 As String,画像コメント12 As String"

        '内容
        '0：挿入
        '1：オンライン画像
        '2：検索
        '3：bing画像検索
        '4：挿入
        Me.ステージ.スライドc.Add(6)
        Me.ステージ.スライドc(0).エリアc.Add(New String() {"挿入"})
        Me.ステージ.スライドc(1).エリアc.Add(New String() {"オンライン画像"})
        Me.ステージ.スライドc(2).エリアc.Add(New String() {"検索"})
        ' Slide 3 has twelve picture areas, but clicks react only to 画像1; the other areas only
        ' show comments on hover.
        Me.ステージ.スライドc(3).エリアc.Add(New String() {"画像1", "画像2", "画像3", "画像4", "画像5", "画像6", "画像7", "画像8", "画像9", "画像10", "画像11", "画像12"})
        Me.ステージ.スライドc(4).エリアc.Add(New String() {"挿入"})

        'アプリ起動時のスライドの設定
        m_オンライン画像の挿入 = False
        ' The simulation starts on slide 0 with the insert flag cleared, and the position flag
        ' relies on its Boolean default of False.
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(Argments As String)
        'アプリ起動時の初期設定マクロ用
        Dim list As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPatternSetup)
        ' Items 0 and 1 are the caret X and Y, item 2 is the keyword, and items 3 to 14 are the
        ' twelve comments in order.
        Me.m_カーソル位置 = New Point(list(0), list(1))
        Me.m_キーワード = list(2)

        '画像コメントの設定
        m_画像コメント(0) = list(3)
        m_画像コメント(1) = list(4)
        m_画像コメント(2) = list(5)
        m_画像コメント(3) = list(6)
        m_画像コメント(4) = list(7)
        m_画像コメント(5) = list(8)
        m_画像コメント(6) = list(9)
        m_画像コメント(7) = list(10)
        m_画像コメント(8) = list(11)
        m_画像コメント(9) = list(12)
        m_画像コメント(10) = list(13)
        m_画像コメント(11) = list(14)

        ' Scales the keyword box and the comment label to the application's magnification; the
        ' caret box and PictureBox1 are not scaled here.
        App倍率変換(キーワード.Location, キーワード.Size)
        App倍率変換(画像コメント.Location, 画像コメント.Size)

    End Sub

    ''' <summary>
    ''' Returns an empty string when both steps are done; otherwise it lists the missing steps,
    ''' position first, joined by CRLF, so when both are missing the result has two lines.
    ''' </summary>
    Public Overrides Function 判定(Argments As String) As String
        Dim t As String = ""

        If m_オンライン画像の位置 = False Then
            t = "オンライン画像の位置"
        End If

        If m_オンライン画像の挿入 = False Then
            If t <> "" Then
                t = t + vbCrLf
            End If
            t = t & "オンライン画像の挿入"
        End If
        Return t

    End Function

    ''' <summary>
    ''' Hit test for placing the caret. X must lie above the caret X minus 20 and below
    ''' PictureBox1.Location.X plus its width, and Y must be strictly within 20 of the caret Y. With
    ''' the caret at (100, 50), Y must be between 31 and 69.
    ''' </summary>
    Private Function 範囲判定(e As MouseEventArgs) As Boolean
        Dim B As Integer = 20

        If e.X > m_カーソル位置.X - B AndAlso e.X < PictureBox1.Location.X + PictureBox1.Width AndAlso e.Y > m_カーソル位置.Y - B AndAlso e.Y < m_カーソル位置.Y + B Then
            Return True
        Else
            Return False
        End If

    End Function

#Region "マウスイベント"
    Protected Overrides Sub MainPictureBox_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        ' The first call sets flag and carries on, and the next call clears it and returns, so
        ' only every other call reaches the slide logic.
        If Not flag Then
            flag = True
        Else
            flag = False
            Return '2重処理防止
        End If

        Dim str As String

        ' Each case hit-tests the current slide's areas by name, so a click outside the named
        ' areas leaves the slide unchanged.
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0

                str = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case str
                    Case "挿入"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                        ' The position step counts only if the caret was already placed by
                        ' clicking PictureBox1 before 挿入.
                        If カーソル.Visible Then
                            'カーソル位置のオンライン画像の挿入を許可
                            m_オンライン画像の位置 = True
                        End If
                        Exit Select
                    Case Else
                        Exit Select
                End Select
                Exit Select
            Case 1
                str = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case str
                    Case "オンライン画像"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                        カーソル.Visible = False
                        ' From here on, the caret and its frame panel stay hidden for the rest of
                        ' the flow.
                        Panel1.Visible = False
                        キーワード.Visible = True
                        Exit Select
                    Case Else
                        Exit Select
                End Select
                Exit Select
            Case 2
                str = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case str
                    Case "検索"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                        キーワード.Visible = False
                        画像コメント.Text = ""
                        画像コメント.Visible = True
                        Exit Select
                    Case Else
                        Exit Select
                End Select
                Exit Select
            Case 3
                str = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case str
                    ' A double-click on 画像1 inserts directly, while a single click selects it and
                    ' shows slide 4 with its comment fixed.
                    Case "画像1"
                        '挿入時
                        If e.Clicks = 2 Then
                            ステージ.スライドc.SetCurrentスライド(5)
                            ステージ.Show()
                            画像コメント.Visible = False
                            m_オンライン画像の挿入 = True
                        Else
                            'クリック時
                            ステージ.スライドc.SetCurrentスライド(4)
                            ステージ.Show()
                            画像コメント.Text = m_画像コメント(0)
                        End If

                        Exit Select
                    Case Else
                        Exit Select
                End Select
                Exit Select
            ' Slide 4 has only the 挿入 area, so the double-click is tested against slide 3's 画像1
            ' area at the same point.
            Case 4
                '画像1のダブルクリック（2回目の押下）での挿入
                If e.Clicks = 2 AndAlso ステージ.スライドc(3).エリア判定(e.X, e.Y).Name = "画像1" Then
                    ステージ.スライドc.SetCurrentスライド(5)
                    ステージ.Show()
                    画像コメント.Visible = False
                    m_オンライン画像の挿入 = True
                    Exit Select
                End If
                str = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case str
                    Case "挿入"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show()
                        m_オンライン画像の挿入 = True
                        画像コメント.Visible = False
                        Exit Select
                    Case Else
                        Exit Select
                End Select
                Exit Select
        End Select

    End Sub
    'Enterで未入力状態
    Private Sub キーワード_Enter(sender As Object, e As System.EventArgs) Handles キーワード.Enter
        ' Clears the keyword box when it gains focus on slide 2, so typing starts from an empty
        ' box.
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0

            Case 2
                キーワード.Text = ""
        End Select
    End Sub

    'Enterで検索
    Private Sub キーワード_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles キーワード.KeyDown

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0

            Case 2
                ' Enterキーだった場合
                If e.KeyValue = Keys.Enter Then
                    ' VB's Like operator treats the keyword from Setup as a pattern, so wildcards
                    ' such as * or ? in it accept any text that fits. On a match the screens
                    ' change exactly as when 検索 is clicked; a non-matching entry leaves slide 2
                    ' showing.
                    If キーワード.Text Like m_キーワード Then
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                        キーワード.Visible = False
                        画像コメント.Text = ""
                        画像コメント.Visible = True
                    End If
                End If
        End Select

    End Sub
    'マウス移動でコメント表示
    Protected Sub MainPictureBox_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        Dim str As String

        ' Hover comments work only on slide 3, so on slide 4 the comment set by the click stays in
        ' place.
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 3
                str = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case str
                    ' Area 画像N shows comment index N-1.
                    Case "画像1"
                        画像コメント.Text = m_画像コメント(0)
                        Exit Select
                    Case "画像2"
                        画像コメント.Text = m_画像コメント(1)
                        Exit Select
                    Case "画像3"
                        画像コメント.Text = m_画像コメント(2)
                        Exit Select
                    Case "画像4"
                        画像コメント.Text = m_画像コメント(3)
                        Exit Select
                    Case "画像5"
                        画像コメント.Text = m_画像コメント(4)
                        Exit Select
                    Case "画像6"
                        画像コメント.Text = m_画像コメント(5)
                        Exit Select
                    Case "画像7"
                        画像コメント.Text = m_画像コメント(6)
                        Exit Select
                    Case "画像8"
                        画像コメント.Text = m_画像コメント(7)
                        Exit Select
                    Case "画像9"
                        画像コメント.Text = m_画像コメント(8)
                        Exit Select
                    Case "画像10"
                        画像コメント.Text = m_画像コメント(9)
                        Exit Select
                    Case "画像11"
                        画像コメント.Text = m_画像コメント(10)
                        Exit Select
                    Case "画像12"
                        画像コメント.Text = m_画像コメント(11)
                        Exit Select
                    Case Else
                        Exit Select
                End Select
                Exit Select
            Case Else
                Exit Select
        End Select
    End Sub

#End Region

    'カーソル
    Private Sub PictureBox1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' The caret box is placed at the stored position plus PictureBox1's location and 15 px
        ' higher, made 1 px wide, then focused with an empty selection. This is what makes the
        ' caret visible for the position step.
        If 範囲判定(e) Then
            カーソル.Width = 1
            カーソル.Location = New Point(m_カーソル位置.X + PictureBox1.Location.X, m_カーソル位置.Y - 15 + PictureBox1.Location.Y)
            カーソル.Visible = True

            'カーソルが消える原因はカレントまの行をフォーカスするから
            'カーソルの原因となる文字をフォーカス選択して消える現象をクラス全体で対処
            '全選択して選択位置0
            カーソル.Select(0, 0)
            カーソル.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the caret frame panel above the other controls until the オンライン画像 click hides it.
    ''' </summary>
    Private Sub オンライン画像_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        'カーソル枠の使用
        Panel1.BringToFront()
    End Sub
End Class
End Namespace
