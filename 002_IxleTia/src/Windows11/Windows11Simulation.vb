' Four Windows 11 practice tasks, each built as a subclass of Simulation基準 that steps through a
' fixed set of slides. 初期設定 registers the slides and their named click areas, clears the task's
' completion flag and shows slide 0. The MouseDown handler hit-tests the click against the current
' slide's areas and moves to the next slide. Setting the flag is the only way a task is marked
' complete, and 判定 reports it. Each class keeps its own slide numbers and flag, so the classes
' share no state.
Namespace Windows11
''' <summary>
''' Walks through Start button, then "all apps", then a letter index, then "W", then Word, ending on
''' slide 5 with the app launched.
''' </summary>
Public Class すべてのアプリ
    Inherits Simulation基準

    '完了条件
    Dim m_アプリの起動 As Boolean

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナーで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Slides are created first and then addressed by index, so every Item(n) and SetCurrentスライド(n)
    ''' below must stay under the count passed to Add.
    ''' </summary>
    Protected Overrides Sub 初期設定()

        '基本項目
        Me.m_Simulation基準ID = "Windows11.すべてのアプリ"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        'スライド設定
        Me.ステージ.スライドc.Add(6)
        ' Slide 0 has one area; the handler compares エリア判定(...).Name with these same strings, so
        ' renaming an area here means changing the matching Case label.
        Me.ステージ.スライドc.Item(0).エリアc.Add("スタートボタン")
        Me.ステージ.スライドc.Item(1).エリアc.Add("すべてのアプリ")
        ' All six index letters go to slide 3, so clicking any of them advances the task.
        Me.ステージ.スライドc.Item(2).エリアc.Add(New String() {"#", "A", "C", "E", "G", "M"})
        Me.ステージ.スライドc.Item(3).エリアc.Add("W")
        ' Slide 5 gets no areas and the handler has no case for it, so it is the end screen where
        ' further clicks change nothing.
        Me.ステージ.スライドc.Item(4).エリアc.Add("Word")

        ' Clearing the flag here lets a re-run of 初期設定 start the task over as incomplete.
        Me.m_アプリの起動 = False
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    ''' <summary>
    ''' Has no body; Argments is ignored and the task needs no setup.
    ''' </summary>
    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    ''' <summary>
    ''' Returns an empty string once the task is done, otherwise the name of the unmet condition.
    ''' Argments is not read.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String

        Dim i As String = ""

        If Not (Me.m_アプリの起動) Then
            i = "アプリの起動"
        End If

        Return (i)

    End Function

    ''' <summary>
    ''' Toggles on every MouseDown, so only the first, third, fifth and later odd events reach the
    ''' slide logic and the events between them are dropped.
    ''' </summary>
    Private flag As Boolean
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        ' The base handling runs before any slide change, on every event, including the ones the
        ' toggle then skips.
        MyBase.MainPictureBox_MouseDown(sender, e)

        If flag = True Then
            flag = False
        Else
            flag = True

            ' Dispatches on the current slide, then on the area under the click. A click outside
            ' every listed area matches no Case and leaves the slide unchanged.
            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "スタートボタン"
                            Me.ステージ.スライドc.SetCurrentスライド(1)
                            Me.ステージ.Show()
                    End Select

                Case 1
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "すべてのアプリ"
                            Me.ステージ.スライドc.SetCurrentスライド(2)
                            Me.ステージ.Show()
                    End Select

                Case 2
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "#", "A", "C", "E", "G", "M"
                            Me.ステージ.スライドc.SetCurrentスライド(3)
                            Me.ステージ.Show()
                    End Select

                Case 3
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "W"
                            Me.ステージ.スライドc.SetCurrentスライド(4)
                            Me.ステージ.Show()
                    End Select

                Case 4
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "Word"
                            Me.ステージ.スライドc.SetCurrentスライド(5)
                            Me.ステージ.Show()

                            ' This is the only place the flag becomes True; the launch screen is
                            ' shown first and the flag is set after it.
                            Me.m_アプリの起動 = True
                    End Select

            End Select

        End If

    End Sub

End Class

