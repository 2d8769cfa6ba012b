' Simulates showing the desktop on a two-slide stage: a click on the デスクトップ area of slide 0
' switches to slide 1 and sets the flag. 判定 returns the task name until that click and an empty
' string afterwards, so the flag is the only state linking the click handler to the check.
Namespace Windows81
Partial Public Class デスクトップの表示
    Private m_デスクトップの表示 As Boolean

    Public Sub New()
        InitializeComponent()
        ' The picture box is taken off the form and placed inside a 1024 by 615 auto-scrolling
        ' panel; with AutoSize it grows to fit its image, so a larger image scrolls instead of
        ' being clipped.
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
        m_Simulation基準ID = "Windows81.デスクトップの表示"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(2)
        Me.ステージ.スライドc(0).エリアc.Add("デスクトップ")
        m_デスクトップの表示 = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_デスクトップの表示 Then Return ""
        Return "デスクトップの表示"
    End Function
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "デスクトップ"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        m_デスクトップの表示 = True
                        Me.ステージ.Show()
                End Select
        End Select
    End Sub

End Class
End Namespace
