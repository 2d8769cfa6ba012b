' Two click-through simulations built on slide images. 初期設定 registers the slides and their named
' click areas and picks the starting slide. The mouse handlers then ask エリア判定 which area lies
' under the pointer and switch slides with SetCurrentスライド followed by ステージ.Show(). Flags set along
' the way are read by 判定 to build the result string. The launch screen holds two separate slide
' chains and picks one through the Windows8 property, which is evaluated again on every read.
Imports System.Windows.Forms

Namespace PowerPoint2013
Partial Public Class PowerPoint起動2

    ''' <summary>
    ''' Set only by clicking 新規文書 on slide 4 or slide 10, and cleared in 初期設定.
    ''' </summary>
    Private m_PowerPointが起動された As Boolean
    ''' <summary>
    ''' Created only on the Windows8 path; on the other path it stays Nothing.
    ''' </summary>
    Friend WithEvents MainPanel As System.Windows.Forms.Panel

    ''' <summary>
    ''' Selects the slide chain: True uses slides 0–5, False uses slides 6–11. Nothing is cached, so
    ''' every read repeats the registry and version checks.
    ''' </summary>
    Private ReadOnly Property Windows8 As Boolean
        Get
            ' A staff user whose OfficeStartForWin7 registry value is True always gets the Windows
            ' 7 chain, whatever the real OS version.
            If Dalrorio.スタッフ専用 = True AndAlso Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, "OfficeStartForWin7", False) = True Then
                Return False

            ElseIf Dalrorio.ClientPC.WindowsVersion = WindowsVersion.Windows8 OrElse Dalrorio.ClientPC.WindowsVersion = WindowsVersion.UnknownLatestVersion Then
                Return True
            End If
            Return False
        End Get
    End Property

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        If Windows8 = True Then

            'PictureBoxの表示サイズ自動化
            Controls.RemoveByKey("MainPictureBox")
            ' The picture box is taken off the form and sized to its image, so a large image
            ' overflows and the scrolling panel below shows it instead.
            Me.MainPictureBox.SizeMode = PictureBoxSizeMode.AutoSize

            'パネルに格納
            MainPanel = New Panel
            MainPanel.AutoScroll = True
            MainPanel.Location = New System.Drawing.Point(0, 0)
            MainPanel.Name = "MainPanel"
            ' Fixed viewport; images bigger than 1024×615 get scrollbars from AutoScroll.
            MainPanel.Size = New System.Drawing.Size(1024, 615)
            MainPanel.Controls.Add(MainPictureBox)
            Controls.Add(MainPanel)
        End If

    End Sub

    ''' <summary>
    ''' Both chains are always built, so the handlers can index either set. Slides are added in ID
    ''' order, so スライドc(n) is the slide with ID n. Slide 5 gets no areas and ends the Windows 8
    ''' chain.
    ''' </summary>
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "PowerPoint2013.PowerPoint起動2"
        ' Empty patterns: this screen takes no arguments for 判定 or Setup.
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        'スタート
        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))
        ステージ.スライドc.Add(New スライド(4))
        ステージ.スライドc.Add(New スライド(5))

        ステージ.スライドc(0).エリアc.Add(New String() {"スタートボタン", "画面右上", "画面右下"})
        ステージ.スライドc(1).エリアc.Add(New String() {"スタート", "チャーム外"})
        ステージ.スライドc(2).エリアc.Add("下へ")
        ステージ.スライドc(3).エリアc.Add(New String() {"上へ", "アプリ"})
        ステージ.スライドc(4).エリアc.Add("新規文書")

        'Windows7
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

        ステージ.スライドc(10).エリアc.Add(New String() {"新規文書", "閉じる"})
        ステージ.スライドc(11).エリアc.Add("閉じる")

        ' Cleared on every initialisation so a replay has to launch PowerPoint again.
        m_PowerPointが起動された = False

        ' The start slide must match the chain the handlers will use, since both read the same
        ' Windows8 property.
        If Windows8 = True Then
            ステージ.スライドc.SetCurrentスライド(0)
        Else
            ステージ.スライドc.SetCurrentスライド(6)
        End If

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ''' <summary>
    ''' Argments is ignored. The result is empty once PowerPoint has been launched, otherwise it
    ''' names the missing step.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_PowerPointが起動された = True Then Return ""
        Return "PowerPointの起動"
    End Function

    ''' <summary>
    ''' Toggled by each MouseDown on the Windows 8 path, so only every other press is handled: the
    ''' first press acts, the second is skipped, the third acts.
    ''' </summary>
    Private flag As Boolean

    ''' <summary>
    ''' The base handler runs first on every press, including presses the toggle later skips.
    ''' </summary>
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        If Windows8 = True Then

            '1度実行されたらreturn
            If flag = True Then
                flag = False
                Return
            Else
                flag = True
            End If

            ' Windows 8 chain: 0 →(start button) 2 →(下へ) 3 →(アプリ) 4 →(新規文書) 5. Slide 1 is only
            ' reached by hovering a corner in MouseMove. Slide 5 has no case, so clicks there do
            ' nothing.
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
                            ' This is the only success point on the Windows 8 path.
                            m_PowerPointが起動された = True
                    End Select
            End Select

        Else
            ' Windows 7 chain. On slides 7–9, a click on any name not listed below sends the user
            ' back to slide 6.
            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 6
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "スタート"
                            ステージ.スライドc.SetCurrentスライド(7)
                            ステージ.Show()
                    End Select
                Case 7
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        ' An empty case: clicks inside the menu region keep the slide instead of
                        ' falling into Case Else.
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
                        ' Of the six application entries, only PowerPoint moves forward. Access,
                        ' Excel and the others fall to Case Else and return to slide 6.
                        Case "PowerPoint"
                            ステージ.スライドc.SetCurrentスライド(10)
                            ステージ.Show()
                        Case "対象エリア"
                        Case Else
                            ステージ.スライドc.SetCurrentスライド(6)
                            ステージ.Show()
                    End Select
                Case 10
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        ' 新規文書 records success. 閉じる returns to slide 6 without it.
                        Case "新規文書"
                            ステージ.スライドc.SetCurrentスライド(11)
                            ステージ.Show()
                            m_PowerPointが起動された = True
                        Case "閉じる"
                            ステージ.スライドc.SetCurrentスライド(6)
                            ステージ.Show()
                    End Select
                ' Closing from slide 11 returns to slide 6 but leaves m_PowerPointが起動された True, so
                ' 判定 still reports success.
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
    ''' Hover transitions, not subject to the MouseDown toggle: on slide 0 a screen corner opens the
    ''' charm slide 1, and on slide 7 hovering すべてのプログラム opens slide 8.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseMove

        If Windows8 = True Then
            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "画面右上", "画面右下"
                            ステージ.スライドc.SetCurrentスライド(1)
                            ステージ.Show()
                    End Select
            End Select

        Else
            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 7
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "すべてのプログラム"
                            ステージ.スライドc.SetCurrentスライド(8)
                            ステージ.Show()
                    End Select
            End Select
        End If


    End Sub
End Class

Partial Public Class 印刷

    ''' <summary>
    ''' m_印刷 becomes True when 印刷 is clicked on slide 2 or 4. m_設定 becomes True when 設定 is confirmed
    ''' on slide 3. Only 初期設定 clears them.
    ''' </summary>
    Dim m_印刷 As Boolean
    Dim m_設定 As Boolean

    Public Sub New()


        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "PowerPoint2013.印刷"
        ' The 判定 arguments are a copy count, 1 when omitted, and whether the settings step is
        ' expected.
        m_ArgmentsPattern判定 = "Optional 部数 As Integer=1, Optional 設定 As Boolean"
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))
        ステージ.スライドc.Add(New スライド(4))

        ステージ.スライドc(0).エリアc.Add(New エリア("ファイル", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア() {New エリア("ホーム", エリア.エリアState.オフ), New エリア("印刷", エリア.エリアState.オフ)})
        ステージ.スライドc(2).エリアc.Add(New エリア() {New エリア("ホーム", エリア.エリアState.オフ), New エリア("印刷", エリア.エリアState.オフ), New エリア("設定", エリア.エリアState.オフ)})
        ステージ.スライドc(3).エリアc.Add(New エリア("設定", エリア.エリアState.オフ))
        ステージ.スライドc(4).エリアc.Add(New エリア() {New エリア("ホーム", エリア.エリアState.オフ), New エリア("印刷", エリア.エリアState.オフ)})

        m_印刷 = False
        m_設定 = False

        ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    ''' <summary>
    ''' Argments is unused; ctrl部数's location and size go through Dalrorio.App倍率変換.
    ''' </summary>
    Public Overrides Sub Setup(ByVal Argments As String)

        Dalrorio.App倍率変換(ctrl部数.Location, ctrl部数.Size)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String

        ' nArgments(0) holds the expected copy count and nArgments(1) the expected settings flag,
        ' in pattern order.
        Dim nArgments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

        ' Three checks go to Get判定文字列, each with a label. For arguments "2, True" the user must
        ' have printed, left ctrl部数 at 2, and passed through slide 3's 設定. If the user visits
        ' settings when the argument is False, the 設定 check fails as well.
        Return CommonCode.Get判定文字列(
 New CommonCode.判定文字列要素(m_印刷, "印刷"),
 New CommonCode.判定文字列要素(ctrl部数.Value = Decimal.Parse(nArgments(0)), "部数"),
 New CommonCode.判定文字列要素(m_設定 = nArgments(1), "設定"))

    End Function

    ''' <summary>
    ''' Same alternating skip as the launch screen, but here it covers every slide.
    ''' </summary>
    Private flag As Boolean = False

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        If flag = False Then
            flag = True
        Else
            flag = False
            Return
        End If
        ' Flow: 0 →(ファイル) 1 →(印刷) 2. From slide 2 the user can print and return to 0, or go to 設定
        ' on slide 3, which confirms and moves on to slide 4. Slide 4 can print or go home.
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ファイル"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                    Case "印刷"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                        ' ctrl部数 is shown only on the print slides 2 and 4. Every transition away
                        ' from them hides it.
                        ctrl部数.Visible = True
                End Select
            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                        ctrl部数.Visible = False
                    Case "印刷"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                        ' Printing returns to slide 0, and the flag stays set even if the user
                        ' goes on navigating.
                        m_印刷 = True
                        ctrl部数.Visible = False
                    Case "設定"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                        ctrl部数.Visible = False
                End Select
            Case 3
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "設定"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                        ' Set only on the way from slide 3 to slide 4. Printing straight from
                        ' slide 2 leaves it False.
                        m_設定 = True
                        ctrl部数.Visible = True
                End Select
            Case 4
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                        ctrl部数.Visible = False
                    Case "印刷"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                        m_印刷 = True
                        ctrl部数.Visible = False
                End Select
        End Select
    End Sub
End Class
End Namespace
