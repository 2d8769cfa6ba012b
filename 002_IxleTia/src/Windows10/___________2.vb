' Simulates pinning an app to the start screen. The steps are スタートボタン on slide 0, either alphabet
' area on slide 1, アルファベット on slide 2, and a right click on アプリ on slide 3. Then スタート画面にピン留め on
' slide 4 sets m_スタート画面にピン留め, and エリア外 on slide 5 leads to slide 6. Each step moves exactly one
' slide forward through the same mouse-down handler, which acts only on every other call because
' of dblClickBugFlag. 判定 reports "スタート画面にピン留め" until the pin step is done and "" afterwards.
Imports System.Windows.Forms

Namespace Windows10
Public Class スタート画面にピン留め2

    Private m_スタート画面にピン留め As Boolean


    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub


    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "Windows10.スタート画面にピン留め2"

        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        With Me.ステージ

            ' 7 is one above the highest index (6) the handler moves to; slide 6 gets no areas and
            ' ends the sequence.
            .スライドc.Add(7)

            .スライドc(0).エリアc.Add("スタートボタン")

            .スライドc(1).エリアc.Add(New String() {"アルファベット1", "アルファベット2"})

            .スライドc(2).エリアc.Add("アルファベット")

            .スライドc(3).エリアc.Add("アプリ")
            .スライドc(4).エリアc.Add("スタート画面にピン留め")

            ' 対象外 is flagged with エリア判定対象外 and linked to エリア外, and only a hit reported as エリア外
            ' advances from slide 5.
            .スライドc(5).エリアc.Add(New String() {"エリア外", "対象外"})

            .スライドc(5).エリアc.FindByName("対象外").エリア判定対象外 = True

            .スライドc(5).エリアc.FindByName("エリア外").エリア判定対象外エリア = New エリア() {.スライドc(5).エリアc.FindByName("対象外")}


        End With

        m_スタート画面にピン留め = False

        '最初のスライドを表示
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub


    Public Overrides Sub Setup(ByVal Argments As String)


    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String

        判定 = ""

        If m_スタート画面にピン留め = False Then

            判定 = "スタート画面にピン留め"

        End If

    End Function

    ''' <summary>
    ''' Flipped on each mouse-down; when it is true on entry, the event is consumed only to reset
    ''' it, so events 1, 3, 5 are handled and 2, 4, 6 are skipped.
    ''' </summary>
    Private dblClickBugFlag As Boolean

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)

        If dblClickBugFlag = True Then

            dblClickBugFlag = False

        Else

            dblClickBugFlag = True

            '現在のシミュレーションの状態に応じて、処理を分ける
            With Me.ステージ.スライドc.Currentスライド
            Select Case .スライドID


                Case 0


                    Select Case .エリア判定(e.X, e.Y).Name


                        Case "スタートボタン"


                            Me.ステージ.スライドc.SetCurrentスライド(1)


                            Me.ステージ.Show()


                    End Select


                Case 1


                    Select Case .エリア判定(e.X, e.Y).Name


                        Case "アルファベット1", "アルファベット2"


                            Me.ステージ.スライドc.SetCurrentスライド(2)


                            Me.ステージ.Show()
                    End Select


                Case 2


                    Select Case .エリア判定(e.X, e.Y).Name


                        Case "アルファベット"


                            Me.ステージ.スライドc.SetCurrentスライド(3)


                            Me.ステージ.Show()


                    End Select


                Case 3


                    Select Case .エリア判定(e.X, e.Y).Name


                        Case "アプリ"


                            ' Left clicks on アプリ are ignored. A right click that falls on a
                            ' skipped turn of the toggle also has no effect and must be repeated.
                            If e.Button = MouseButtons.Right Then

                                Me.ステージ.スライドc.SetCurrentスライド(4)

                                Me.ステージ.Show()

                            End If
                    End Select

            Case 4


                    Select Case .エリア判定(e.X, e.Y).Name


                        Case "スタート画面にピン留め"


                            Me.ステージ.スライドc.SetCurrentスライド(5)


                            Me.ステージ.Show()

                            ' Reaching slide 5 completes the task for 判定; the エリア外 click
                            ' afterwards only moves to slide 6 and changes no state.
                            m_スタート画面にピン留め = True

                    End Select


            Case 5


                    Select Case .エリア判定(e.X, e.Y).Name


                        Case "エリア外"


                            Me.ステージ.スライドc.SetCurrentスライド(6)


                            Me.ステージ.Show()


                    End Select

            End Select
            End With

        End If

    End Sub

End Class
End Namespace
