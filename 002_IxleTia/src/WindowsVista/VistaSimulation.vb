' Simulates opening Windows Mail from the Start menu as a sequence of four slides, where clicks on
' named areas of the picture box move between slides and a flag records completion. 初期設定 builds
' the slides and areas, the mouse-down handler advances on clicks, and the mouse-move handler
' opens the program list only after the pointer rests on it briefly. 判定 reads only the completion
' flag.
Imports Dalrorio

Namespace WindowsVista

    Public Class Windowsメールの起動
        Inherits Simulation基準
        ''' <summary>
        ''' Set only by a click on 電子メール on slide 1 or on Windowsメール on slide 2, both of which show
        ''' slide 3; 初期設定 clears it.
        ''' </summary>
        Private m_Windowsメールの起動 As Boolean

        Public Sub New()
            MyBase.New()
            ' この呼び出しは Windows フォーム デザイナーで必要です。
            InitializeComponent()
            ' InitializeComponent() 呼び出しの後で初期化を追加します。
        End Sub

        '          MyBase.new() の呼び出しは必須です。

        ''' <summary>
        ''' Simulationのルール
        ''' </summary>
        ''' <remarks>
        ''' - スタートボタンをクリック
        ''' - すべてのプログラムをselect-click
        ''' - 電子メールをクリック
        ''' - Windowsメールをクリック
        ''' </remarks>
        Protected Overrides Sub 初期設定()
            m_Simulation基準ID = "WindowsVista.Windowsメールの起動"
            m_ArgmentsPattern判定 = ""
            m_ArgmentsPatternSetup = ""

            ステージ.スライドc.Add(New スライド(0))
            ステージ.スライドc.Add(New スライド(1))
            ステージ.スライドc.Add(New スライド(2))
            ステージ.スライドc.Add(New スライド(3))

            ステージ.スライドc(0).エリアc.Add(New エリア("スタート", エリア.エリアState.オフ))
            ステージ.スライドc(1).エリアc.Add(New エリア("すべてのプログラム", エリア.エリアState.オフ))
            ステージ.スライドc(1).エリアc.Add(New エリア("電子メール", エリア.エリアState.オフ))
            ステージ.スライドc(2).エリアc.Add(New エリア("Windowsメール", エリア.エリアState.オフ))
            m_Windowsメールの起動 = False
            ステージ.スライドc.SetCurrentスライド(0)
        End Sub

        Public Overrides Sub [Setup](ByVal Argments As String)

        End Sub
        ''' <summary>
        ''' Returns an empty string once the launch happened, otherwise the name of the missing
        ''' step.
        ''' </summary>
        Public Overrides Function [判定](ByVal Argments As String) As String
            If m_Windowsメールの起動 Then
                Return ""
            End If
            Return "Windowsメールの起動"
        End Function

        Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
            MyBase.MainPictureBox_MouseDown(sender, e)
            ' Clicks outside the expected area fall into an empty Case Else and leave the current
            ' slide unchanged, so a wrong click never resets progress.
            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "スタート"
                            'OK
                            ステージ.スライドc.SetCurrentスライド(1)
                            ステージ.Show()
                        Case Else

                    End Select

                Case 1
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "電子メール"
                            'OK
                            ステージ.スライドc.SetCurrentスライド(3)
                            ステージ.Show()
                            m_Windowsメールの起動 = True
                        Case Else
                    End Select
                Case 2
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "Windowsメール"
                            'OK
                            ステージ.スライドc.SetCurrentスライド(3)
                            ステージ.Show()
                            m_Windowsメールの起動 = True
                        Case Else
                    End Select
            End Select
        End Sub

        ''' <summary>
        ''' Shared across re-entrant MouseMove calls: flag marks a pending hover and is cleared to
        ''' cancel or finish it, while counter counts the waits.
        ''' </summary>
        Dim flag As Boolean      '追加した
        Dim counter As Integer   '追加した
        Protected Overloads Sub MainPictureBox_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 1
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "すべてのプログラム"
                            'OK
                            'スタートメニューを表示させる
                            If Not flag = True Then    '追加した(次の3行)
                                flag = True
                                counter = 0
                            End If
                            ' Waits for six calls of スレッドタイマー待機(0.1), with counter running from 0
                            ' and exiting at 6. DoEvents lets further MouseMove events run
                            ' meanwhile, and one that lands outside the area clears flag and ends
                            ' the loop early.
                            Do Until flag = False OrElse counter > 5
                                CommonCode.スレッドタイマー待機(0.1)
                                Application.DoEvents()
                                counter += 1
                            Loop
                            ' Only a hover that was not cancelled switches to slide 2. Clearing
                            ' flag afterwards makes an outer, interrupted call skip the switch
                            ' once its own loop ends.
                            If flag Then
                                ステージ.スライドc.SetCurrentスライド(2)
                                ステージ.Show()
                                flag = False
                            End If
                        Case Else
                            flag = False '追加した
                    End Select
            End Select
        End Sub

    End Class
End Namespace
