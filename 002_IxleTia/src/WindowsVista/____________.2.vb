' Simulates choosing two recipients from the contact list over seven slides and records whether
' "OK" was reached. Each press is matched to a named area on the current slide. "宛先" opens the
' list on slide 1. 名前1 and then 名前2 are each selected with a single click and confirmed with "宛先",
' or taken directly with a double-click. "OK" on slide 5 moves to slide 6 and sets the flag, while
' "キャンセル" or "閉じる" on slides 1 to 5 go back to slide 0. 判定 reads only that flag.
Namespace WindowsVista
    Public Class 連絡先で複数の宛先を指定

        ''' <summary>
        ''' Becomes True only on "OK" in slide 5, and nothing in this class sets it back to False.
        ''' </summary>
        Private m_連絡先で複数の宛先を指定 As Boolean

        Public Sub New()
            MyBase.New()

            InitializeComponent()
        End Sub

        Protected Overrides Sub 初期設定()
            m_Simulation基準ID = "WindowsVista.連絡先で複数の宛先を指定"
            m_ArgmentsPattern判定 = ""
            m_ArgmentsPatternSetup = ""

            Me.ステージ.スライドc.Add(New スライド(0))
            Me.ステージ.スライドc.Add(New スライド(1))
            Me.ステージ.スライドc.Add(New スライド(2))
            Me.ステージ.スライドc.Add(New スライド(3))
            Me.ステージ.スライドc.Add(New スライド(4))
            Me.ステージ.スライドc.Add(New スライド(5))
            Me.ステージ.スライドc.Add(New スライド(6))


            ' The same area name appears on several slides ("宛先" on slides 0, 2 and 4), and the
            ' handler tells them apart by the current slide ID rather than by the name.
            Me.ステージ.スライドc(0).エリアc.Add(New エリア("宛先", エリア.エリアState.オフ))

            Me.ステージ.スライドc(1).エリアc.Add(New エリア("名前1", エリア.エリアState.オフ))
            Me.ステージ.スライドc(1).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
            Me.ステージ.スライドc(1).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

            Me.ステージ.スライドc(2).エリアc.Add(New エリア("宛先", エリア.エリアState.オフ))
            Me.ステージ.スライドc(2).エリアc.Add(New エリア("名前1", エリア.エリアState.オフ))
            Me.ステージ.スライドc(2).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
            Me.ステージ.スライドc(2).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

            Me.ステージ.スライドc(3).エリアc.Add(New エリア("名前2", エリア.エリアState.オフ))
            Me.ステージ.スライドc(3).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
            Me.ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

            Me.ステージ.スライドc(4).エリアc.Add(New エリア("宛先", エリア.エリアState.オフ))
            Me.ステージ.スライドc(4).エリアc.Add(New エリア("名前2", エリア.エリアState.オフ))
            Me.ステージ.スライドc(4).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
            Me.ステージ.スライドc(4).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))


            ' Slide 6 gets no areas and has no case in the handler, so it is the end state, and
            ' "OK" here is the only way to reach it.
            Me.ステージ.スライドc(5).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
            Me.ステージ.スライドc(5).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
            Me.ステージ.スライドc(5).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

            Me.m_連絡先で複数の宛先を指定 = False

            Me.ステージ.スライドc.SetCurrentスライド(0)
        End Sub

        Public Overrides Sub Setup(ByVal Argments As String)

        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As String
            If Me.m_連絡先で複数の宛先を指定 Then
                Return ""
            Else
                Return "連絡先で複数の宛先を指定"
            End If
        End Function

        Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
            MyBase.MainPictureBox_MouseDown(sender, e)

            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "宛先"
                            Me.ステージ.スライドc.SetCurrentスライド(1)
                            Me.ステージ.Show()
                        Case Else
                            '処理無し
                    End Select
                Case 1
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "名前1"
                            ' MouseDown is raised on every press. The first press of a
                            ' double-click arrives with Clicks = 1 and the second with Clicks = 2.
                            ' A double-click on 名前1 therefore moves to slide 2 on its first press,
                            ' and the slide 2 branch then handles the second press.
                            If e.Clicks = 2 Then
                                Me.ステージ.スライドc.SetCurrentスライド(3)
                                Me.ステージ.Show()
                            Else
                                Me.ステージ.スライドc.SetCurrentスライド(2)
                                Me.ステージ.Show()
                            End If
                        Case "キャンセル"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()

                        Case "閉じる"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                        Case Else
                            '処理無し
                    End Select
                Case 2
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "宛先"
                            Me.ステージ.スライドc.SetCurrentスライド(3)
                            Me.ステージ.Show()
                        ' On slide 2 only a double-click acts on 名前1; another single press leaves
                        ' slide 2 current.
                        Case "名前1"
                            If e.Clicks = 2 Then
                                Me.ステージ.スライドc.SetCurrentスライド(3)
                                Me.ステージ.Show()
                            End If
                        Case "キャンセル"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()

                        Case "閉じる"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                        Case Else
                            '処理無し
                    End Select
                Case 3
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "名前2"
                            ' This follows the same split as 名前1: a single click goes to slide 4,
                            ' and a double-click reaches slide 5 through slide 4's 名前2 branch on
                            ' its second press.
                            If e.Clicks = 2 Then
                                Me.ステージ.スライドc.SetCurrentスライド(5)
                                Me.ステージ.Show()
                            Else
                                Me.ステージ.スライドc.SetCurrentスライド(4)
                                Me.ステージ.Show()
                            End If
                        Case "キャンセル"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()

                        Case "閉じる"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                        Case Else
                            '処理無し
                    End Select

                Case 4
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "宛先"
                            ' Pressing "宛先" while 名前2 is selected goes straight to the
                            ' confirmation slide 5, just as "宛先" on slide 2 moves on to slide 3.
                            Me.ステージ.スライドc.SetCurrentスライド(5)
                            Me.ステージ.Show()
                        Case "名前2"
                            If e.Clicks = 2 Then
                                Me.ステージ.スライドc.SetCurrentスライド(5)
                                Me.ステージ.Show()
                            End If
                        Case "キャンセル"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()

                        Case "閉じる"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                        Case Else
                            '処理無し
                    End Select
                Case 5
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "OK"
                            Me.ステージ.スライドc.SetCurrentスライド(6)
                            Me.ステージ.Show()

                            ' The handler has no case for slide 6, so after this press no further
                            ' clicks change the slide or the flag.
                            Me.m_連絡先で複数の宛先を指定 = True

                        Case "キャンセル"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()

                        Case "閉じる"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                        Case Else
                            '処理無し
                    End Select
            End Select
        End Sub

    End Class
End Namespace
