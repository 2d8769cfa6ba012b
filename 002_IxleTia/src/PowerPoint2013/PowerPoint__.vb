' Simulates launching PowerPoint by switching slide images in response to clicks and mouse
' movement on MainPictureBox. The Windows8 property picks one of two flows: slides 0 to 6 follow a
' Windows 8 start screen with charms, and slides 7 to 12 follow a Start menu with All Programs.
' 初期設定 builds every slide with its named areas and chooses the first slide. The MouseDown and
' MouseMove handlers then ask the current slide which area is under the pointer and move to
' another slide. m_PowerPointが起動された is the only state they share: the handlers set it on the
' new-document click and 判定 reads it.
Namespace PowerPoint2013
Public Class PowerPoint起動
    Inherits IxleTia.Simulation基準
    ''' <summary>
    ''' Set True when the new-document area is clicked on slide 5 or slide 11, and cleared only in
    ''' 初期設定, so clicking 閉じる on slide 12 afterwards does not reset it.
    ''' </summary>
    Private m_PowerPointが起動された As Boolean

    Public Sub New()
        InitializeComponent()

        ' On the Windows 8 flow the picture box is taken off the form and put inside a scrolling
        ' 1024 by 615 panel, and AutoSize lets it grow to its image, so a larger image scrolls
        ' rather than being clipped; the other flow keeps the designer layout.
        If Windows8 Then
            Me.Controls.RemoveByKey("MainPictureBox")
            MainPictureBox.SizeMode = PictureBoxSizeMode.AutoSize
            MainPanel = New Panel()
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
    ''' Recomputed on every read, registry lookup included, so the constructor, 初期設定 and each mouse
    ''' event consult it afresh; they must agree for the current slide IDs to match the branch a
    ''' handler takes.
    ''' </summary>
    Private ReadOnly Property Windows8() As Boolean
        Get
            ' For staff, a registry value OfficeStartForWin7 set to True forces the Start menu
            ' flow even on Windows 8.
            If Dalrorio.スタッフ専用 AndAlso Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, "OfficeStartForWin7", False) = True Then
                Return False
            End If

            ' An unrecognised newer Windows version is treated like Windows 8; every other version
            ' gets the Start menu flow.
            If Dalrorio.ClientPC.WindowsVersion = IxleTia.WindowsVersion.Windows8 OrElse _
                Dalrorio.ClientPC.WindowsVersion = IxleTia.WindowsVersion.UnknownLatestVersion Then
                Return True
            End If
            Return False
        End Get
    End Property

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "PowerPoint2013.PowerPoint起動"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ' Slides are added in order 0 to 12, so Item(n) is the slide constructed with n; the area
        ' setup below relies on that order.
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))
        Me.ステージ.スライドc.Add(New スライド(5))
        Me.ステージ.スライドc.Add(New スライド(6))
        ' Slide 6 gets no areas because it is the end of the Windows 8 flow and no handler acts on
        ' it.
        Me.ステージ.スライドc.Item(0).エリアc.Add(New String() {"画面左下", "画面右上", "画面右下"})
        Me.ステージ.スライドc.Item(1).エリアc.Add(New String() {"スタート", "スタート外"})
        Me.ステージ.スライドc.Item(2).エリアc.Add(New String() {"チャーム", "チャーム外"})
        Me.ステージ.スライドc.Item(3).エリアc.Add(New String() {"スタート", "スタート外"})
        Me.ステージ.スライドc.Item(4).エリアc.Add(New String() {"デスクトップ", "アプリ"})
        Me.ステージ.スライドc.Item(5).エリアc.Add("新規文書")

        ' On slides 8 to 10, 対象エリア marks the open menu so that a click inside it is not treated as
        ' a click outside.
        Me.ステージ.スライドc.Add(New スライド(7))
        Me.ステージ.スライドc.Add(New スライド(8))
        Me.ステージ.スライドc.Add(New スライド(9))
        Me.ステージ.スライドc.Add(New スライド(10))
        Me.ステージ.スライドc.Add(New スライド(11))
        Me.ステージ.スライドc.Add(New スライド(12))
        Me.ステージ.スライドc.Item(7).エリアc.Add(New エリア("スタート", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(8).エリアc.Add(New エリア("すべてのプログラム", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(8).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(9).エリアc.Add(New エリア("Office", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(9).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(10).エリアc.Add(New エリア("Access", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(10).エリアc.Add(New エリア("Excel", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(10).エリアc.Add(New エリア("Outlook", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(10).エリアc.Add(New エリア("PowerPoint", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(10).エリアc.Add(New エリア("Publisher", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(10).エリアc.Add(New エリア("Word", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(10).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(11).エリアc.Add(New String() {"新規文書", "閉じる"})
        Me.ステージ.スライドc.Item(12).エリアc.Add("閉じる")

        m_PowerPointが起動された = False

        ' Starts on the desktop slide of whichever flow applies, after the launched flag has been
        ' cleared, so a re-initialised simulation must be completed again.
        If Windows8 Then
            Me.ステージ.スライドc.SetCurrentスライド(0)

        Else
            Me.ステージ.スライドc.SetCurrentスライド(7)

        End If
    End Sub

    ''' <summary>
    ''' Takes no arguments: both argument patterns are empty and nothing is parsed.
    ''' </summary>
    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ''' <summary>
    ''' Returns an empty string once PowerPoint has been launched in either flow, otherwise the task
    ''' text PowerPointの起動.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_PowerPointが起動された Then
            Return ""
        End If
        Return ("PowerPointの起動")
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        ' The base handler runs first on every press, before any slide change here.
        MyBase.MainPictureBox_MouseDown(sender, e)

        If Windows8 Then
            ' Slides 0 and 2 are absent because they are left by hovering, in
            ' MainPictureBox_MouseMove. Example: hovering bottom-left on slide 0 goes to 1,
            ' clicking スタート goes to 4, clicking アプリ goes to 5, and clicking 新規文書 goes to 6, after
            ' which 判定 returns an empty string.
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

                ' Slide 3, reached from the charms, answers clicks exactly as slide 1 does.
                Case 3
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "スタート"
                            Me.ステージ.スライドc.SetCurrentスライド(4)
                            Me.ステージ.Show()
                        Case "スタート外"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                        Case Else
                    End Select

                Case 4
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "デスクトップ"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                        Case "アプリ"
                            Me.ステージ.スライドc.SetCurrentスライド(5)
                            Me.ステージ.Show()
                        Case Else
                    End Select

                Case 5
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "新規文書"
                            Me.ステージ.スライドc.SetCurrentスライド(6)
                            Me.ステージ.Show()
                            m_PowerPointが起動された = True
                        Case Else
                    End Select

                Case Else

            End Select

        Else
            ' Slide 8 moves on to slide 9 by hovering over すべてのプログラム in MouseMove, not by
            ' clicking.
            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 7
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "スタート"
                            Me.ステージ.スライドc.SetCurrentスライド(8)
                            Me.ステージ.Show()
                        Case Else
                    End Select

                Case 8
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        ' A click inside the open menu does nothing, and a click anywhere else
                        ' closes it back to slide 7; slides 9 and 10 use the same empty 対象エリア
                        ' case.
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
                        Case "PowerPoint"
                            Me.ステージ.スライドc.SetCurrentスライド(11)
                            Me.ステージ.Show()
                        Case "対象エリア"
                        Case Else
                            Me.ステージ.スライドc.SetCurrentスライド(7)
                            Me.ステージ.Show()
                    End Select

                Case 11
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "新規文書"
                            Me.ステージ.スライドc.SetCurrentスライド(12)
                            Me.ステージ.Show()
                            ' The flag is set on this click rather than on slide 12, so 閉じる
                            ' afterwards returns to slide 7 with the task still counted as done.
                            m_PowerPointが起動された = True
                        Case "閉じる"
                            Me.ステージ.スライドc.SetCurrentスライド(7)
                            Me.ステージ.Show()
                        Case Else
                    End Select

                Case 12
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "閉じる"
                            Me.ステージ.スライドc.SetCurrentスライド(7)
                            Me.ステージ.Show()
                        Case Else
                    End Select

                Case Else
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Handles the transitions triggered by hovering alone: the screen corners and charms on the
    ''' Windows 8 flow and the All Programs item on slide 8; movement on any other slide is ignored.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        If Windows8 Then
            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "画面左下"
                            Me.ステージ.スライドc.SetCurrentスライド(1)
                            Me.ステージ.Show()
                        ' Either right corner opens the charms on slide 2; moving off them on
                        ' slide 2 returns to slide 0.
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
        Else
            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 8
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "すべてのプログラム"
                            Me.ステージ.スライドc.SetCurrentスライド(9)
                            Me.ステージ.Show()
                        Case Else
                    End Select

                Case Else
            End Select
        End If
    End Sub
End Class
End Namespace
