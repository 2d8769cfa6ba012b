' Simulates launching Excel 2013 as a clickable slide show, and reports whether the user reached
' the new-workbook screen. 初期設定 builds two separate routes. Slides 0–6 imitate the Windows 8 start
' screen and slides 7–12 a Start-menu route. The Windows8 property picks one route at construction
' and again on every mouse event. The mouse handlers move between slides by the name of the area
' under the pointer, call ステージ.Show after each change, and set m_Excelが起動された at the new-document
' step, which 判定 reads.
Namespace Excel2013
Public Class Excel起動
    Inherits Simulation基準

    ''' <summary>
    ''' Set True only by clicking 新規文書 on slide 5 or 11. Only 初期設定 resets it, so closing from slide
    ''' 12 leaves it True.
    ''' </summary>
    Private m_Excelが起動された As Boolean

#Region "UI"
    '向こう側のOKを擬態
    Private ReadOnly Property Windows8() As Boolean
        Get
            ' Staff machines can force the Start-menu route: when the current-user staff registry
            ' value OfficeStartForWin7 is True, the property returns False whatever the OS is.
            If Dalrorio.スタッフ専用 Then
                If GetRegistry(サブキー区分.CurrentUser_Staff, "OfficeStartForWin7", False) = True Then
                    Return False
                End If
            End If
            ' Windows 8, and any version reported as UnknownLatestVersion, take the start-screen
            ' route; every other version takes the Start-menu route. The value is re-read on each
            ' access, so these checks run on every mouse event.
            If Dalrorio.ClientPC.WindowsVersion = WindowsVersion.Windows8 OrElse Dalrorio.ClientPC.WindowsVersion = WindowsVersion.UnknownLatestVersion Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public Sub New()
        Me.InitializeComponent()

        ' On the start-screen route the picture box is taken off the form, set to AutoSize and
        ' placed in a new 1024×615 auto-scrolling panel, so a larger slide image scrolls instead
        ' of being clipped.
        If Me.Windows8 Then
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
#End Region

#Region "スライド定義を行ってください ※この部分の記述は必須"
    ''' <summary>
    ''' Slides are added in ID order, so the indexes passed to スライドc(...) below line up with the
    ''' numbers given to each スライド.
    ''' </summary>
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Excel2013.Excel起動"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""
        '
        'スライドの遷移や、押されるエリアの指定を初期マップに登録してください
        '
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))
        Me.ステージ.スライドc.Add(New スライド(5))
        Me.ステージ.スライドc.Add(New スライド(6))
        ' Areas on slides 0 and 2 react to hovering (MouseMove); the rest react to clicks. Slide
        ' 6, the end screen, gets no areas.
        Me.ステージ.スライドc(0).エリアc.Add("画面左下", "画面右上", "画面右下")
        Me.ステージ.スライドc(1).エリアc.Add("スタート", "スタート外")
        Me.ステージ.スライドc(2).エリアc.Add("チャーム", "チャーム外")
        Me.ステージ.スライドc(3).エリアc.Add("スタート", "スタート外")
        Me.ステージ.スライドc(4).エリアc.Add("デスクトップ", "アプリ")
        Me.ステージ.スライドc(5).エリアc.Add("新規文書")
        Me.ステージ.スライドc.Add(New スライド(7))
        Me.ステージ.スライドc.Add(New スライド(8))
        Me.ステージ.スライドc.Add(New スライド(9))
        Me.ステージ.スライドc.Add(New スライド(10))
        Me.ステージ.スライドc.Add(New スライド(11))
        Me.ステージ.スライドc.Add(New スライド(12))
        ' On slides 8–10, a click on 対象エリア is ignored, while a click on any other area name
        ' returns to slide 7.
        Me.ステージ.スライドc(7).エリアc.Add(New エリア("スタート", エリア.エリアState.オフ))
        Me.ステージ.スライドc(8).エリアc.Add(New エリア("すべてのプログラム", エリア.エリアState.オフ))
        Me.ステージ.スライドc(8).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
        Me.ステージ.スライドc(9).エリアc.Add(New エリア("Office", エリア.エリアState.オフ))
        Me.ステージ.スライドc(9).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
        Me.ステージ.スライドc(10).エリアc.Add(New エリア("Access", エリア.エリアState.オフ))
        Me.ステージ.スライドc(10).エリアc.Add(New エリア("Excel", エリア.エリアState.オフ))
        Me.ステージ.スライドc(10).エリアc.Add(New エリア("Outlook", エリア.エリアState.オフ))
        Me.ステージ.スライドc(10).エリアc.Add(New エリア("PowerPoint", エリア.エリアState.オフ))
        Me.ステージ.スライドc(10).エリアc.Add(New エリア("Publisher", エリア.エリアState.オフ))
        Me.ステージ.スライドc(10).エリアc.Add(New エリア("Word", エリア.エリアState.オフ))
        Me.ステージ.スライドc(10).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
        Me.ステージ.スライドc(11).エリアc.Add("新規文書", "閉じる")
        Me.ステージ.スライドc(12).エリアc.Add("閉じる")
        '
        'なお、初期のスライドは最初のスライドに設定しておく必要があります
        '
        m_Excelが起動された = False
        ' The flag is cleared so that each run must reach the new-document step again. The start
        ' slide must match the route the handlers test, since both read Windows8.
        If Me.Windows8 Then
            Me.ステージ.スライドc.SetCurrentスライド(0)
        Else
            Me.ステージ.スライドc.SetCurrentスライド(7)
        End If
    End Sub
