' Simulates launching Excel 2013 with clicks and hovers on a picture box that shows one slide at a
' time. It follows either a Windows 8 style path (slides 0 to 5: corner hover, charm, Start
' screen, app list, new workbook) or a Start-menu path (slides 6 to 11: Start, All Programs,
' Office folder, Excel, new workbook). The Windows8 property picks the path. The constructor and
' 初期設定 build the layout and slides for that path, and the two mouse handlers move between slides
' by the named area under the pointer. Reaching the new-workbook slide on either path sets
' m_Excelが起動された, which 判定 reports.
Namespace Excel2013
Public Class Excel起動2
    Inherits Simulation基準

    ''' <summary>
    ''' Set to True only when 新規文書 is clicked on slide 4 or slide 10; 初期設定 resets it to False and 判定
    ''' reads it.
    ''' </summary>
    Private m_Excelが起動された As Boolean
    ''' <summary>
    ''' Created only in Windows 8 mode; otherwise it stays Nothing.
    ''' </summary>
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' Re-evaluated on every access, so the constructor, 初期設定 and each mouse event repeat the
    ''' registry read and the version check.
    ''' </summary>
    Private ReadOnly Property Windows8() As Boolean
        Get
            ' Staff users whose OfficeStartForWin7 registry value is True always get the
            ' Start-menu path, whatever the OS version.
            If スタッフ専用 = True AndAlso GetRegistry(サブキー区分.CurrentUser_Staff, "OfficeStartForWin7", False) = True Then
                Return False
            End If
            ' Windows 8 and any unrecognized newer version take the Start-screen path; every other
            ' version takes the Start-menu path.
            If Dalrorio.ClientPC.WindowsVersion = WindowsVersion.Windows8 OrElse
               Dalrorio.ClientPC.WindowsVersion = WindowsVersion.UnknownLatestVersion Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        If Windows8 Then
            ' The picture box is first removed from the form, then autosized to its image, then
            ' added to an auto-scrolling 1024 by 615 panel. This lets an image larger than the
            ' panel be scrolled rather than clipped.
            Me.Controls.RemoveByKey("MainPictureBox")
            MainPictureBox.SizeMode = PictureBoxSizeMode.AutoSize

            MainPanel = New System.Windows.Forms.Panel()
            MainPanel.AutoScroll = True
            MainPanel.Location = New System.Drawing.Point(0, 0)
            MainPanel.Name = "MainPanel"
            MainPanel.Size = New System.Drawing.Size(1024, 615)
            MainPanel.Controls.Add(MainPictureBox)
            Me.Controls.Add(MainPanel)

        Else

        End If
    End Sub

    ''' <summary>
    ''' Registers slides 0 to 5 for the Windows 8 path and slides 6 to 11 for the Start-menu path.
    ''' Slide 5 has no areas and ends its path. Area names given here must match the strings tested
    ''' in the mouse handlers.
    ''' </summary>
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Excel2013.Excel起動2"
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
        ' Cleared before the start slide is chosen, so after each initialization the launch has to
        ' be done again.
        m_Excelが起動された = False

        If Windows8 = True Then
            ステージ.スライドc.SetCurrentスライド(0)
        Else
            ステージ.スライドc.SetCurrentスライド(6)
        End If

    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ''' <summary>
    ''' Returns an empty string once Excel has been launched on either path, otherwise the task
    ''' name; Argments is ignored.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_Excelが起動された = True Then
            Return ""
        Else
            Return "Excelの起動"
        End If
    End Function
    ''' <summary>
    ''' Toggled on each MouseDown in Windows 8 mode. A call that finds it False sets it and goes on;
    ''' the next call clears it and exits, so only every other call navigates. The Start-menu branch
    ''' never touches it.
    ''' </summary>
    Private flag As Boolean = False
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        If Windows8 Then
            If flag = False Then
                flag = True
            Else
                flag = False
                Exit Sub
            End If
            ' On slide 0, clicking the Start button goes straight to slide 2. Slide 1, the charm,
            ' is reached only by hovering a right corner in MouseMove, and a click outside it
            ' returns to slide 0.
            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "スタートボタン"
                            ステージ.スライドc.SetCurrentスライド(2)
                            ステージ.Show()
                        Case Else
                    End Select
                Case 1
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "スタート"
                            ステージ.スライドc.SetCurrentスライド(2)
                            ステージ.Show()
                        Case "チャーム外"
                            ステージ.スライドc.SetCurrentスライド(0)
                            ステージ.Show()
                        Case Else
                    End Select
                Case 2
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "下へ"
                            ステージ.スライドc.SetCurrentスライド(3)
                            ステージ.Show()
                        Case Else
                    End Select
                Case 3
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "上へ"
                            ステージ.スライドc.SetCurrentスライド(2)
                            ステージ.Show()
                        Case "アプリ"
                            ステージ.スライドc.SetCurrentスライド(4)
                            ステージ.Show()
                        Case Else
                    End Select
                Case 4
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        ' Clicking the new document on slide 4 shows the final slide 5 and marks
                        ' the task done.
                        Case "新規文書"
                            ステージ.スライドc.SetCurrentスライド(5)
                            ステージ.Show()
                            m_Excelが起動された = True
                        Case Else
                    End Select
            End Select
        Else
            ' Slide 8 is reached only by hovering すべてのプログラム on slide 7 in MouseMove. On slides 7
            ' to 9 a click on 対象エリア is ignored. Any other click, including another application
            ' name on slide 9, returns to the Start slide 6.
            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 6
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "スタート"
                            ステージ.スライドc.SetCurrentスライド(7)
                            ステージ.Show()
                        Case Else
                    End Select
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
                        Case "Excel"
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
                            ' Only 新規文書 completes the task; 閉じる here and on slide 11 returns to
                            ' slide 6 without setting it.
                            m_Excelが起動された = True
                        Case "閉じる"
                            ステージ.スライドc.SetCurrentスライド(6)
                            ステージ.Show()
                        Case Else
                    End Select
                Case 11
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "閉じる"
                            ステージ.スライドc.SetCurrentスライド(6)
                            ステージ.Show()
                        Case Else
                    End Select
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Makes the hover-only transitions that MouseDown never makes. Hovering a right corner on
    ''' slide 0 opens the charm slide 1, and hovering All Programs on slide 7 opens slide 8. There
    ''' is no every-other-call toggle here, so each move event is acted on.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseMove
        If Windows8 Then
            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "画面右上"
                            ステージ.スライドc.SetCurrentスライド(1)
                            ステージ.Show()
                        Case "画面右下"
                            ステージ.スライドc.SetCurrentスライド(1)
                            ステージ.Show()
                        Case Else
                    End Select
                Case Else
            End Select
        Else
            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 7
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "すべてのプログラム"
                            ステージ.スライドc.SetCurrentスライド(8)
                            ステージ.Show()
                        Case Else
                    End Select
                Case Else
            End Select
        End If
    End Sub
End Class
End Namespace
