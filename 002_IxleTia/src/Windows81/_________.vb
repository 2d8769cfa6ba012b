' Simulates opening the Start screen on a three-slide stage. Slide 0 is the desktop; hovering over
' either right corner switches to the charm slide 1, where a click on スタート finishes and a click
' outside the charm returns to slide 0. Clicking the Start button on slide 0 finishes directly.
' Finishing means switching to slide 2 and setting the flag that 判定 reads.
Namespace Windows81
Partial Public Class スタート画面の表示
    Private m_スタート画面の表示 As Boolean

    Public Sub New()
        InitializeComponent()
        Me.Controls.RemoveByKey("MainPictureBox")
        Me.MainPictureBox.SizeMode = PictureBoxSizeMode.AutoSize
        Me.MainPanel = New Panel
        Me.MainPanel.AutoScroll = True
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(1024, 615)
        Me.MainPanel.Controls.Add(Me.MainPictureBox)
        Me.Controls.Add(Me.MainPanel)
    End Sub

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows81.スタート画面の表示"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(3)
        ' Only slides 0 and 1 get clickable areas; slide 2 is the end state, and the handlers
        ' below ignore it.
        Me.ステージ.スライドc(0).エリアc.Add(New String() _
                                    {"画面右上", "画面右下", "スタートボタン"})


        Me.ステージ.スライドc(1).エリアc.Add(New String() _
                                      {"スタート", "チャーム外"})

        m_スタート画面の表示 = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        ' Returns an empty string once either finishing path has run, and the task name before
        ' that.
        If m_スタート画面の表示 Then Return ""
        Return "スタート画面の表示"
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "スタートボタン"
                        Me.ステージ.スライドc.SetCurrentスライド(2)

                        m_スタート画面の表示 = True
                        Me.ステージ.Show()
                End Select
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "スタート"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        m_スタート画面の表示 = True
                        Me.ステージ.Show()
                    Case "チャーム外"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' The corners react to movement rather than clicks, and only on slide 0, so the charm slide
    ''' stays up until a click on it resolves it.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    Case "画面右上", "画面右下"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                End Select
        End Select
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub

End Class
End Namespace
