' Simulates launching Word 2013 from the desktop as a series of screenshot slides, and records
' whether the user reached a new Word document. The Windows8 property picks one of two slide
' paths: slides 0–5 (Start screen, charms and app list) or slides 6–11 (classic Start menu and
' Office folder). 初期設定 builds both paths and chooses the starting slide. The MouseDown and
' MouseMove handlers then move between slides according to the named area under the pointer.
' Reaching a new document sets m_Wordが起動された, which 判定 reads to report the result.
Namespace Word2013
Public Class Word起動2

    Inherits Simulation基準

    ''' <summary>
    ''' Set only when the new-document area is clicked (slide 4 or slide 10) and reset by 初期設定; 判定
    ''' reads it.
    ''' </summary>
    Private m_Wordが起動された As Boolean

    ''' <summary>
    ''' Re-evaluated on every access, so the constructor, 初期設定 and both mouse handlers each read the
    ''' registry and OS version again rather than sharing a cached value.
    ''' </summary>
    Private ReadOnly Property Windows8 As Boolean
        Get
            ' For staff users, a True OfficeStartForWin7 value under the staff key forces the
            ' Start-menu path even on Windows 8, and it is checked before the OS version.
            If スタッフ専用 AndAlso GetRegistry(サブキー区分.CurrentUser_Staff, "OfficeStartForWin7", False) = True Then
                Return False
            End If
            ' An OS version newer than any known one is treated like Windows 8, so it also gets
            ' the Start-screen path.
            If Dalrorio.ClientPC.WindowsVersion = WindowsVersion.Windows8 OrElse Dalrorio.ClientPC.WindowsVersion = WindowsVersion.UnknownLatestVersion Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    'Windows Form デザイナーが必要    
    Public Sub New()

        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナーで必要です。
        Me.InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。
        If Windows8 Then
            ' In Start-screen mode the picture box is moved into a scrolling 1024×615 panel. With
            ' AutoSize, a slide image larger than the panel can be scrolled instead of clipped.
            Me.Controls.RemoveByKey("MainPictureBox")
            MainPictureBox.SizeMode = PictureBoxSizeMode.AutoSize
            Me.MainPanel = New Panel()
            Me.MainPanel.AutoScroll = True
            Me.MainPanel.Location = New System.Drawing.Point(0, 0)
            Me.MainPanel.Name = "MainPanel"
            Me.MainPanel.Size = New System.Drawing.Size(1024, 615)
            Me.MainPanel.Controls.Add(MainPictureBox)
            Me.Controls.Add(Me.MainPanel)
        Else
        End If
    End Sub

    Protected Overrides Sub 初期設定()
        ' Both argument patterns are empty because neither Setup nor 判定 reads its argument.
        m_Simulation基準ID = "Word2013.Word起動2"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))
        ステージ.スライドc.Add(New スライド(4))
        ステージ.スライドc.Add(New スライド(5))

        ステージ.スライドc(0).エリアc.Add({"スタートボタン", "画面右上", "画面右下"})
        ステージ.スライドc(1).エリアc.Add({"スタート", "チャーム外"})
        ステージ.スライドc(2).エリアc.Add("下へ")
        ステージ.スライドc(3).エリアc.Add({"上へ", "アプリ"})
        ステージ.スライドc(4).エリアc.Add("新規文書")

        ステージ.スライドc.Add(New スライド(6))
        ステージ.スライドc.Add(New スライド(7))
        ステージ.スライドc.Add(New スライド(8))
        ステージ.スライドc.Add(New スライド(9))
        ステージ.スライドc.Add(New スライド(10))
        ステージ.スライドc.Add(New スライド(11))
        ステージ.スライドc(6).エリアc.Add(New エリア("スタート", エリア.エリアState.オフ))
        ステージ.スライドc(7).エリアc.Add(New エリア("すべてのプログラム", エリア.エリアState.オフ))
        ステージ.スライドc(7).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
        ステージ.スライドc(8).エリアc.Add(New エリア("Office", エリア.エリアState.オフ))
        ステージ.スライドc(8).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
        ステージ.スライドc(9).エリアc.Add(New エリア("Access", エリア.エリアState.オフ))
        ステージ.スライドc(9).エリアc.Add(New エリア("Excel", エリア.エリアState.オフ))
        ステージ.スライドc(9).エリアc.Add(New エリア("Outlook", エリア.エリアState.オフ))
        ステージ.スライドc(9).エリアc.Add(New エリア("PowerPoint", エリア.エリアState.オフ))
        ステージ.スライドc(9).エリアc.Add(New エリア("Publisher", エリア.エリアState.オフ))
        ステージ.スライドc(9).エリアc.Add(New エリア("Word", エリア.エリアState.オフ))
        ステージ.スライドc(9).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
        ステージ.スライドc(10).エリアc.Add({"新規文書", "閉じる"})
        ステージ.スライドc(11).エリアc.Add("閉じる")

        ' Clears the result so that re-running 初期設定 restarts the exercise as not yet passed.
        m_Wordが起動された = False
        ' Slide 0 is the Start screen and slide 6 is the classic desktop, matching the two areas
        ' sets defined above.
        If Windows8 Then
            ステージ.スライドc.SetCurrentスライド(0)
        Else
            ステージ.スライドc.SetCurrentスライド(6)
        End If

    End Sub

    Public Overrides Sub Setup(Argments As String)
        Return
    End Sub

    ''' <summary>
    ''' Returns an empty string once Word has been opened, otherwise "Wordの起動" as the name of the
    ''' unmet step.
    ''' </summary>
    Public Overrides Function 判定(Argments As String) As String
        If m_Wordが起動された Then
            Return ""
        End If
        Return "Wordの起動"

    End Function

    ''' <summary>
    ''' Toggled by every Start-screen MouseDown, so only alternate calls (the 1st, 3rd, 5th …) reach
    ''' the slide logic; the Start-menu branch ignores it.
    ''' </summary>
    Private flag As Boolean
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        If Windows8 Then

            If flag = True Then
                flag = False
                Exit Sub
            End If

            flag = True

            ' Start-screen path: 0 Start screen, 1 charms, 2 upper tiles, 3 lower tiles, 4 app
            ' list, 5 Word opened. Slide 5 has no areas, so clicks there change nothing.
            Select Case ステージ.スライドc.Currentスライド.スライドID

                Case 0
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "スタートボタン"
                            ステージ.スライドc.SetCurrentスライド(2)
                            ステージ.Show()
                    End Select


                Case 1
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "スタート"
                            ステージ.スライドc.SetCurrentスライド(2)
                            ステージ.Show()
                        ' Clicking outside the charm bar closes it and returns to the plain Start
                        ' screen.
                        Case "チャーム外"
                            ステージ.スライドc.SetCurrentスライド(0)
                            ステージ.Show()
                    End Select

                Case 2
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "下へ"
                            ステージ.スライドc.SetCurrentスライド(3)
                            ステージ.Show()
                    End Select

                Case 3
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "上へ"
                            ステージ.スライドc.SetCurrentスライド(2)
                            ステージ.Show()
                        Case "アプリ"
                            ステージ.スライドc.SetCurrentスライド(4)
                            ステージ.Show()
                    End Select

                Case 4
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "新規文書"
                            ステージ.スライドc.SetCurrentスライド(5)
                            ステージ.Show()
                            ' The flag is set after the slide change, so 判定 passes only once slide
                            ' 5 has been shown.
                            m_Wordが起動された = True
                    End Select

            End Select
        Else

            Select Case ステージ.スライドc.Currentスライド.スライドID

                Case 6
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "スタート"
                            ステージ.スライドc.SetCurrentスライド(7)
                            ステージ.Show()
                    End Select


                ' Clicking inside the open menu ("対象エリア") keeps it open, and any other click
                ' closes it back to slide 6. Slides 8 and 9 follow the same rule.
                Case 7
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "対象エリア"
                        Case Else
                            ステージ.スライドc.SetCurrentスライド(6)
                            ステージ.Show()
                    End Select

                Case 8
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "Office"
                            ステージ.スライドc.SetCurrentスライド(9)
                            ステージ.Show()
                        Case "対象エリア"
                        Case Else
                            ステージ.スライドc.SetCurrentスライド(6)
                            ステージ.Show()
                    End Select

                Case 9
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "Word"
                            ステージ.スライドc.SetCurrentスライド(10)
                            ステージ.Show()
                        Case "対象エリア"
                        Case Else
                            ステージ.スライドc.SetCurrentスライド(6)
                            ステージ.Show()
                    End Select

                Case 10
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "新規文書"
                            ステージ.スライドc.SetCurrentスライド(11)
                            ステージ.Show()
                            ' Start-menu equivalent of reaching slide 5. Closing Word afterwards
                            ' returns to slide 6 without clearing the flag.
                            m_Wordが起動された = True
                        Case "閉じる"
                            ステージ.スライドc.SetCurrentスライド(6)
                            ステージ.Show()
                    End Select

                Case 11
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "閉じる"
                            ステージ.スライドc.SetCurrentスライド(6)
                            ステージ.Show()
                    End Select

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Hover-driven transitions that the click handler has no case for.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseMove

        If Windows8 Then
            Select Case ステージ.スライドc.Currentスライド.スライドID

                Case 0
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        ' Moving the pointer into either right-hand corner opens the charms (slide
                        ' 1), the same way hovering there does on Windows 8.
                        Case "画面右上", "画面右下"
                            ステージ.スライドc.SetCurrentスライド(1)
                            ステージ.Show()
                    End Select

            End Select
        Else

            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 7
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        ' Hovering "すべてのプログラム" expands the program list (slide 8) without a click.
                        Case "すべてのプログラム"
                            ステージ.スライドc.SetCurrentスライド(8)
                            ステージ.Show()

                    End Select
            End Select
        End If
    End Sub

End Class
End Namespace
