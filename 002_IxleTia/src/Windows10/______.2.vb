' Walks the user through five picture slides by mouse clicks: the start button area on slide 0
' leads to slide 1, a right-click on the tile area leads to slide 2, the unpin area leads to slide
' 3 and records completion, and the エリア外 area on slide 3 leads to slide 4. 初期設定 builds the slides
' and areas, resets the flag and selects slide 0. MainPictureBox_Click advances the slides, and 判定
' reads the flag it sets.
Namespace Windows10
Public Class タイルの削除

    Private m_タイルの削除 As Boolean

    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Public Sub New()
        InitializeComponent()
        ' The picture box is taken off the form and re-added inside a 1024 by 615 panel with
        ' AutoScroll, so an AutoSize image larger than the panel can be scrolled.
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
        m_Simulation基準ID = "Windows10.タイルの削除"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ' Five slides are created, indexed 0 to 4 below; slide 4 gets no areas, so clicks there
        ' fall through to Case Else.
        Me.ステージ.スライドc.Add(5)

        Me.ステージ.スライドc(0).エリアc.Add("スタートボタン")
        Me.ステージ.スライドc(1).エリアc.Add("タイル")
        Me.ステージ.スライドc(2).エリアc.Add("スタート画面からピン留めを外す")

        Me.ステージ.スライドc(3).エリアc.Add("エリア外", "対象外")
        ' Both areas must already exist for FindByName to work. 対象外 is flagged as excluded from
        ' hit testing and then attached to エリア外 as its excluded area.
        Me.ステージ.スライドc(3).エリアc.FindByName("対象外").エリア判定対象外 = True
        Me.ステージ.スライドc(3).エリアc.FindByName("エリア外").エリア判定対象外エリア = New エリア() {Me.ステージ.スライドc(3).エリアc.FindByName("対象外")}

        ' Resetting here means each re-initialisation starts with the task reported as unfinished.
        m_タイルの削除 = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(Argments As String)

    End Sub

    ''' <summary>
    ''' Returns an empty string once the unpin step has been clicked; otherwise it returns the name
    ''' of the pending step.
    ''' </summary>
    Public Overrides Function 判定(Argments As String) As String

        If m_タイルの削除 = True Then
            Return ""
        Else
            Return "タイルの削除"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_Click(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        ' The base handler always runs first, before the slide-specific handling below.
        MyBase.MainPictureBox_Click(CObj(sender), e)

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
                    Case "タイル"
                        ' Only a right-click on the tile advances; any other button on the tile is
                        ' ignored.
                        If e.Button = Windows.Forms.MouseButtons.Right Then
                            Me.ステージ.スライドc.SetCurrentスライド(2)
                            Me.ステージ.Show()
                        Else
                            '処理不要
                        End If
                    Case Else
                        '押せない
                End Select
            Case 2
                Dim エリア As エリア = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case エリア.Name
                    Case "スタート画面からピン留めを外す"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                        ' Completion is recorded at the unpin click, so 判定 already returns empty
                        ' even if the final click on slide 3 never happens.
                        Me.m_タイルの削除 = True
                    Case Else
                        '押せない
                End Select
            Case 3
                Dim エリア As エリア = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case エリア.Name
                    Case "エリア外"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                    Case Else
                        '押せない
                End Select
            Case Else
                '処理不要
        End Select

    End Sub
End Class
End Namespace