''' <summary>
''' Two routes complete this task: settings, Appearance, "show favorites bar", "always" (slides 0 to
''' 5), or favorites, More options, "show favorites bar", "always" (slides 6 to 9), with a further
''' "解除" step to slide 10.
''' </summary>
Public Class お気に入りバーの表示
    Inherits Simulation基準

    '完了条件
    Dim m_お気に入りバーの表示 As Boolean

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナーで必要です。
        InitializeComponent()

    End Sub

    Protected Overrides Sub 初期設定()

        '基本項目
        Me.m_Simulation基準ID = "Windows11.お気に入りバーの表示"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        'スライド設定
        Me.ステージ.スライドc.Add(11)
        ' Slides 0 and 1 carry the same two areas, so the favorites route can start from either
        ' one.
        Me.ステージ.スライドc.Item(0).エリアc.Add(New String() {"お気に入り", "設定"})
        Me.ステージ.スライドc.Item(1).エリアc.Add(New String() {"お気に入り", "設定"})
        Me.ステージ.スライドc.Item(2).エリアc.Add("外観")
        Me.ステージ.スライドc.Item(3).エリアc.Add("お気に入りバーの表示")
        Me.ステージ.スライドc.Item(4).エリアc.Add("常に表示")
        Me.ステージ.スライドc.Item(6).エリアc.Add("その他のオプション")
        Me.ステージ.スライドc.Item(7).エリアc.Add("お気に入りバーの表示")
        Me.ステージ.スライドc.Item(8).エリアc.Add("常に表示")
        Me.ステージ.スライドc.Item(9).エリアc.Add("解除")

        Me.m_お気に入りバーの表示 = False
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String

        Dim i As String = ""

        If Not (Me.m_お気に入りバーの表示) Then
            i = "お気に入りバーの表示"
        End If

        Return (i)

    End Function

    ''' <summary>
    ''' Same toggle as the other handlers: alternate events are skipped, starting with the second.
    ''' </summary>
    Private flag As Boolean
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)

        If flag = True Then
            flag = False
        Else
            flag = True

            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "お気に入り"
                            ' Jumps from the settings branch to the start of the favorites branch
                            ' at slide 6.
                            Me.ステージ.スライドc.SetCurrentスライド(6)
                            Me.ステージ.Show()
                        Case "設定"
                            ' From slide 0, "設定" only opens slide 1; clicking it again on slide 1
                            ' moves on to slide 2.
                            Me.ステージ.スライドc.SetCurrentスライド(1)
                            Me.ステージ.Show()
                    End Select

                Case 1
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "お気に入り"
                            Me.ステージ.スライドc.SetCurrentスライド(6)
                            Me.ステージ.Show()
                        Case "設定"
                            Me.ステージ.スライドc.SetCurrentスライド(2)
                            Me.ステージ.Show()
                    End Select

                Case 2
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "外観"
                            Me.ステージ.スライドc.SetCurrentスライド(3)
                            Me.ステージ.Show()
                    End Select

                Case 3
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "お気に入りバーの表示"
                            Me.ステージ.スライドc.SetCurrentスライド(4)
                            Me.ステージ.Show()
                    End Select

                Case 4
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "常に表示"
                            Me.ステージ.スライドc.SetCurrentスライド(5)
                            Me.ステージ.Show()
                            ' Completes the task through the settings route.
                            Me.m_お気に入りバーの表示 = True
                    End Select

                ' Reached only after completion; it is left empty so clicks here do nothing.
                Case 5

                Case 6
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "その他のオプション"
                            Me.ステージ.スライドc.SetCurrentスライド(7)
                            Me.ステージ.Show()
                    End Select

                Case 7
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "お気に入りバーの表示"
                            Me.ステージ.スライドc.SetCurrentスライド(8)
                            Me.ステージ.Show()
                    End Select

                Case 8
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "常に表示"
                            Me.ステージ.スライドc.SetCurrentスライド(9)
                            Me.ステージ.Show()
                            ' Completes the task through the favorites route, one step before the
                            ' final slide.
                            Me.m_お気に入りバーの表示 = True
                    End Select

                Case 9
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "解除"
                            ' Moving on to slide 10 leaves the completion flag True. Nothing in
                            ' the class ever sets it back to False except 初期設定.
                            Me.ステージ.スライドc.SetCurrentスライド(10)
                            Me.ステージ.Show()
                    End Select

            End Select

        End If

    End Sub

End Class

