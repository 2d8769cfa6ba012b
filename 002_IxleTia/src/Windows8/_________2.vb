' Simulates opening the start screen over five slides with two routes: hovering the lower-left
' corner of slide 0 leads to slide 1, while hovering either right corner opens the charm slide 2,
' and hovering the charm leads to slide 3. Clicking the start area on slide 1 or 3 reaches slide 4
' and records success, which the judgement method reports. Hover steps run on mouse move and click
' steps on mouse down, each branching on the current slide ID and the hit area's name, then
' redrawing with ステージ.Show.
Namespace Windows8
Public Class スタート画面の表示2
    Inherits Simulation基準
    'このシミュレーション特有の変数はここに追記

#Region "Simulation基準 Override Function and Sub Function()"
    ''' <summary>
    ''' Set True by a start click on slide 1 or 3; only 初期設定 clears it, so returning to slide 0
    ''' keeps it.
    ''' </summary>
    Private m_スタート画面の表示 As Boolean
#End Region
#Region "Initialize Form"
    Public Sub New()
        InitializeComponent()
        ' As in スタート画面の表示, the picture box moves into a scrolling 1024 by 615 panel and auto-sizes
        ' to its image.
        Controls.RemoveByKey("MainPictureBox")
        MainPictureBox.SizeMode = PictureBoxSizeMode.AutoSize
        MainPanel = New Panel
        MainPanel.AutoScroll = True
        MainPanel.Location = New Point(0, 0)
        MainPanel.Name = "MainPanel"
        MainPanel.Size = New System.Drawing.Size(1024, 615)
        MainPanel.Controls.Add(MainPictureBox)
        Me.Controls.Add(MainPanel)
    End Sub
#End Region

#Region "ステージ初期化 and Argmentsパターンの設定 and ステージ情報の配列を初期化 and 初期状態にする１"
    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "Windows8.スタート画面の表示2"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        'ステージ情報の配列を初期化
        ステージ.スライドc.Add(5)
        ステージ.スライドc(0).エリアc.Add(New String() {"画面左下", "画面右上", "画面右下"})
        ステージ.スライドc(1).エリアc.Add(New String() {"スタート", "スタート外"})
        ステージ.スライドc(2).エリアc.Add(New String() {"チャーム", "チャーム外"})
        ステージ.スライドc(3).エリアc.Add(New String() {"スタート", "スタート外"})
        ステージ.スライドc(4).エリアc.Add("デスクトップ")

        '初期状態にする１
        m_スタート画面の表示 = False
        ステージ.スライドc.SetCurrentスライド(0)

    End Sub
#End Region

    Public Overrides Sub Setup(ByVal Argments As String)
        '初期状態にする２
    End Sub

    ''' <summary>
    ''' Returns an empty string once the flag is set, otherwise the task name, whatever Argments
    ''' holds.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_スタート画面の表示 Then
            Return ""
        Else
            Return "スタート画面の表示"
        End If
    End Function

#Region "Controlのイベント"
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "スタート"
                        ステージ.スライドc.SetCurrentスライド(4)
                        m_スタート画面の表示 = True
                        ステージ.Show()
                    Case "スタート外"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                    Case Else
                End Select
            ' Slide 3, reached through the charm, behaves like slide 1, so both routes end on
            ' slide 4 with the flag set.
            Case 3
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "スタート"
                        ステージ.スライドc.SetCurrentスライド(4)
                        m_スタート画面の表示 = True
                        ステージ.Show()
                    Case "スタート外"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                    Case Else
                End Select
            Case 4
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "デスクトップ"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                    Case Else
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Slides 0 and 2 react to hovering. Example: hovering the upper-right corner on slide 0 gives
    ''' slide 2, hovering the charm then gives slide 3, and a start click there sets the flag;
    ''' moving off the charm instead falls back to slide 0.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "画面左下"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case "画面右上", "画面右下"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case Else
                End Select
            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "チャーム"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                    Case "チャーム外"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                    Case Else
                End Select
        End Select
    End Sub
#End Region
#Region "Controlのキー"
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 1, 2, 3
                ' Escape, key value 27, on slides 1 to 3 returns to slide 0; slide 4 ignores it,
                ' leaving only the desktop click to leave it.
                If e.KeyValue = 27 Then
                    ステージ.スライドc.SetCurrentスライド(0)
                    ステージ.Show()
                End If
        End Select
    End Sub
#End Region

#Region "SubForm Control Public Method&Property"
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
#End Region

End Class
End Namespace
