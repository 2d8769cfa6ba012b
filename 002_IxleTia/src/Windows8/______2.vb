' Simulates launching an app through a six-slide picture sequence, in which pointer hover, clicks
' and the Escape key move between slides, and only reaching slide 5 counts as success. 初期設定
' registers the slides and the named hit areas on each one. MouseMove handles the hover steps on
' slides 0 and 2, MouseDown handles the click steps on slides 1, 3 and 4, and KeyDown returns to
' slide 0. All handlers share the current slide held by ステージ and the m_アプリの起動 flag, which 判定 reads
' to report the result.
Namespace Windows8
Public Class アプリの起動2
    Inherits Simulation基準
    ''' <summary>
    ''' Set only by clicking the アプリ area on slide 4; 初期設定 resets it, and 判定 reads it.
    ''' </summary>
    Private m_アプリの起動 As Boolean

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' The picture box is taken off the form and placed in a scrolling panel below, with
        ' AutoSize, so a slide image larger than 1024x615 makes the panel scroll instead of being
        ' cut off.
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
        m_Simulation基準ID = "Windows8.アプリの起動2"

        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ' Slides 0 to 4 get hit areas below, but slide 5 gets none and no handler has a case for
        ' it, so once it is shown nothing moves away from it.
        Me.ステージ.スライドc.Add(6)

        Me.ステージ.スライドc(0).エリアc.Add({"画面左下", "画面右上", "画面右下"})

        Me.ステージ.スライドc(1).エリアc.Add({"スタート", "スタート外"})

        Me.ステージ.スライドc(2).エリアc.Add({"チャーム", "チャーム外"})

        Me.ステージ.スライドc(3).エリアc.Add({"スタート", "スタート外"})

        Me.ステージ.スライドc(4).エリアc.Add({"デスクトップ", "アプリ"})

        m_アプリの起動 = False

        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ''' <summary>
    ''' Returns an empty string once the app has been launched and the text アプリの起動 otherwise; the
    ''' argument is not read.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_アプリの起動 Then
            Return ""
        End If
        Return "アプリの起動"
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        ' The base handler runs before the current slide is checked.
        MyBase.MainPictureBox_MouseDown(sender, e)

        ' Trace: hovering 画面左下 on slide 0 shows slide 1, clicking スタート there shows slide 4, and
        ' clicking アプリ shows slide 5 and sets the flag, after which 判定 returns "".
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 1
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "スタート"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                    Case "スタート外"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
            Case 3
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "スタート"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                    Case "スタート外"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
            Case 4
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "デスクトップ"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case "アプリ"
                        Me.ステージ.スライドc.SetCurrentスライド(5)
                        Me.ステージ.Show()
                        ' The flag is set after the final slide is shown, and only 初期設定 clears it
                        ' again.
                        m_アプリの起動 = True
                End Select
        End Select
    End Sub

    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        ' Slides 0 and 2 change on pointer movement alone, so passing over a corner or the charm
        ' area switches slides without any click.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "画面左下"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                    ' Either right-hand corner leads to the same slide 2.
                    Case "画面右上", "画面右下"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select
            Case 2
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "チャーム"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                    Case "チャーム外"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
        End Select
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape returns to slide 0 from any intermediate slide; on slide 0 and on slide 5 it does
        ' nothing.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 1, 2, 3, 4
                If e.KeyValue = Keys.Escape Then
                    Me.ステージ.スライドc.SetCurrentスライド(0)
                    Me.ステージ.Show()
                End If
        End Select
    End Sub
End Class
End Namespace
