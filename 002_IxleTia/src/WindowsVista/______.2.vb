' Simulates replying to a received mail on three slides and grades the result. 初期設定 builds the
' slides and their named click areas. MainPictureBox_MouseDown moves between slides according to
' the name of the area hit. 判定 reports which goals are still unmet. The state these steps share is
' the sent flag, a click counter, and the visibility and text of the 本文 box.
Namespace WindowsVista
Public Class メールの返信
    ''' <summary>
    ''' Set only when 送信 is accepted on slide 2, and cleared only by 初期設定; 判定 reports メールの返信 while
    ''' it is False.
    ''' </summary>
    Private m_メールの返信 As Boolean

    ''' <summary>
    ''' Counts MouseDown events on every slide and wraps to 0 after reaching 2, so inside the
    ''' handler it is 1 on the 1st, 3rd, 5th… press since construction; 初期設定 does not reset it.
    ''' </summary>
    Private counter As Integer = 0

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "WindowsVista.メールの返信"
        ' 判定 passes this pattern to GetArgments with its argument string and uses the first
        ' element as the body pattern.
        Me.m_ArgmentsPattern判定 = "本文 As String"
        Me.m_ArgmentsPatternSetup = ""


        ''ステージ
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))

        'エリア
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("返信", エリア.エリアState.オフ))
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("受信メール", エリア.エリアState.オフ))

        Me.ステージ.スライドc(1).エリアc.Add(New エリア("返信", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        Me.ステージ.スライドc(2).エリアc.Add(New エリア("送信", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))


        ' Clearing the flag and selecting slide 0 puts the simulation at its starting state.
        Me.m_メールの返信 = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
        ' Argments is unused; only the 本文 box's Location and Size are passed to Dalrorio.App倍率変換.
        Dalrorio.App倍率変換(Me.本文.Location, Me.本文.Size)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim args As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
        Dim Arg1 As String = args(0)
        Dim res As String = ""

        ' The result is a newline-joined list of unmet checks and is empty when all pass; not sent
        ' plus a mismatched body gives "メールの返信", a newline, then "本文".
        If Me.m_メールの返信 = False Then
            res = "メールの返信"
        End If

        ' Like and = share precedence and bind left to right, so this reads (Text Like Arg1) =
        ' False, and the body fails when it does not match the Like pattern, where * and ? are
        ' wildcards.
        If Me.本文.Text Like Arg1 = False Then
            If Not res = "" Then
                res &= vbNewLine
            End If

            res &= "本文"

        End If

        Return res
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        ' Counted before the dispatch, so the 送信 check below sees this press included.
        Me.counter += 1

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "返信"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()

                        Me.本文.Visible = True
                    Case "受信メール"
                        ' A double-click raises one press with Clicks = 1 and then one with Clicks
                        ' = 2; only the second opens the mail on slide 1.
                        If e.Clicks = 2 Then
                            Me.ステージ.スライドc.SetCurrentスライド(1)
                            Me.ステージ.Show()
                        End If
                End Select
            Case 1
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "返信"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()

                        Me.本文.Visible = True
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()

                        Me.本文.Visible = False
                End Select
            Case 2
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "送信"
                        ' Example: pressing 返信 makes counter 1, then pressing 送信 makes it 2, so
                        ' nothing happens and it wraps to 0; pressing 送信 again makes it 1 and
                        ' sends.
                        If Me.counter = 1 Then
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()

                            Me.m_メールの返信 = True

                            Me.本文.Visible = False
                        End If
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()

                        Me.本文.Visible = False
                End Select
        End Select

        ' Wrapping after the dispatch leaves counter at 0 or 1 between presses.
        If Me.counter = 2 Then
            Me.counter = 0
        End If
    End Sub

End Class
End Namespace
