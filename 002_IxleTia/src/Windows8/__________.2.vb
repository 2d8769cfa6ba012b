' Simulates a path across slides 0 to 7: hovering a screen corner, opening the start screen,
' right-clicking an app, then clicking a strip of the form. Mouse moves handle the corner hovers,
' picture clicks handle the start, app and desktop areas, and Escape steps back. Slide 5 shrinks
' the scrolling panel so the form's own MouseDown can catch the finishing click. That click sets
' the flag 判定 reads and opens slide 6.
Namespace Windows8
Public Class タスクバーにピン留め

    Private m_タスクバーにピン留め As Boolean

    '----共通関数----
    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "Windows8.タスクバーにピン留め"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ' Indices 0 to 7 are used below. Slides 5 and 7 get no hit areas, and slide 5 is left by
        ' any click or by Escape.
        Me.ステージ.スライドc.Add(8)

        Me.ステージ.スライドc(0).エリアc.Add({"画面左下", "画面右上", "画面右下"})
        Me.ステージ.スライドc(1).エリアc.Add({"スタート", "スタート外"})
        Me.ステージ.スライドc(2).エリアc.Add({"チャーム", "チャーム外"})
        Me.ステージ.スライドc(3).エリアc.Add({"スタート", "スタート外"})
        Me.ステージ.スライドc(4).エリアc.Add("アプリ")
        Me.ステージ.スライドc(6).エリアc.Add("デスクトップ")

        m_タスクバーにピン留め = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_タスクバーにピン留め = True Then
            Return ""
        Else
            Return "タスクバーにピン留め"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)

        ' Static, so it persists between calls. A call that finds it False routes and sets it, and
        ' the next call only clears it, so calls 1, 3 and 5 route while calls 2, 4 and 6 are
        ' dropped.
        Static Dim flag As Boolean

        If flag = True Then
            flag = False
            Exit Sub
        End If
        flag = True

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "スタート"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                    Case "スタート外"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "スタート"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                        ' Reaching slide 4 from slide 3 turns scrolling back on; from slide 1 it
                        ' is left as it was.
                        MainPanel.AutoScroll = True
                    Case "スタート外"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "アプリ"
                        If e.Button = Windows.Forms.MouseButtons.Right Then
                            ' The horizontal offset is read before AutoScroll is turned off and
                            ' written back afterwards, so the view keeps its horizontal position
                            ' on slide 5.
                            hValue = MainPanel.HorizontalScroll.Value
                            MainPanel.AutoScroll = False
                            MainPanel.HorizontalScroll.Value = hValue
                            ' A height of 512 instead of 615 leaves the form surface below the
                            ' panel uncovered, and that is where the click checked in
                            ' タスクバーにピン留め_MouseDown lands.
                            MainPanel.Size = New Size(1024, 512)
                            Me.ステージ.スライドc.SetCurrentスライド(5)
                            Me.ステージ.Show()
                        End If
                    Case Else
                End Select
            Case 5
                ' Any click on slide 5's picture undoes the panel changes made when entering it
                ' and returns to slide 4.
                MainPanel.AutoScroll = True
                MainPanel.Size = New Size(1024, 615)
                Me.ステージ.スライドc.SetCurrentスライド(4)
                Me.ステージ.Show()
            Case 6
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "デスクトップ"
                        Me.ステージ.スライドc.SetCurrentスライド(7)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case Else
        End Select
    End Sub

    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "画面左下"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                    Case "画面右上", "画面右下"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "チャーム"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                    Case "チャーム外"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case Else
        End Select

    End Sub


    Private Sub アプリの検索_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            ' Escape from slides 1 to 4 goes back to slide 0. From slide 5 it restores the panel
            ' size and scrolling first, just as a click does.
            Case 1, 2, 3, 4
                If e.KeyValue = Keys.Escape Then
                    Me.ステージ.スライドc.SetCurrentスライド(0)
                    Me.ステージ.Show()
                End If
            Case 5
                If e.KeyValue = Keys.Escape Then
                    MainPanel.AutoScroll = True
                    MainPanel.Size = New Size(1024, 615)
                    Me.ステージ.スライドc.SetCurrentスライド(4)
                    Me.ステージ.Show()
                End If
            Case Else
        End Select
    End Sub

    Private Sub タスクバーにピン留め_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 5
                ' The bounds are exclusive, so x from 127 to 199 and y from 515 to 604 count, all
                ' inside the strip below the 512-high panel. For example, (150, 560) finishes the
                ' task, but (150, 512) does not.
                If e.X > 126 AndAlso e.X < 200 AndAlso e.Y > 514 AndAlso e.Y < 605 Then
                    MainPanel.AutoScroll = True
                    MainPanel.Size = New Size(1024, 615)
                    Me.ステージ.スライドc.SetCurrentスライド(6)
                    Me.ステージ.Show()
                    m_タスクバーにピン留め = True
                End If
            Case Else
        End Select
    End Sub


    Friend WithEvents MainPanel As System.Windows.Forms.Panel


#Region " コードを使ったラージPictureBoxの作成テスト "

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.Controls.RemoveByKey("MainPictureBox")
        ' The picture box is taken off the form and re-parented into MainPanel. AutoSize makes it
        ' grow to the slide image, so the panel's scrollbars appear.
        Me.MainPictureBox.SizeMode = PictureBoxSizeMode.AutoSize
        MainPanel = New Panel
        MainPanel.AutoScroll = True
        MainPanel.Location = New System.Drawing.Point(0, 0)
        MainPanel.Name = "MainPanel"
        MainPanel.Size = New System.Drawing.Size(1024, 615)
        MainPanel.Controls.Add(Me.MainPictureBox)
        Me.Controls.Add(MainPanel)
    End Sub

#End Region


#Region " スクロールなしに変更できない問題マシマシテスト "
    ''' <summary>
    ''' Carries the horizontal scroll offset across the AutoScroll switch when slide 5 opens.
    ''' </summary>
    Dim hValue As Integer
#End Region

End Class
End Namespace
