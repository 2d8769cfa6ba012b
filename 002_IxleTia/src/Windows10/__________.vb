' Simulates pinning to the taskbar over five slides. The start button area moves slide 0 to 1, a
' right-click on the tile moves slide 1 to 2, and the pin area moves slide 2 to 3 and records
' completion. The エリア外 area on slide 3 then moves to slide 4. 初期設定 builds the areas and resets the
' flag, the click handler advances, and 判定 reports the flag.
Namespace Windows10
Public Class タスクバーにピン留め

    Private m_タスクバーにピン留め As Boolean

    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Public Sub New()
        InitializeComponent()
        ' Re-parenting the picture box into an AutoScroll panel lets an AutoSize image larger than
        ' 1024 by 615 scroll.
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
        m_Simulation基準ID = "Windows10.タスクバーにピン留め"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ' Five slides are created, indexed 0 to 4; slide 4 has no areas, so clicks there reach
        ' Case Else.
        Me.ステージ.スライドc.Add(5)

        Me.ステージ.スライドc(0).エリアc.Add("スタートボタン")
        Me.ステージ.スライドc(1).エリアc.Add("タイル")
        Me.ステージ.スライドc(2).エリアc.Add("タスクバーにピン留め")

        Me.ステージ.スライドc(3).エリアc.Add("エリア外", "対象外")
        ' 対象外 must be added first so that FindByName can return it. It is flagged as excluded from
        ' hit testing and then set as the excluded area of エリア外.
        Me.ステージ.スライドc(3).エリアc.FindByName("対象外").エリア判定対象外 = True
        Me.ステージ.スライドc(3).エリアc.FindByName("エリア外").エリア判定対象外エリア = New エリア() {Me.ステージ.スライドc(3).エリアc.FindByName("対象外")}

        m_タスクバーにピン留め = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(Argments As String)

    End Sub

    ''' <summary>
    ''' An empty string means the pin step was clicked; any other result names the step still
    ''' pending.
    ''' </summary>
    Public Overrides Function 判定(Argments As String) As String

        If m_タスクバーにピン留め = True Then
            Return ""
        Else
            Return "タスクバーにピン留め"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_Click(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        ' The base click handling always runs before the slide-specific switch.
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
                        ' A right-click is required on the tile; other buttons leave slide 1
                        ' current.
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
                    Case "タスクバーにピン留め"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                        ' The flag is set on the pin click itself, so the closing click on slide 3
                        ' does not affect 判定.
                        Me.m_タスクバーにピン留め = True
                    Case Else
                        '押せない
                End Select
            Case 3
                Dim エリア As エリア = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case エリア.Name
                    ' Only a hit reported as エリア外 advances, so a click on the excluded 対象外 area
                    ' leaves slide 3 current.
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
