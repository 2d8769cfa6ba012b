' Simulates inserting an online picture as a click-through sequence of stage slides, each with
' named hit areas. 初期設定 builds the slides and their areas. Setup reads the expected search keyword
' and twelve image comments from an argument string, parsing it against the pattern that 初期設定
' sets. The mouse and keyboard handlers then move between slides according to the current slide ID
' and the area that was hit. Reaching the inserted state sets m_オンライン画像の挿入, which 判定 reads to
' report whether the task is finished.
Namespace PowerPoint2013
Public Class オンライン画像

    ''' <summary>
    ''' Used as a Like pattern that the typed keyword must match before the search moves on.
    ''' </summary>
    Dim m_キーワード As String
    ''' <summary>
    ''' Completion flag, set to true when slide 6 is reached by a double-click or by 挿入, and cleared
    ''' only in 初期設定.
    ''' </summary>
    Dim m_オンライン画像の挿入 As Boolean
    ''' <summary>
    ''' An upper bound of 11 gives twelve slots, and slot N-1 holds the comment shown for area 画像N.
    ''' </summary>
    Dim m_画像コメント(11) As String
    ''' <summary>
    ''' Toggled on every MouseDown call so that only alternate calls are handled.
    ''' </summary>
    Private flag As Boolean = False

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    Protected Overrides Sub 初期設定()

        Me.m_Simulation基準ID = "PowerPoint2013.オンライン画像"
        ' 判定 takes no arguments, so its pattern is empty.
        Me.m_ArgmentsPattern判定 = ""
        ' There are thirteen names in order, so Setup reads Args(0) as the keyword and Args(1) to
        ' Args(12) as the comments.
        Me.m_ArgmentsPatternSetup = "キーワード As String,画像コメント1 As String,画像コメント2 As String,画像コメント3 As String,画像コメント4 As String,画像コメント5 As String,画像コメント6 As String,画像コメント7 As String,画像コメント8 As String,画像コメント9 As String,画像コメント10 As String,画像コメント11 As String,画像コメント12 As String"

        ' Slide index 7 is where 選択解除 leads, but it gets no areas here and MouseDown has no case
        ' for it, so it ends the sequence.
        Me.ステージ.スライドc.Add(8)
        Me.ステージ.スライドc(0).エリアc.Add("スライド")
        Me.ステージ.スライドc(1).エリアc.Add({"スライド", "挿入"})
        Me.ステージ.スライドc(2).エリアc.Add({"オンライン画像"})
        Me.ステージ.スライドc(3).エリアc.Add({"検索"})
        ' Clicks act only on 画像1, while MouseMove uses all twelve areas to show comments.
        Me.ステージ.スライドc(4).エリアc.Add({"画像1", "画像2", "画像3", "画像4", "画像5", "画像6", "画像7", "画像8", "画像9", "画像10", "画像11", "画像12"})
        Me.ステージ.スライドc(5).エリアc.Add({"挿入"})
        Me.ステージ.スライドc(6).エリアc.Add({"選択解除"})


        ' Reset so that 判定 reports the task as incomplete until slide 6 is reached again.
        m_オンライン画像の挿入 = False
        ステージ.スライドc.SetCurrentスライド(0)

    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)

        Dim Args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)

        m_キーワード = Args(0)
        ' Each Args(k) goes to slot k-1, so for example Args(12) ends up in m_画像コメント(11).
        m_画像コメント(0) = Args(1)
        m_画像コメント(1) = Args(2)
        m_画像コメント(2) = Args(3)
        m_画像コメント(3) = Args(4)
        m_画像コメント(4) = Args(5)
        m_画像コメント(5) = Args(6)
        m_画像コメント(6) = Args(7)
        m_画像コメント(7) = Args(8)
        m_画像コメント(8) = Args(9)
        m_画像コメント(9) = Args(10)
        m_画像コメント(10) = Args(11)
        m_画像コメント(11) = Args(12)

        ' Applied to both text controls: the keyword box shown on slide 3 and the comment box
        ' shown on slides 4 and 5.
        App倍率変換(キーワード.Location, キーワード.Size)
        App倍率変換(画像コメント.Location, 画像コメント.Size)
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String

        ' An empty string means the task is done, and otherwise the returned text names the step
        ' still outstanding.
        If m_オンライン画像の挿入 = True Then

            Return ""

        Else

            Return "オンライン画像の挿入"

        End If

    End Function
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        ' Only every other call gets past this toggle, and the alternate call returns right after
        ' the base handler has run.
        If flag = False Then
            flag = True
        Else
            flag = False
            Exit Sub
        End If

        Dim str As String
        ' Each case hit-tests the click against the current slide's named areas and switches
        ' slides, and any area not listed is ignored.
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                str = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case str

                    Case "スライド"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()

                End Select

            Case 1

                str = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case str

                    Case "スライド"

                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()

                    Case "挿入"

                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()

                End Select

            Case 2

                str = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case str

                    Case "オンライン画像"

                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()

                        キーワード.Visible = True

                End Select

            Case 3

                str = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case str

                    Case "検索"

                        ' Like treats m_キーワード as a pattern, so wildcards in it can accept more
                        ' than one keyword. The same test runs on Enter in キーワード_KeyDown, so keep
                        ' the two in step.
                        If キーワード.Text Like m_キーワード Then
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()

                        キーワード.Visible = False
                        画像コメント.Text = ""
                        画像コメント.Visible = True
                        End If

                End Select

            Case 4

                str = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case str

                    Case "画像1"

                        ' A single click previews 画像1 on slide 5 with its comment, while a
                        ' double-click inserts it straight away.
                        If e.Clicks = 2 Then

                            ステージ.スライドc.SetCurrentスライド(6)
                            ステージ.Show()

                            画像コメント.Visible = False
                            m_オンライン画像の挿入 = True

                        Else

                            ステージ.スライドc.SetCurrentスライド(5)
                            ステージ.Show()
                            画像コメント.Text = m_画像コメント(0)

                        End If

                End Select

            Case 5

                ' The second press of a double-click on 画像1 of slide 4 arrives here, because the
                ' first press has already opened slide 5.
                If e.Clicks = 2 AndAlso ステージ.スライドc.Item(4).エリア判定(e.X, e.Y).Name = "画像1" Then
                    ステージ.スライドc.SetCurrentスライド(6)
                    ステージ.Show()

                    画像コメント.Visible = False
                    m_オンライン画像の挿入 = True
                    Exit Sub
                End If

                ' If that test fails, the click is hit-tested against slide 5's own areas.
                str = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case str

                    Case "挿入"

                        ステージ.スライドc.SetCurrentスライド(6)
                        ステージ.Show()

                        m_オンライン画像の挿入 = True
                        画像コメント.Visible = False

                End Select

            Case 6

                str = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case str

                    Case "選択解除"

                        ステージ.スライドc.SetCurrentスライド(7)
                        ステージ.Show()

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Entering the box on slide 3 clears any earlier text so the keyword is typed afresh.
    ''' </summary>
    Private Sub キーワード_Enter(sender As Object, e As System.EventArgs) Handles キーワード.Enter

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 3
                ' キーワードをクリア
                キーワード.Text = ""
        End Select

    End Sub
    Private Sub キーワード_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles キーワード.KeyDown

        Select Case ステージ.スライドc.Currentスライド.スライドID
            ' Slide 0 falls into an empty case, so keys pressed there do nothing.
            Case 0
            Case 3

                If e.KeyValue = Keys.Enter Then

                    If キーワード.Text Like m_キーワード Then
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()

                        キーワード.Visible = False
                        画像コメント.Text = ""
                        画像コメント.Visible = True
                    End If

                End If

        End Select

    End Sub
    Protected Sub MainPictureBox_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        Select Case ステージ.スライドc.Currentスライド.スライドID
            ' Hovering on slide 4 shows the comment for the image under the pointer, so 画像10 shows
            ' m_画像コメント(9). Over no image, the last text stays.
            Case 4
                Dim str As String
                str = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case str
                    Case "画像1"
                        画像コメント.Text = m_画像コメント(0)
                    Case "画像2"
                        画像コメント.Text = m_画像コメント(1)
                    Case "画像3"
                        画像コメント.Text = m_画像コメント(2)
                    Case "画像4"
                        画像コメント.Text = m_画像コメント(3)
                    Case "画像5"
                        画像コメント.Text = m_画像コメント(4)
                    Case "画像6"
                        画像コメント.Text = m_画像コメント(5)
                    Case "画像7"
                        画像コメント.Text = m_画像コメント(6)
                    Case "画像8"
                        画像コメント.Text = m_画像コメント(7)
                    Case "画像9"
                        画像コメント.Text = m_画像コメント(8)
                    Case "画像10"
                        画像コメント.Text = m_画像コメント(9)
                    Case "画像11"
                        画像コメント.Text = m_画像コメント(10)
                    Case "画像12"
                        画像コメント.Text = m_画像コメント(11)
                End Select
        End Select
    End Sub
End Class
End Namespace
