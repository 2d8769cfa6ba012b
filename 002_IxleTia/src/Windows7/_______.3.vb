' Simulates typing an address. The text box starts out holding the source address. Pressing Enter
' while it holds exactly the target address hides the box, shows slide 1 and marks the task done.
' Clicking 戻る on slide 1 puts the source address back and returns to slide 0, but the done flag
' stays True, so 判定 keeps reporting success.
Namespace Windows7
Public Class アドレスの指定

    Dim m_リンク元アドレス As String
    Dim m_リンク先アドレス As String
    ''' <summary>
    ''' Set only by the Enter handler and never cleared, so going back with 戻る does not undo
    ''' completion.
    ''' </summary>
    Dim m_アドレスの指定 As Boolean

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows7.アドレスの指定"
        m_ArgmentsPattern判定 = ""
        ' Only the two addresses are required; the pattern's defaults for X, Y, W and H are 91,
        ' 34, 476 and 23.
        m_ArgmentsPatternSetup = "リンク元アドレス As String, リンク先アドレス As String, Optional X As Integer = 91, Optional Y As Integer = 34, Optional W As Integer = 476, Optional H As Integer = 23"

        Me.ステージ.スライドc.Add(New スライド(0))

        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("戻る", エリア.エリアState.オフ))

        m_アドレスの指定 = False

        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(Argments As String)

        Dim p As ArrayList = GetArgments(Argments, m_ArgmentsPatternSetup)

        ' p holds the values in the order the setup pattern names them, so indexes 2 to 5 are X,
        ' Y, W and H.
        m_リンク元アドレス = p(0)
        m_リンク先アドレス = p(1)

        ' txtアドレス
        Me.txtアドレス.Location = New Point(p(2), p(3))
        Me.txtアドレス.Size = New Size(p(4), p(5))
        Me.txtアドレス.Text = m_リンク元アドレス
        App倍率変換(Me.txtアドレス.Location, Me.txtアドレス.Size)


    End Sub

    Public Overrides Function 判定(Argments As String) As String
        If m_アドレスの指定 Then
            Return ""
        Else
            Return "アドレスの指定"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "戻る"
                        ' Restoring the source address means the target must be typed again to
                        ' repeat the step.
                        Me.txtアドレス.Text = (Me.m_リンク元アドレス)
                        Me.txtアドレス.Visible = True

                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case Else
        End Select

    End Sub


    Private Sub txtアドレス_KeyDown(sender As Object, e As KeyEventArgs) Handles txtアドレス.KeyDown
        If e.KeyValue = Keys.Enter Then
            If txtアドレス.Text = Me.m_リンク先アドレス Then
                txtアドレス.Visible = False

                Me.ステージ.スライドc.SetCurrentスライド(1)
                Me.ステージ.Show()

                m_アドレスの指定 = True

            End If
        End If

    End Sub

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
End Class
End Namespace
