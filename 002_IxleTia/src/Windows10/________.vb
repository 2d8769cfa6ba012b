' Runs a three-slide sequence: clicking the ハブ area on slide 0 shows slide 1, and clicking お気に入り
' there shows slide 2 and sets the completion flag. 判定 then returns an empty string instead of the
' task name.
Namespace Windows10
Public Class お気に入りを開く
    Inherits Simulation基準

    Private m_お気に入りを開く As Boolean

    Public Sub New()
        InitializeComponent()

        ' Moves the picture box into a new 1024 by 615 auto-scroll panel at the form's origin;
        ' because the box AutoSizes to its image, slides larger than the panel become scrollable.
        Me.Controls.RemoveByKey("MainPictureBox")
        Me.MainPictureBox.SizeMode = PictureBoxSizeMode.AutoSize

        Me.MainPanel = New Panel
        Me.MainPanel.AutoScroll = True
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(1024, 615)
        Me.MainPanel.Controls.Add(MainPictureBox)
        Me.Controls.Add(MainPanel)

    End Sub

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows10.お気に入りを開く"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(3)
        ステージ.スライドc.Item(0).エリアc.Add("ハブ")
        ステージ.スライドc.Item(1).エリアc.Add("お気に入り")

        m_お気に入りを開く = False

        ステージ.スライドc.SetCurrentスライド(0) 'はじめのスライドを表示
    End Sub
    Public Overrides Sub Setup(Argments As String)

    End Sub
    Public Overrides Function 判定(Argments As String) As String
        If m_お気に入りを開く Then
            Return ""
        Else
            Return "お気に入りを開く"
        End If
    End Function
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        ' Any click outside the expected area, or on slide 2, leaves the current slide unchanged.
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ハブ"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case Else
                        Exit Select
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "お気に入り"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                        m_お気に入りを開く = True
                    Case Else
                        Exit Select
                End Select
        End Select
    End Sub
End Class
End Namespace
