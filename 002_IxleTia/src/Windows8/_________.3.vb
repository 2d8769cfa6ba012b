' Simulates opening the start screen in three slides: hovering the lower-left corner of slide 0
' shows slide 1, clicking the start area there shows slide 2 and records success, and clicking the
' desktop area returns to slide 0. Handlers branch on the current slide ID and the hit area's
' name, then redraw with ステージ.Show, relying on the slides built in 初期設定.
Namespace Windows8
Public Class スタート画面の表示
    Inherits Simulation基準
    'このシミュレーション特有の変数はここに追記

#Region "Simulation基準 Override Function and Sub Function()"
    ''' <summary>
    ''' Set True only by a click on the start area of slide 1; 初期設定 clears it, and returning to
    ''' slide 0 leaves it set.
    ''' </summary>
    Private m_スタート画面の表示 As Boolean
#End Region
#Region "Initialize Form"
    Public Sub New()
        InitializeComponent()
        ' The picture box leaves the form and goes into a 1024 by 615 scrolling panel; with
        ' AutoSize it takes its image's size, so larger slides scroll.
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

        m_Simulation基準ID = "Windows8.スタート画面の表示"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        'ステージ情報の配列を初期化
        ステージ.スライドc.Add(3)
        ステージ.スライドc(0).エリアc.Add("画面左下")
        ステージ.スライドc(1).エリアc.Add(New String() {"スタート", "スタート外"})
        ステージ.スライドc(2).エリアc.Add("デスクトップ")

        '初期状態にする１
        m_スタート画面の表示 = False
        ステージ.スライドc.SetCurrentスライド(0)

    End Sub
#End Region

    Public Overrides Sub Setup(ByVal Argments As String)
        '初期状態にする２
    End Sub

    ''' <summary>
    ''' Returns an empty string once the flag is set, otherwise the task name; Argments is ignored.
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
        ' Slide 0 is absent because it reacts to hovering, not clicks; unmatched areas fall to the
        ' empty Case Else and are ignored.
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "スタート"
                        ステージ.スライドc.SetCurrentスライド(2)
                        m_スタート画面の表示 = True
                        ステージ.Show()
                    Case "スタート外"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                    Case Else
                End Select
            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "デスクトップ"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                    Case Else
                End Select
        End Select
    End Sub
    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "画面左下"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select
        End Select
    End Sub
#End Region
#Region "Controlのキー"
    Private Sub アプリの検索_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 1, 2
                ' KeyValue 27 is Escape; on slides 1 and 2 it returns to slide 0 without touching
                ' the flag.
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
