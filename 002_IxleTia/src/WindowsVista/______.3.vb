' Simulates receiving a mail and then opening it across four slides, and grades whether both steps
' happened. 初期設定 builds the slides, each with one named click area, and clears two flags.
' MainPictureBox_MouseDown moves between slides according to the area hit and sets the flags. 判定
' turns each flag still False into a line of a newline-separated result. Neither Setup nor 判定
' reads its argument string.
Namespace WindowsVista
Public Class メールの受信
    ''' <summary>
    ''' Both flags only go from False to True in the click handler; 初期設定 is the only place that
    ''' clears them.
    ''' </summary>
    Private m_メールの受信, m_メールの閲覧 As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' シミュレーションの初期設定
    ''' </summary>
    ''' <remarks>
    ''' 1.シミュレーションIDの設定
    ''' 2.ArgmentsPatter判定,SetupのArgments Patterの設定
    ''' 3.Stageの初期化
    ''' 4.状態の変数の初期化
    ''' 5.初期スライド番号へ移動させる
    ''' </remarks>
    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "WindowsVista.メールの受信"
        ' Both patterns are empty, matching that neither Setup nor 判定 reads Argments.
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        ''ステージ
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))

        'エリア
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("送受信", エリア.エリアState.オフ))

        Me.ステージ.スライドc(1).エリアc.Add(New エリア("受信メール", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("受信メール", エリア.エリアState.オフ))

        Me.ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        Me.m_メールの受信 = False
        Me.m_メールの閲覧 = False

        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim res As String = ""

        ' Example: after receiving but before opening, the result is just "メールの閲覧"; an empty
        ' result means both steps were done.
        If Me.m_メールの受信 = False Then
            res = "メールの受信"
        End If

        If Me.m_メールの閲覧 = False Then
            If Not res = "" Then
                res &= vbNewLine
            End If

            res &= "メールの閲覧"
        End If

        Return res
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "送受信"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()

                        ' Reaching slide 1 counts as receiving, whatever happens afterwards.
                        Me.m_メールの受信 = True
                End Select
            Case 1
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "受信メール"
                        ' A double-click raises MouseDown twice, first with Clicks = 1 and then
                        ' with Clicks = 2. The first press takes the Else branch to slide 2, so
                        ' the second press is handled by the slide 2 case, which opens slide 3 if
                        ' it also lands on that slide's 受信メール area.
                        If e.Clicks = 2 Then
                            Me.ステージ.スライドc.SetCurrentスライド(3)
                            Me.ステージ.Show()

                            Me.m_メールの閲覧 = True
                        Else

                            Me.ステージ.スライドc.SetCurrentスライド(2)
                            Me.ステージ.Show()
                        End If
                End Select
            Case 2
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "受信メール"
                        ' A single press here does nothing; only the Clicks = 2 press opens the
                        ' mail.
                        If e.Clicks = 2 Then
                            Me.ステージ.スライドc.SetCurrentスライド(3)
                            Me.ステージ.Show()

                            Me.m_メールの閲覧 = True
                        End If
                End Select
            Case 3
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "閉じる"
                        ' Closing returns to slide 2, not slide 1, so the mail can be
                        ' double-clicked again, and 閲覧 stays True.
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select
        End Select

    End Sub

End Class
End Namespace
