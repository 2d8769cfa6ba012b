' Simulates forwarding a received mail on three slides and grades the outcome. 初期設定 builds the
' slides and their named click areas. MainPictureBox_MouseDown moves between slides according to
' the area hit, showing the 宛先 and 本文 boxes on the compose slide and hiding them on the way back.
' 判定 lists the unmet goals. The state carried between these steps is the forwarded flag, a click
' counter shared by all slides, and the text of the two boxes.
Namespace WindowsVista
Public Class メールの転送
    ''' <summary>
    ''' Set only when 送信 is accepted on slide 2, and cleared only by 初期設定.
    ''' </summary>
    Private m_メールの転送 As Boolean

    ''' <summary>
    ''' Shared by presses on every slide; it is 1 or 2 inside the handler and wraps to 0 after 2, so
    ''' it is 1 on every odd press since construction.
    ''' </summary>
    Private counter As Integer = 0

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "WindowsVista.メールの転送"
        ' 判定 reads the first value as the 宛先 pattern and the second as the 本文 pattern, so the
        ' order here decides which box each pattern checks.
        Me.m_ArgmentsPattern判定 = "宛先 As String,本文 As String"
        Me.m_ArgmentsPatternSetup = ""


        ''ステージ
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))

        'エリア
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("転送", エリア.エリアState.オフ))
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("受信メール", エリア.エリアState.オフ))

        Me.ステージ.スライドc(1).エリアc.Add(New エリア("転送", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        Me.ステージ.スライドc(2).エリアc.Add(New エリア("送信", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))


        Me.m_メールの転送 = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
        ' Argments is unused; each box's Location and Size are passed to Dalrorio.App倍率変換 in turn.
        Dalrorio.App倍率変換(Me.宛先.Location, Me.宛先.Size)
        Dalrorio.App倍率変換(Me.本文.Location, Me.本文.Size)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim args As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
        Dim Arg1 As String = args(0)
        Dim Arg2 As String = args(1)
        Dim res As String = ""


        ' Checks are appended in a fixed order: forwarding, then 宛先, then 本文. Example: if the mail
        ' was sent and 宛先 matches but 本文 does not, the result is just "本文".
        If Me.m_メールの転送 = False Then
            res = "メールの転送"
        End If


        ' This is parsed as (Text Like Arg1) = False; a pattern such as "*@*" accepts any address
        ' containing @.
        If Me.宛先.Text Like Arg1 = False Then
            If Not res = "" Then
                res &= vbNewLine
            End If

            res &= "宛先"
        End If

        If Me.本文.Text Like Arg2 = False Then
            If Not res = "" Then
                res &= vbNewLine
            End If

            res &= "本文"
        End If

        Return res
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Me.counter += 1

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "転送"
                        ' Both input boxes are visible only while compose slide 2 is current, and
                        ' every path from it back to slide 0 hides them again.
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()

                        Me.宛先.Visible = True
                        Me.本文.Visible = True
                    Case "受信メール"
                        ' Only the Clicks = 2 press of a double-click opens the mail on slide 1.
                        If e.Clicks = 2 Then
                            Me.ステージ.スライドc.SetCurrentスライド(1)
                            Me.ステージ.Show()
                        End If
                End Select
            Case 1
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "転送"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()

                        Me.宛先.Visible = True
                        Me.本文.Visible = True
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()

                        Me.宛先.Visible = False
                        Me.本文.Visible = False
                End Select
            Case 2
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "送信"
                        ' Accepted only on an odd-numbered press. If the preceding press was 転送
                        ' (counter 1), this press makes counter 2, does nothing and wraps to 0, so
                        ' 送信 must be pressed again.
                        If Me.counter = 1 Then
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()

                            Me.m_メールの転送 = True

                            Me.宛先.Visible = False
                            Me.本文.Visible = False
                        End If
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()

                        Me.宛先.Visible = False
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