''' <summary>
''' Two routes empty the bin. A right-click opens a menu, then "空にする" and "はい" (slides 1 to 3). A
''' double-click opens the window, then "空にする", "はい" and "閉じる" (slides 4 to 7).
''' </summary>
Public Class ごみ箱を空にする
    Inherits Simulation基準

    '完了条件
    Dim m_ごみ箱を空にする As Boolean

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナーで必要です。
        InitializeComponent()

    End Sub

    Protected Overrides Sub 初期設定()

        '基本項目
        Me.m_Simulation基準ID = "Windows11.ごみ箱を空にする"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        'スライド設定
        Me.ステージ.スライドc.Add(8)
        Me.ステージ.スライドc.Item(0).エリアc.Add("ごみ箱")
        Me.ステージ.スライドc.Item(1).エリアc.Add(New String() {"開く", "空にする"})
        Me.ステージ.スライドc.Item(2).エリアc.Add(New String() {"はい", "いいえ"})
        Me.ステージ.スライドc.Item(4).エリアc.Add(New String() {"空にする", "閉じる"})
        Me.ステージ.スライドc.Item(5).エリアc.Add(New String() {"はい", "いいえ"})
        Me.ステージ.スライドc.Item(6).エリアc.Add("閉じる")

        Me.m_ごみ箱を空にする = False
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String

        Dim i As String = ""

        If Not (Me.m_ごみ箱を空にする) Then
            i = "ごみ箱を空にする"
        End If

        Return (i)

    End Function

    ''' <summary>
    ''' Unlike the other handlers, this one has no toggle, so every MouseDown is processed. This
    ''' matters because the double-click check relies on seeing the event with Clicks = 2.
    ''' </summary>
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ごみ箱"
                        ' The click count is tested before the button. A double-click with the
                        ' right button therefore opens the window at slide 4, not the context
                        ' menu.
                        If e.Clicks = 2 Then
                            Me.ステージ.スライドc.SetCurrentスライド(4)
                            Me.ステージ.Show()
                        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                            Me.ステージ.スライドc.SetCurrentスライド(1)
                            Me.ステージ.Show()
                        End If
                End Select

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "開く"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                    ' A right-click on "空にする" does nothing; only the left button opens the
                    ' confirmation.
                    Case "空にする"
                        If e.Button = Windows.Forms.MouseButtons.Left Then
                            Me.ステージ.スライドc.SetCurrentスライド(2)
                            Me.ステージ.Show()
                        End If
                End Select

            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "はい"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()

                        ' Completes the task on the context-menu route. The confirmation screen is
                        ' shown before the flag is set.
                        Me.m_ごみ箱を空にする = True

                    Case "いいえ"
                        ' Declining goes back to the desktop at slide 0, and the flag keeps
                        ' whatever value it already had.
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select

            Case 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "空にする"
                        Me.ステージ.スライドc.SetCurrentスライド(5)
                        Me.ステージ.Show()

                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select

            Case 5
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "はい"
                        Me.ステージ.スライドc.SetCurrentスライド(6)
                        Me.ステージ.Show()

                        ' Completes the task on the window route, though slide 6 still waits for
                        ' "閉じる" before reaching slide 7.
                        Me.m_ごみ箱を空にする = True

                    Case "いいえ"
                        ' Declining returns to the open bin window, not the desktop.
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                End Select

            Case 6
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(7)
                        Me.ステージ.Show()
                End Select
        End Select

    End Sub

End Class

