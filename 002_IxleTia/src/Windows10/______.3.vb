' Simulates a three-slide sequence on mouse press. A press on the start button area moves slide 0
' to 1, and a press on the アプリ area moves slide 1 to 2 and sets the completion flag. 判定 returns an
' empty string once that flag is set and the step name otherwise. The constructor moves the
' picture box into a scrolling 1024 by 615 panel.
Namespace Windows10
Public Class アプリの起動

    Private m_アプリの起動 As Boolean

    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Public Sub New()
        InitializeComponent()
        Me.Controls.RemoveByKey("MainPictureBox")
        Me.MainPictureBox.SizeMode = PictureBoxSizeMode.AutoSize
        Me.MainPanel = New System.Windows.Forms.Panel
        Me.MainPanel.AutoScroll = True
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(1024, 615)
        Me.MainPanel.Controls.Add(Me.MainPictureBox)
        Me.Controls.Add(Me.MainPanel)
    End Sub

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows10.アプリの起動"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ' Slide 2 has no areas and no Case in the handler, so presses after completion do nothing.
        Me.ステージ.スライドc.Add(3)

        Me.ステージ.スライドc(0).エリアc.Add("スタートボタン")
        Me.ステージ.スライドc(1).エリアc.Add("アプリ")

        m_アプリの起動 = False
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(Argments As String)

    End Sub

    Public Overrides Function 判定(Argments As String) As String

        If m_アプリの起動 = True Then
            Return ""
        Else
            Return "アプリの起動"
        End If

    End Function


    ''' <summary>
    ''' This reacts on MouseDown rather than Click, and any mouse button counts.
    ''' </summary>
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(CObj(sender), e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim エリア As エリア = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case エリア.Name
                    Case "スタートボタン"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                    Case Else
                        '押せない
                End Select
            Case 1
                Dim エリア As エリア = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case エリア.Name
                    Case "アプリ"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        ' The flag is set before the redraw, so completion is recorded as soon as
                        ' the app area is pressed.
                        Me.m_アプリの起動 = True
                        Me.ステージ.Show()
                    Case Else
                        '押せない
                End Select
        End Select

    End Sub

End Class
End Namespace
