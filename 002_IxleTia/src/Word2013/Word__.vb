' Simulates launching Word and opening a new document as a series of clickable slides. There are
' two tracks: one for Windows 8 (slides 0 to 6) and one through a Start menu (slides 7 to 12).
' 初期設定 builds every slide with its named areas and picks the starting slide. The mouse handlers
' then move between slides by the name of the area under the pointer and redraw the stage, and 判定
' reports whether the goal was reached. The form's own state is the launched flag, which is set
' only when 新規文書 is clicked on either track.
Option Strict Off

Namespace Word2013
Partial Public Class Word起動

    Private m_Wordが起動された As Boolean

    ''' <summary>
    ''' True selects the Windows 8 track. When スタッフ専用 holds and the OfficeStartForWin7 registry
    ''' value is True, the result is False whatever the OS; otherwise it is True only for Windows 8
    ''' or an unknown newer version. It is re-evaluated on every access, so the layout, the start
    ''' slide and the handler branch agree only while it keeps giving the same answer.
    ''' </summary>
    Private ReadOnly Property Windows8() As Boolean
        Get
            If スタッフ専用 AndAlso GetRegistry(サブキー区分.CurrentUser_Staff, "OfficeStartForWin7", False) = True Then Return False
            If Dalrorio.ClientPC.WindowsVersion = WindowsVersion.Windows8 OrElse Dalrorio.ClientPC.WindowsVersion = WindowsVersion.UnknownLatestVersion Then Return True
            Return False
        End Get
    End Property

    Public Sub New()
        MyBase.New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' On the Windows 8 track the picture box is moved into a scrolling 1024 x 615 panel. With
        ' AutoSize it takes the image's size, so a larger image scrolls instead of being clipped.
        If Windows8 Then
            Me.Controls.RemoveByKey("MainPictureBox") '作成している MainPictureBox を削除
            MainPictureBox.SizeMode = PictureBoxSizeMode.AutoSize '自動でサイズ変更
            MainPanel = New Panel '自分で作った Panel である MainPanel を作成
            MainPanel.AutoScroll = True
            MainPanel.Location = New System.Drawing.Point(0, 0)
            MainPanel.Name = "MainPanel"
            MainPanel.Size = New System.Drawing.Size(1024, 615)
            MainPanel.Controls.Add(MainPictureBox) '自分で作った MainPanel に MainPictureBox を追加
            Me.Controls.Add(MainPanel) '作成している MainPanel を追加
        Else
        End If

    End Sub

    ''' <summary>
    ''' Slides are added in ID order 0 to 12, so the index used in スライドc(n) equals the スライドID the
    ''' handlers switch on. Slide 6 gets no areas and is the last screen of the Windows 8 track.
    ''' </summary>
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Word2013.Word起動"

        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))
        ステージ.スライドc.Add(New スライド(4))
        ステージ.スライドc.Add(New スライド(5))
        ステージ.スライドc.Add(New スライド(6))
        ステージ.スライドc(0).エリアc.Add(New String() {"画面左下", "画面右上", "画面右下"})
        ステージ.スライドc(1).エリアc.Add(New String() {"スタート", "スタート外"})
        ステージ.スライドc(2).エリアc.Add(New String() {"チャーム", "チャーム外"})
        ステージ.スライドc(3).エリアc.Add(New String() {"スタート", "スタート外"})
        ステージ.スライドc(4).エリアc.Add(New String() {"デスクトップ", "アプリ"})
        ステージ.スライドc(5).エリアc.Add("新規文書")
        ステージ.スライドc.Add(New スライド(7))
        ステージ.スライドc.Add(New スライド(8))
        ステージ.スライドc.Add(New スライド(9))
        ステージ.スライドc.Add(New スライド(10))
        ステージ.スライドc.Add(New スライド(11))
        ステージ.スライドc.Add(New スライド(12))
        ステージ.スライドc(7).エリアc.Add(New エリア("スタート", エリア.エリアState.オフ))
        ステージ.スライドc(8).エリアc.Add(New エリア("すべてのプログラム", エリア.エリアState.オフ))
        ステージ.スライドc(8).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
        ステージ.スライドc(9).エリアc.Add(New エリア("Office", エリア.エリアState.オフ))
        ステージ.スライドc(9).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
        ステージ.スライドc(10).エリアc.Add(New エリア("Access", エリア.エリアState.オフ))
        ステージ.スライドc(10).エリアc.Add(New エリア("Excel", エリア.エリアState.オフ))
        ステージ.スライドc(10).エリアc.Add(New エリア("Outlook", エリア.エリアState.オフ))
        ステージ.スライドc(10).エリアc.Add(New エリア("PowerPoint", エリア.エリアState.オフ))
        ステージ.スライドc(10).エリアc.Add(New エリア("Publisher", エリア.エリアState.オフ))
        ステージ.スライドc(10).エリアc.Add(New エリア("Word", エリア.エリアState.オフ))
        ステージ.スライドc(10).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
        ステージ.スライドc(11).エリアc.Add(New String() {"新規文書", "閉じる"})
        ステージ.スライドc(12).エリアc.Add("閉じる")

        ' The flag is cleared on every initialisation, so 判定 reports the task as unfinished until
        ' a new document is opened again.
        m_Wordが起動された = False

        ' Starts on slide 0 or slide 7, matching the branch the mouse handlers will take.
        If Windows8 Then ステージ.スライドc.SetCurrentスライド(0) _
        Else ステージ.スライドc.SetCurrentスライド(7)
    End Sub

    ''' <summary>
    ''' Argments is ignored and there is nothing to prepare.
    ''' </summary>
    Public Overrides Sub Setup(ByVal Argments As String)
        'Nothing
    End Sub

    ''' <summary>
    ''' Returns an empty string once the flag is set, and the task name Wordの起動 until then.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_Wordが起動された Then Return ""
        Return "Wordの起動"
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseDown
        ' The base handling runs before this form changes slides.
        MyBase.MainPictureBox_MouseDown(sender, e)

        If Windows8 Then
            ' On the Windows 8 track, slides 1 and 3 offer the same choice: スタート leads to 4 and
            ' スタート外 back to 0. On slide 4, アプリ leads to 5 and デスクトップ back to 0. Slides 0 and 2
            ' change only on hover, in MouseMove.
            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 1
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "スタート"
                            ステージ.スライドc.SetCurrentスライド(4)
                            ステージ.Show()
                        Case "スタート外"
                            ステージ.スライドc.SetCurrentスライド(0)
                            ステージ.Show()
                    End Select
                Case 3
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "スタート"
                            ステージ.スライドc.SetCurrentスライド(4)
                            ステージ.Show()
                        Case "スタート外"
                            ステージ.スライドc.SetCurrentスライド(0)
                            ステージ.Show()
                    End Select
                Case 4
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "デスクトップ"
                            ステージ.スライドc.SetCurrentスライド(0)
                            ステージ.Show()
                        Case "アプリ"
                            ステージ.スライドc.SetCurrentスライド(5)
                            ステージ.Show()
                    End Select
                ' Only 新規文書 on slide 5 completes this track: slide 6 is shown and then the flag is
                ' set.
                Case 5
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "新規文書"
                            ステージ.スライドc.SetCurrentスライド(6)
                            ステージ.Show()
                            m_Wordが起動された = True
                    End Select
            End Select
        Else
            ' Example of a full Start-menu run: click スタート on 7 to reach 8, hover すべてのプログラム to
            ' reach 9, click Office to reach 10, click Word to reach 11, then click 新規文書 to reach
            ' 12 with the flag set. After that 判定 returns an empty string.
            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 7
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "スタート"
                            ステージ.スライドc.SetCurrentスライド(8)
                            ステージ.Show()
                    End Select
                Case 8
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        ' Clicks on 対象エリア do nothing, so the menu stays open. Any other area name,
                        ' including すべてのプログラム, returns to slide 7, so slide 8 advances only by
                        ' hover.
                        Case "対象エリア"
                        Case Else
                            ステージ.スライドc.SetCurrentスライド(7)
                            ステージ.Show()
                    End Select
                Case 9
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "Office"
                            ステージ.スライドc.SetCurrentスライド(10)
                            ステージ.Show()
                        Case "対象エリア"
                        Case Else
                            ステージ.スライドc.SetCurrentスライド(7)
                            ステージ.Show()
                    End Select
                Case 10
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "Word"
                            ステージ.スライドc.SetCurrentスライド(11)
                            ステージ.Show()
                        ' Access, Excel, Outlook, PowerPoint and Publisher fall into Case Else, so
                        ' picking the wrong program closes the menu and returns to slide 7.
                        Case "対象エリア"
                        Case Else
                            ステージ.スライドc.SetCurrentスライド(7)
                            ステージ.Show()
                    End Select
                Case 11
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "新規文書"
                            ステージ.スライドc.SetCurrentスライド(12)
                            ステージ.Show()
                            m_Wordが起動された = True
                        ' Closing on slide 11 returns to slide 7 without setting the flag.
                        Case "閉じる"
                            ステージ.スライドc.SetCurrentスライド(7)
                            ステージ.Show()
                    End Select
                Case 12
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        ' Closing after the document has opened returns to slide 7 but leaves the
                        ' flag set, so 判定 still passes.
                        Case "閉じる"
                            ステージ.スライドc.SetCurrentスライド(7)
                            ステージ.Show()
                    End Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' These are hover-driven transitions, and the base handler is not called here. On slide 0,
    ''' entering 画面左下 opens slide 1 and either right corner opens slide 2. On slide 2, チャーム leads to
    ''' 3 and チャーム外 back to 0.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        If Windows8 Then
            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "画面左下"
                            ステージ.スライドc.SetCurrentスライド(1)
                            ステージ.Show()
                        Case "画面右上", "画面右下"
                            ステージ.スライドc.SetCurrentスライド(2)
                            ステージ.Show()
                    End Select
                Case 2
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "チャーム"
                            ステージ.スライドc.SetCurrentスライド(3)
                            ステージ.Show()
                        Case "チャーム外"
                            ステージ.スライドc.SetCurrentスライド(0)
                            ステージ.Show()
                    End Select
            End Select
        Else
            Select Case ステージ.スライドc.Currentスライド.スライドID
                ' On the Start-menu track only slide 8 reacts to hover: pointing at すべてのプログラム
                ' opens slide 9 without a click.
                Case 8
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "すべてのプログラム"
                            ステージ.スライドc.SetCurrentスライド(9)
                            ステージ.Show()
                    End Select
            End Select
        End If
    End Sub

End Class
End Namespace
