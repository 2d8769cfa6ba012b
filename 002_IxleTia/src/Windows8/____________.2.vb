' Simulates launching an app from the full app list across six slides. Hovering the bottom-left
' corner shows slide 1, clicking スタート shows slide 2, a right-click there shows slide 3, choosing
' すべてのアプリ shows slide 4, and clicking アプリ reaches slide 5. MouseMove covers only the first hover
' step, MouseDown the clicks, and KeyDown the Escape exits, all keyed on the current slide of
' ステージ. m_アプリの起動 is set on the final click and read by 判定.
Namespace Windows8
Public Class アプリの起動_アプリ一覧
    Inherits Simulation基準
    Private m_アプリの起動 As Boolean

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' As in the other launch classes, the picture box is moved into a 1024x615 scrolling
        ' panel, and AutoSize lets an oversized slide image scroll.
        Me.Controls.RemoveByKey("MainPictureBox")
        MainPictureBox.SizeMode = PictureBoxSizeMode.AutoSize

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        MainPanel = New Panel()
        MainPanel.AutoScroll = True
        MainPanel.Location = New System.Drawing.Point(0, 0)
        MainPanel.Name = "MainPanel"
        MainPanel.Size = New System.Drawing.Size(1024, 615)
        MainPanel.Controls.Add(MainPictureBox)
        Me.Controls.Add(MainPanel)
    End Sub

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.アプリの起動_アプリ一覧"

        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(6)

        ' Slides 0, 2 and 4 get a single target with no outside area, so pointer events elsewhere
        ' on them cause no change.
        Me.ステージ.スライドc(0).エリアc.Add("画面左下")

        Me.ステージ.スライドc(1).エリアc.Add({"スタート", "スタート外"})

        Me.ステージ.スライドc(2).エリアc.Add("デスクトップ")

        Me.ステージ.スライドc(3).エリアc.Add({"すべてのアプリ", "すべてのアプリ外"})

        Me.ステージ.スライドc(4).エリアc.Add("アプリ")

        m_アプリの起動 = False

        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ''' <summary>
    ''' Empty text after the launch, アプリの起動 before it.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_アプリの起動 Then
            Return ""
        End If
        Return "アプリの起動"
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 1
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "スタート"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                    Case "スタート外"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
            Case 2
                ' Any right-click on slide 2 opens slide 3 wherever it lands; other buttons fall
                ' through to the area test.
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Me.ステージ.スライドc.SetCurrentスライド(3)
                    Me.ステージ.Show()
                Else
                    Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Select Case エリア名
                        Case "デスクトップ"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                    End Select
                End If
            Case 3
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "すべてのアプリ"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                    Case "すべてのアプリ外"
                        ' A click outside the list goes back one step to slide 2, not to slide 0.
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select
            Case 4
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "アプリ"
                        Me.ステージ.スライドc.SetCurrentスライド(5)
                        ' Here the flag is set before the final slide is shown.
                        m_アプリの起動 = True
                        Me.ステージ.Show()
                End Select
        End Select
    End Sub

    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "画面左下"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                End Select
        End Select
    End Sub

    Private Sub アプリの検索_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape on slides 1, 2 and 4 returns to slide 0, while on slide 3 it only closes the list
        ' back to slide 2; slides 0 and 5 ignore it.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 1, 2, 4
                If e.KeyValue = Keys.Escape Then
                    Me.ステージ.スライドc.SetCurrentスライド(0)
                    Me.ステージ.Show()
                End If
            Case 3
                If e.KeyValue = Keys.Escape Then
                    Me.ステージ.スライドc.SetCurrentスライド(2)
                    Me.ステージ.Show()
                End If
        End Select
    End Sub
End Class
End Namespace