#End Region
    Public Overrides Sub Setup(ByVal Argments As String)
        '
        'Simulationを起動するためのSetupが実行された時、起動してはならない場合は、ここでワーニングを宣言してください
        '
    End Sub
    ''' <summary>
    ''' An empty string means the check passed; otherwise the name of the failed item is returned.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        '
        'Excelが起動されていなければ検証違反です
        '
        If m_Excelが起動された Then
            Return ""
        Else
            Return "Excelの起動"
        End If
    End Function
#Region "検証処理"
    ''' <summary>
    ''' The base handler runs first. Slides 0 and 2 change only by hovering, so they have no click
    ''' case here. Example: hovering 画面左下 on slide 0 shows slide 1, clicking スタート shows 4, アプリ shows
    ''' 5, and 新規文書 shows 6 and sets the flag.
    ''' </summary>
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        If Me.Windows8 Then
            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 1
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "スタート"
                            Me.ステージ.スライドc.SetCurrentスライド(4)
                            Me.ステージ.Show()
                        Case "スタート外"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                    End Select
                Case 3
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "スタート"
                            Me.ステージ.スライドc.SetCurrentスライド(4)
                            Me.ステージ.Show()
                        Case "スタート外"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                    End Select
                Case 4
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "デスクトップ"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                        Case "アプリ"
                            Me.ステージ.スライドc.SetCurrentスライド(5)
                            Me.ステージ.Show()
                    End Select
                Case 5
                    'Excelスタートの準備
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "新規文書"
                            Me.ステージ.スライドc.SetCurrentスライド(6)
                            Me.ステージ.Show()
                            m_Excelが起動された = True 'オートメーションによる判定実行トリガー
                        Case Else
                    End Select
            End Select
        Else
            ' Start-menu route: click to go from 7 to 8, hover すべてのプログラム to reach 9, then click
            ' Office for 10, Excel for 11 and 新規文書 for 12, which sets the flag. 閉じる on 11 or 12
            ' returns to 7.
            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 7
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "スタート"
                            Me.ステージ.スライドc.SetCurrentスライド(8)
                            Me.ステージ.Show()
                    End Select
                Case 8
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        ' The empty Case keeps a click on 対象エリア on the current slide; any other
                        ' area name falls to Case Else and restarts at slide 7.
                        Case "対象エリア"
                        Case Else
                            Me.ステージ.スライドc.SetCurrentスライド(7)
                            Me.ステージ.Show()
                    End Select
                Case 9
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "Office"
                            Me.ステージ.スライドc.SetCurrentスライド(10)
                            Me.ステージ.Show()
                        Case "対象エリア"
                        Case Else
                            Me.ステージ.スライドc.SetCurrentスライド(7)
                            Me.ステージ.Show()
                    End Select
                Case 10
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "Excel"
                            Me.ステージ.スライドc.SetCurrentスライド(11)
                            Me.ステージ.Show()
                        Case "対象エリア"
                        Case Else
                            Me.ステージ.スライドc.SetCurrentスライド(7)
                            Me.ステージ.Show()
                    End Select
                Case 11
                    'Excelスタートの準備
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "新規文書"
                            Me.ステージ.スライドc.SetCurrentスライド(12)
                            Me.ステージ.Show()
                            m_Excelが起動された = True 'オートメーションによる判定実行トリガー
                        Case "閉じる"
                            Me.ステージ.スライドc.SetCurrentスライド(7)
                            Me.ステージ.Show()

                    End Select
                Case 12
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "閉じる"
                            Me.ステージ.スライドc.SetCurrentスライド(7)
                            Me.ステージ.Show()
                    End Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Unlike the mouse-down handler, this one doesn't call the base class. A hover transition
    ''' fires as soon as the pointer enters a named area. On slide 0, the lower-left corner opens
    ''' slide 1 and either right corner opens slide 2. On slide 2, チャーム外 returns to slide 0.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove

        If Me.Windows8 Then
            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "画面左下"
                            Me.ステージ.スライドc.SetCurrentスライド(1)
                            Me.ステージ.Show()
                        Case "画面右上", "画面右下"
                            Me.ステージ.スライドc.SetCurrentスライド(2)
                            Me.ステージ.Show()
                    End Select
                Case 2
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "チャーム"
                            Me.ステージ.スライドc.SetCurrentスライド(3)
                            Me.ステージ.Show()
                        Case "チャーム外"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                    End Select
            End Select
        Else
            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 8
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "すべてのプログラム"
                            Me.ステージ.スライドc.SetCurrentスライド(9)
                            Me.ステージ.Show()
                    End Select
            End Select
        End If
    End Sub
#End Region
End Class
End Namespace
