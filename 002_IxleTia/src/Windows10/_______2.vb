' Walks the user through four ordered clicks: スタートボタン on slide 0, either alphabet area on slide 1,
' アルファベット on slide 2, then アプリ on slide 3. Each click moves the stage one slide forward, and the
' last one also sets m_アプリの起動. 判定 reports "アプリの起動" until that flag is set and "" afterwards.
' Mouse-downs are acted on only on alternate events, gated by dblClickBugFlag.
Imports System.Windows.Forms

Namespace Windows10
Public Class すべてのアプリ2


    Private m_アプリの起動 As Boolean


    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "Windows10.すべてのアプリ2"

        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        With Me.ステージ

            ' Add gets 5, one more than the highest index (4) the handler moves to; slide 4 has no
            ' areas, so it ends the exercise.
            .スライドc.Add(5)

            .スライドc(0).エリアc.Add("スタートボタン")

            ' Slide 1 registers two areas, and a hit on either one advances to slide 2.
            .スライドc(1).エリアc.Add(New String() {"アルファベット1", "アルファベット2"})

            .スライドc(2).エリアc.Add("アルファベット")

            .スライドc(3).エリアc.Add("アプリ")

        End With

        m_アプリの起動 = False

        '最初のスライドを表示
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)


    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String

        判定 = ""

        If m_アプリの起動 = False Then

            判定 = "アプリの起動"

        End If

    End Function

    ''' <summary>
    ''' Toggled on every mouse-down. The first event is processed and sets it, the second only
    ''' clears it, and the third is processed again, so of any two consecutive presses at most one
    ''' can advance a slide.
    ''' </summary>
    Private dblClickBugFlag As Boolean

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        ' The base handler runs on every event, including the ones this class then skips.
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

                                ' Slide 4 is the end state, and reaching it is what 判定 checks.
                                Me.ステージ.スライドc.SetCurrentスライド(4)

                                Me.ステージ.Show()

                                m_アプリの起動 = True


                        End Select


                End Select

            End With

        End If

    End Sub
End Class
End Namespace
