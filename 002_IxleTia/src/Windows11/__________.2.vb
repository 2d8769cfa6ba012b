' Simulates pinning an app to the taskbar using the same slide-and-area scheme. Accepted
' mouse-downs hit-test named areas and switch slides, and typing the app name jumps to the search
' results slide. Hovering over 詳細 on slide 6 opens slide 7 through the mouse-move handler instead
' of a click. 初期設定 creates 13 slides and Setup stores the name to match. 判定 returns "タスクバーにピン留め"
' until a pin area on slides 7 to 10 is clicked. Slides 11 and 12 get no areas and serve as end
' states after pinning.
Namespace Windows11
Public Class タスクバーにピン留め
    Inherits Simulation基準

    ' Mouse_Down で画面を変化する
    '      画面を変化するのに 自動でMove_Move でも 画面が変わるので その対策

    ''' <summary>
    ''' 変化した場合のフラグ
    ''' </summary>
    Dim flag As Boolean
    ''' <summary>
    ''' タスクバーにピン留め した場合
    ''' </summary>
    Dim m_タスクバーにピン留め As Boolean

    ''' <summary>
    ''' アプリ名
    ''' </summary>
    Dim m_アプリ名 As String

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Passes the search text box to the base-class member 位置とサイズを自動調整するコントロール as that array's only
    ''' entry.
    ''' </summary>
    Private Sub アプリの検索_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        位置とサイズを自動調整するコントロール = New Windows.Forms.Control() {Me.txtアプリ名}
    End Sub


    Protected Overrides Sub 初期設定()
        '// アプリのExeName.パスカル表記するSimulator名

        m_Simulation基準ID = "Windows11.タスクバーにピン留め"
        m_ArgmentsPattern判定 = ""
        ' 判定 reads no argument, so only Setup declares a pattern: one optional string for the app
        ' name.
        m_ArgmentsPatternSetup = "Optional 検索アプリ名 As String="

        '// ステージの初期設定

        Me.ステージ.スライドc.add(13)

        'スライド[0]
        Me.ステージ.スライドc(0).エリアc.add("スタートボタン")
        Me.ステージ.スライドc(0).エリアc.add("検索ボタン")

        'スライド[1]
        Me.ステージ.スライドc(1).エリアc.add("検索ボックス")
        Me.ステージ.スライドc(1).エリアc.add("すべてのアプリ")

        'スライド[2]
        Me.ステージ.スライドc(2).エリアc.add("検索ボックス")

        'スライド[3]
        Me.ステージ.スライドc(3).エリアc.add(New String() {"#", "A", "C", "E", "G", "M"})

        'スライド[4]
        Me.ステージ.スライドc(4).エリアc.add("W")

        'スライド[5]
        Me.ステージ.スライドc(5).エリアc.add("Word")

        'スライド[6]
        Me.ステージ.スライドc(6).エリアc.add("詳細")
        'スライド[7]
        Me.ステージ.スライドc(7).エリアc.add("タスクバーにピン留め")

        'スライド[8]
        Me.ステージ.スライドc(8).エリアc.add("Word1")
        ' Slide 8 is the search results slide. Right-clicking Word1 or Word2 opens slide 9 or 10,
        ' and its own pin area pins directly.
        Me.ステージ.スライドc(8).エリアc.add("Word2")
        Me.ステージ.スライドc(8).エリアc.add("タスクバーにピン留め")

        'スライド[9]
        Me.ステージ.スライドc(9).エリアc.add("タスクバーにピン留め")
        'スライド[10]
        Me.ステージ.スライドc(10).エリアc.add("タスクバーにピン留め")

        ' Pinned state starts false so that 判定 reports the task as open, and the simulation always
        ' starts on slide 0.
        m_タスクバーにピン留め = False
        Me.ステージ.スライドc.SetCurrentスライド(0)


    End Sub


    Public Overrides Sub Setup(ByVal Argments As String)

        Dim args = GetArgments(Argments, m_ArgmentsPatternSetup)

        ' The first parsed argument is the text the search box is compared with. If it is empty,
        ' typing never leaves slide 2.
        m_アプリ名 = args.Item(0)
    End Sub

    ''' <summary>
    ''' Returns an empty string once pinned and "タスクバーにピン留め" before that; the argument is not read.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        判定 = ""

        ' 判定は Link でして、

        ' ここでは Grobal な変数のみなので、その判定を行う
        If m_タスクバーにピン留め = False Then
            判定 = "タスクバーにピン留め"
        End If

    End Function

    ''' <summary>
    ''' Routes a click by the current slide ID and the name of the hit area. Slides 2, 6, 11 and 12,
    ''' and any unlisted area name, leave the stage unchanged.
    ''' </summary>
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        ' The flag flips on every call, so only odd-numbered mouse-downs are handled. The even
        ' ones reset it and return before hit-testing.
        If Me.flag Then
            Me.flag = False
            Exit Sub
        Else
            Me.flag = True
        End If

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID

            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "スタートボタン"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                    Case "検索ボタン"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        ' The text box is shown only for slide 2, and its TextChanged handler is
                        ' the way out of that slide.
                        Me.txtアプリ名.Visible = True
                        Me.txtアプリ名.Focus()

                        Me.ステージ.Show()
                End Select
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "検索ボックス"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.txtアプリ名.Visible = True
                        Me.txtアプリ名.Focus()
                        Me.ステージ.Show()
                    Case "すべてのアプリ"
                        Me.ステージ.スライドc.SetCurrentスライド(3)

                        Me.ステージ.Show()
                End Select

            ' Nothing is clickable here; leaving slide 2 depends on txtアプリ名_TextChanged.
            Case 2
                ' Default

            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' Each of the six letter areas leads to slide 4.
                    Case "#", "A", "C", "E", "G", "M"
                        Me.ステージ.スライドc.SetCurrentスライド(4)

                        Me.ステージ.Show()
                End Select

            Case 4

                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "W"
                        Me.ステージ.スライドc.SetCurrentスライド(5)

                        Me.ステージ.Show()

                End Select

            Case 5

                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "Word"
                        ' Only a right click on Word opens slide 6.
                        If e.Button = Windows.Forms.MouseButtons.Right Then

                            Me.ステージ.スライドc.SetCurrentスライド(6)
                            Me.ステージ.Show()
                        End If

                End Select

            ' Clicks are ignored on slide 6 because MainPictureBox_MouseMove moves to slide 7 when
            ' the pointer is over 詳細.
            Case 6
                ' Move_Move で行う

            Case 7
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "タスクバーにピン留め"
                        Me.m_タスクバーにピン留め = True

                        ' 7 + 5 is slide 12, which has no areas and no case here, so later clicks
                        ' change nothing.
                        Me.ステージ.スライドc.SetCurrentスライド(7 + 5)
                        Me.ステージ.Show()
                End Select

            Case 8

                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "Word1"
                        If e.Button = Windows.Forms.MouseButtons.Right Then


                            Me.ステージ.スライドc.SetCurrentスライド(9)
                            Me.ステージ.Show()
                        End If

                    Case "Word2"
                        If e.Button = Windows.Forms.MouseButtons.Right Then
                            Me.ステージ.スライドc.SetCurrentスライド(10)
                            Me.ステージ.Show()
                        End If
                    Case "タスクバーにピン留め"


                        ' アプリがタスクバーにピン止めする

                        Me.m_タスクバーにピン留め = True


                        ' Pinning from the results slide or its context slides lands on slide 11,
                        ' while the Start-menu path ends on slide 12.
                        Me.ステージ.スライドc.SetCurrentスライド(11)
                        Me.ステージ.Show()

                End Select

            ' Slides 9 and 10 are the context slides for Word1 and Word2 and share one pin action.
            Case 9, 10
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "タスクバーにピン留め"
                        Me.m_タスクバーにピン留め = True

                        Me.ステージ.スライドc.SetCurrentスライド(11)
                        Me.ステージ.Show()
                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Acts only while slide 2 is current and switches to the results slide 8 once the typed text
    ''' matches m_アプリ名.
    ''' </summary>
    Private Sub txtアプリ名_TextChanged(sender As Object, e As EventArgs) Handles txtアプリ名.TextChanged

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 2
                If m_アプリ名 <> "" Then
                    ' Both sides are lower-cased before Like, so m_アプリ名 is a case-insensitive
                    ' pattern. With "word*", for example, typing W, Wo and Wor fails, and "Word"
                    ' matches on the fourth keystroke.
                    If LCase(Me.txtアプリ名.Text) Like LCase(m_アプリ名) Then
                        Me.ステージ.スライドc.SetCurrentスライド(8)
                        Me.ステージ.Show()
                        Me.txtアプリ名.Visible = False
                    End If
                End If

        End Select


    End Sub

    ''' <summary>
    ''' Handles pointer movement rather than clicks and does not touch flag, so the alternation of
    ''' mouse-downs is unaffected. Movement on any slide other than 6 does nothing.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 6
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "詳細"
                        ' 8 - 1 is slide 7, the slide holding the タスクバーにピン留め area.
                        Me.ステージ.スライドc.SetCurrentスライド(8 - 1)
                        Me.ステージ.Show()

                End Select

        End Select
    End Sub
End Class

End Namespace
