' Defines Word training simulations, each a set of slides where clicks and hovers on named
' picture-box areas move between slides and set completion flags. 初期設定 builds the slides and areas
' and picks the starting slide, and Setup positions optional controls from an argument string. The
' mouse handlers drive the slide sequence, and 判定 turns the recorded flags and control values into
' an error string that is empty on success. Hover steps are handled in MouseMove and all other
' steps in MouseDown, so the gesture each step needs depends on which handler checks it.
Imports Dalrorio

Namespace Word2007

    ''' <summary>
    ''' Simulates starting Word through Start, All Programs, Office and Word over five slides. On
    ''' slides 1 to 3, any click outside the handled areas returns to slide 0, as a closed menu
    ''' would.
    ''' </summary>
    Public Class Word起動
        Inherits Simulation基準
        ''' <summary>
        ''' Set only by clicking Word on slide 3. It stays True after 閉じる returns to slide 0, so 判定
        ''' still passes once the launch has happened.
        ''' </summary>
        Private m_Wordが起動された As Boolean

        Public Sub New()
            MyBase.New()
            ' この呼び出しは Windows フォーム デザイナーで必要です。
            InitializeComponent()
            ' InitializeComponent() 呼び出しの後で初期化を追加します。
        End Sub

        '          MyBase.new() の呼び出しは必須です。

        ''' <summary>
        ''' Simulationのルール
        ''' </summary>
        ''' <remarks>
        ''' - スタートボタンをクリック
        ''' - すべてのプログラムをselect-click
        ''' - Officeをクリック
        ''' - Wordをクリック
        ''' </remarks>
        Protected Overrides Sub 初期設定()
            m_Simulation基準ID = "Word2007.Word起動"
            m_ArgmentsPattern判定 = ""
            m_ArgmentsPatternSetup = ""

            ステージ.スライドc.Add(New スライド(0))
            ステージ.スライドc.Add(New スライド(1))
            ステージ.スライドc.Add(New スライド(2))
            ステージ.スライドc.Add(New スライド(3))
            ステージ.スライドc.Add(New スライド(4))

            ステージ.スライドc(0).エリアc.Add(New エリア("スタート", エリア.エリアState.オフ))
            ステージ.スライドc(1).エリアc.Add(New エリア("すべてのプログラム", エリア.エリアState.オフ))
            ステージ.スライドc(1).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
            ステージ.スライドc(2).エリアc.Add(New エリア("Office", エリア.エリアState.オフ))
            ステージ.スライドc(2).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
            ステージ.スライドc(3).エリアc.Add(New エリア("Access", エリア.エリアState.オフ))
            ステージ.スライドc(3).エリアc.Add(New エリア("Excel", エリア.エリアState.オフ))
            ステージ.スライドc(3).エリアc.Add(New エリア("Outlook", エリア.エリアState.オフ))
            ステージ.スライドc(3).エリアc.Add(New エリア("PowerPoint", エリア.エリアState.オフ))
            ステージ.スライドc(3).エリアc.Add(New エリア("Publisher", エリア.エリアState.オフ))
            ステージ.スライドc(3).エリアc.Add(New エリア("Word", エリア.エリアState.オフ))
            ステージ.スライドc(3).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
            ステージ.スライドc(4).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
            m_Wordが起動された = False
            ステージ.スライドc.SetCurrentスライド(0)
        End Sub

        Public Overrides Sub [Setup](ByVal Argments As String)

        End Sub
        Public Overrides Function [判定](ByVal Argments As String) As String
            If m_Wordが起動された Then
                Return ""
            End If
            Return "Wordの起動"
        End Function

        Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
            MyBase.MainPictureBox_MouseDown(sender, e)
            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "スタート"
                            'OK
                            ステージ.スライドc.SetCurrentスライド(1)
                            ステージ.Show()
                        Case Else

                    End Select

                ' A click on すべてのプログラム itself is not a handled case here and resets to slide 0;
                ' the menu opens through the hover in MouseMove instead.
                Case 1
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "対象エリア"

                        Case Else
                            ステージ.スライドc.SetCurrentスライド(0)
                            ステージ.Show()
                    End Select
                Case 2
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "Office"
                            'OK
                            ステージ.スライドc.SetCurrentスライド(3)
                            ステージ.Show()
                        Case "対象エリア"

                        Case Else
                            ステージ.スライドc.SetCurrentスライド(0)
                            ステージ.Show()
                    End Select
                Case 3
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "Word"
                            'OK
                            ステージ.スライドc.SetCurrentスライド(4)
                            ステージ.Show()
                            m_Wordが起動された = True
                        Case "対象エリア"

                        Case Else
                            ステージ.スライドc.SetCurrentスライド(0)
                            ステージ.Show()
                    End Select
                ' 閉じる restarts at slide 0; other clicks on slide 4 are ignored.
                Case 4
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "閉じる"
                            'OK
                            ステージ.スライドc.SetCurrentスライド(0)
                            ステージ.Show()
                        Case Else

                    End Select
            End Select
        End Sub

        ''' <summary>
        ''' Unlike the Windows Mail simulation, the program list opens on the first MouseMove over
        ''' すべてのプログラム, with no waiting.
        ''' </summary>
        Protected Overloads Sub MainPictureBox_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 1
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "すべてのプログラム"
                            'スタートメニューを表示させる
                            ステージ.スライドc.SetCurrentスライド(2)
                            ステージ.Show()
                        Case Else

                    End Select
            End Select
        End Sub
    End Class

    ''' <summary>
    ''' Simulates quick printing: click the Office button, hover 印刷 to open its submenu, then click
    ''' クイック印刷, which shows the final slide and records success.
    ''' </summary>
    Public Class クイック印刷
        Inherits Simulation基準
        Private m_印刷 As Boolean

        Public Sub New()
            MyBase.New()
            ' この呼び出しは Windows フォーム デザイナーで必要です。
            InitializeComponent()
            ' InitializeComponent() 呼び出しの後で初期化を追加します。
        End Sub

        '          MyBase.new() の呼び出しは必須です。

        ''' <summary>
        ''' Simulationのルール
        ''' </summary>
        ''' <remarks>
        ''' - officeボタンclick
        ''' - 印刷をselect-redio
        ''' - クイック印刷をclick
        ''' </remarks>
        Protected Overrides Sub 初期設定()
            m_Simulation基準ID = "Word2007.クイック印刷"
            m_ArgmentsPattern判定 = ""
            m_ArgmentsPatternSetup = ""

            ステージ.スライドc.Add(New スライド(0))
            ステージ.スライドc.Add(New スライド(1))
            ステージ.スライドc.Add(New スライド(2))
            ステージ.スライドc.Add(New スライド(3))

            ステージ.スライドc(0).エリアc.Add(New エリア("Officeボタン", エリア.エリアState.オフ))
            ステージ.スライドc(1).エリアc.Add(New エリア("印刷", エリア.エリアState.オフ))
            ステージ.スライドc(2).エリアc.Add(New エリア("クイック印刷", エリア.エリアState.オフ))
            m_印刷 = False
            ステージ.スライドc.SetCurrentスライド(0)
        End Sub

        Public Overrides Sub [Setup](ByVal Argments As String)

        End Sub
        ''' <summary>
        ''' Builds the error text from the flag alone: "印刷" when the final click never happened,
        ''' empty otherwise.
        ''' </summary>
        Public Overrides Function [判定](ByVal Argments As String) As String
            Dim errMsg As String = ""

            If Not m_印刷 Then errMsg &= "印刷"
            Return errMsg
        End Function

        Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
            MyBase.MainPictureBox_MouseDown(sender, e)
            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "Officeボタン"
                            'OK
                            ステージ.スライドc.SetCurrentスライド(1)
                            ステージ.Show()
                        Case Else

                    End Select
                ' Clicks on slide 1 do nothing; only hovering 印刷 in MouseMove leaves it.
                Case 1

                Case 2
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "クイック印刷"
                            'OK
                            ステージ.スライドc.SetCurrentスライド(3)
                            ステージ.Show()
                            m_印刷 = True
                        Case Else

                    End Select

                Case Else

            End Select
        End Sub
        Protected Overloads Sub MainPictureBox_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 1
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "印刷"
                            'OK
                            ステージ.スライドc.SetCurrentスライド(2)
                            ステージ.Show()
                        Case Else

                    End Select

            End Select
        End Sub

    End Class

    ''' <summary>
    ''' Simulationのルール
    ''' </summary>
    ''' <remarks>
    ''' - officeボタンをクリック
    ''' - 印刷をon-redio
    ''' - 部数の場所を確認sした後、数字のbox表示する
    ''' - OKをclick
    ''' </remarks>
    Public Class 印刷
        Inherits Simulation基準

        ''' <summary>
        ''' Set only by OK on slide 3. キャンセル returns to slide 0 without setting it, and ctrl部数 keeps
        ''' whatever value was entered.
        ''' </summary>
        Private m_印刷 As Boolean

        Public Sub New()
            MyBase.New()
            ' この呼び出しは Windows フォーム デザイナーで必要です。
            InitializeComponent()
            ' InitializeComponent() 呼び出しの後で初期化を追加します。
        End Sub

        Protected Overrides Sub 初期設定()
            m_Simulation基準ID = "Word2007.印刷"
            ' Argument patterns with defaults: 判定 expects the copy count, 1 when omitted, and
            ' Setup expects the unscaled position of ctrl部数, 549 by 284 when omitted.
            m_ArgmentsPattern判定 = "Optional 部数 As Integer=1"
            m_ArgmentsPatternSetup = "Optional ctrl部数X As Integer=549, Optional ctrl部数Y As Integer=284"

            ステージ.スライドc.Add(New スライド(0))
            ステージ.スライドc.Add(New スライド(1))
            ステージ.スライドc.Add(New スライド(2))
            ステージ.スライドc.Add(New スライド(3))
            ステージ.スライドc.Add(New スライド(4))

            ステージ.スライドc(0).エリアc.Add(New エリア("Officeボタン", エリア.エリアState.オフ))
            ステージ.スライドc(1).エリアc.Add(New エリア("印刷", エリア.エリアState.オフ))
            ステージ.スライドc(2).エリアc.Add(New エリア("印刷", エリア.エリアState.オフ))
            ステージ.スライドc(3).エリアc.Add(New String() {"OK", "キャンセル"})
            m_印刷 = False
            ステージ.スライドc.SetCurrentスライド(0)
        End Sub

        Public Overrides Sub [Setup](ByVal Argments As String)
            ' Items 0 and 1 are the X and Y coordinates in pattern order, converted with CInt.
            Dim arrArg As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)

            ctrl部数.Location = New Point(CInt(arrArg.Item(0)), CInt(arrArg.Item(1)))
            ' The raw coordinates are only an input here: whatever App倍率変換 leaves in x and s
            ' becomes the final size and position.
            Dim x = ctrl部数.Location
            Dim s = ctrl部数.Size
            Dalrorio.App倍率変換(x, s)
            ctrl部数.Size = s
            ctrl部数.Location = x
        End Sub

        Public Overrides Function [判定](ByVal Argments As String) As String
            Dim arrArg As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            Dim errMsg As String = ""
            If Not m_印刷 Then errMsg &= "印刷"
            ' Compares the control value with the expected count parsed as Decimal, whether or not
            ' printing finished; a non-numeric argument makes Decimal.Parse throw. Example: not
            ' printed, 2 copies expected, control showing 1 gives "印刷" & vbCrLf & "部数".
            If ctrl部数.Value <> Decimal.Parse(CStr(arrArg.Item(0))) Then
                ' The line break goes only between two messages, so a lone "部数" has no leading
                ' break.
                If Not errMsg = "" Then errMsg &= vbCrLf
                errMsg &= "部数"
            End If
            Return errMsg
        End Function


        Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
            MyBase.MainPictureBox_MouseDown(sender, e)
            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "Officeボタン"
                            'OK
                            ステージ.スライドc.SetCurrentスライド(1)
                            ステージ.Show()
                        Case Else

                    End Select
                Case 1

                Case 2
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "印刷"
                            'OK
                            ステージ.スライドc.SetCurrentスライド(3)
                            ステージ.Show()
                            ' ctrl部数 is visible only while slide 3 is current; both exits from
                            ' slide 3 hide it again.
                            ctrl部数.Visible = True
                        Case Else

                    End Select
                Case 3
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "OK"
                            'OK
                            ステージ.スライドc.SetCurrentスライド(4)
                            ステージ.Show()
                            m_印刷 = True
                            ctrl部数.Visible = False

                        Case "キャンセル"
                            'NG
                            ステージ.スライドc.SetCurrentスライド(0)
                            ステージ.Show()
                            ctrl部数.Visible = False
                        Case Else

                    End Select

                Case Else

            End Select
        End Sub
        ''' <summary>
        ''' The same hover step as in クイック印刷: hovering 印刷 on slide 1 opens slide 2 at once.
        ''' </summary>
        Protected Overloads Sub MainPictureBox_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 1
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "印刷"
                            'OK
                            ステージ.スライドc.SetCurrentスライド(2)
                            ステージ.Show()
                        Case Else

                    End Select
            End Select
        End Sub

    End Class

End Namespace