''' <summary>
''' Restores an item from the bin. Open the bin, then either right-click the file and choose "元に戻す",
''' or use the tools menu. Both lead to slide 6 and then, through "閉じる", to slide 7.
''' </summary>
Public Class ごみ箱から戻す
    Inherits Simulation基準

    '完了条件
    Dim m_ごみ箱から戻す As Boolean

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナーで必要です。
        InitializeComponent()

    End Sub

    Protected Overrides Sub 初期設定()

        '基本項目
        Me.m_Simulation基準ID = "Windows11.ごみ箱から戻す"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        'スライド設定
        Me.ステージ.スライドc.Add(8)
        Me.ステージ.スライドc.Item(0).エリアc.Add("ごみ箱")
        Me.ステージ.スライドc.Item(1).エリアc.Add("開く")
        Me.ステージ.スライドc.Item(2).エリアc.Add(New String() {"ファイル", "ツール", "閉じる"})
        ' Slides 2 and 3 share the same areas. Slide 3 is reached by a non-right click on "ファイル"
        ' on slide 2.
        Me.ステージ.スライドc.Item(3).エリアc.Add(New String() {"ファイル", "ツール", "閉じる"})
        Me.ステージ.スライドc.Item(4).エリアc.Add(New String() {"元に戻す", "閉じる"})
        Me.ステージ.スライドc.Item(5).エリアc.Add(New String() {"元に戻す", "閉じる"})
        Me.ステージ.スライドc.Item(6).エリアc.Add("閉じる")

        Me.m_ごみ箱から戻す = False
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String

        Dim i As String = ""

        If Not (Me.m_ごみ箱から戻す) Then
            i = "ごみ箱から戻す"
        End If

        Return (i)

    End Function

    ''' <summary>
    ''' Toggle flag for this handler only; every second event is dropped before the slide logic
    ''' runs.
    ''' </summary>
    Private flag As Boolean
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)

        If flag = True Then
            flag = False
        Else
            flag = True

            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "ごみ箱"

                            ' A right-click on the bin opens the menu at slide 1. Any other button
                            ' opens the window at slide 2, but only if the event carries Clicks =
                            ' 2.
                            If e.Button = Windows.Forms.MouseButtons.Right Then
                                Me.ステージ.スライドc.SetCurrentスライド(1)
                                Me.ステージ.Show()
                            Else
                                If e.Clicks = 2 Then
                                    Me.ステージ.スライドc.SetCurrentスライド(2)
                                    Me.ステージ.Show()
                                End If
                            End If

                    End Select

                Case 1
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "開く"

                            ' Only the left button acts on "開く". Other buttons leave slide 1
                            ' showing.
                            If e.Button = Windows.Forms.MouseButtons.Left Then
                                Me.ステージ.スライドc.SetCurrentスライド(2)
                                Me.ステージ.Show()
                            End If
                    End Select

                Case 2
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "ファイル"

                            ' A right-click opens the file's context menu at slide 4. Any other
                            ' button goes to slide 3, where the file appears selected.
                            If e.Button = Windows.Forms.MouseButtons.Right Then
                                Me.ステージ.スライドc.SetCurrentスライド(4)
                                Me.ステージ.Show()
                            Else
                                Me.ステージ.スライドc.SetCurrentスライド(3)
                                Me.ステージ.Show()
                            End If

                        Case "ツール"
                            Me.ステージ.スライドc.SetCurrentスライド(5)
                            Me.ステージ.Show()
                        Case "閉じる"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                    End Select

                Case 3
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "ツール"
                            Me.ステージ.スライドc.SetCurrentスライド(5)
                            Me.ステージ.Show()

                        Case "ファイル"

                            ' On slide 3 a left click on "ファイル" does nothing, so the file stays
                            ' selected until it is right-clicked.
                            If e.Button = Windows.Forms.MouseButtons.Right Then
                                Me.ステージ.スライドc.SetCurrentスライド(4)
                                Me.ステージ.Show()
                            End If

                        Case "閉じる"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                    End Select

                Case 4
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "元に戻す"

                            ' Only a left click restores; a right click on "元に戻す" leaves slide 4
                            ' unchanged.
                            If e.Button = Windows.Forms.MouseButtons.Left Then
                                Me.ステージ.スライドc.SetCurrentスライド(6)
                                Me.ステージ.Show()

                                ' Completes the task from the context menu. The same step on slide
                                ' 5 completes it from the tools menu.
                                Me.m_ごみ箱から戻す = True
                            End If

                        Case "閉じる"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                    End Select

                Case 5
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "元に戻す"

                            If e.Button = Windows.Forms.MouseButtons.Left Then
                                Me.ステージ.スライドc.SetCurrentスライド(6)
                                Me.ステージ.Show()

                                Me.m_ごみ箱から戻す = True
                            End If

                        Case "閉じる"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                    End Select

                Case 6
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        ' Closing after the restore leads to the final slide 7 rather than back to
                        ' slide 0, so the closing screen is shown only after completion.
                        Case "閉じる"
                            Me.ステージ.スライドc.SetCurrentスライド(7)
                            Me.ステージ.Show()
                    End Select

            End Select

        End If

    End Sub

End Class
End Namespace
