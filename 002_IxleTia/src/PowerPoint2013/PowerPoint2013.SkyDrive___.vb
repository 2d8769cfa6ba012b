' Simulates saving a presentation to online storage under a given name across slides 0 to 7. Setup
' reads the original and expected file names and rescales the ファイル名 text box. Clicks walk slides 0
' to 4, where tm separates a single click on フォルダ (to slide 5) from a double click (straight to
' slide 6). Reaching slide 6 fills ファイル名 with the original name; clicking 保存 or pressing Enter
' there moves to slide 7 and sets m_SkyDriveに保存. 判定 then checks that flag and the typed name
' independently.
Namespace PowerPoint2013

    Public Class SkyDriveに保存
        Inherits Simulation基準

        ''' <summary>
        ''' Its interval is the system double-click time, and it is armed only by single clicks on
        ''' slide 4.
        ''' </summary>
        Private WithEvents tm As Timer
        Private m_SkyDriveに保存 As Boolean
        ''' <summary>
        ''' Copied into ファイル名 each time slide 6 is entered.
        ''' </summary>
        Private m_元ファイル名 As String
        ''' <summary>
        ''' The expected name; 判定 also accepts it with .pptx appended.
        ''' </summary>
        Private m_ファイル名 As String

        Protected Overrides Sub 初期設定()
            tm = New Timer()
            tm.Interval = SystemInformation.DoubleClickTime

            m_Simulation基準ID = "PowerPoint2013.SkyDriveに保存"
            m_ArgmentsPattern判定 = ""
            m_ArgmentsPatternSetup = "元ファイル名 As String,ファイル名 As String"

            'スライドの追加
            ステージ.スライドc.Add(8)

            'エリアの追加
            ステージ.スライドc(0).エリアc.Add("ファイル")
            ステージ.スライドc(1).エリアc.Add("名前を付けて保存")
            ステージ.スライドc(2).エリアc.Add("SkyDrive")
            ステージ.スライドc(3).エリアc.Add("参照")
            ステージ.スライドc(4).エリアc.Add("フォルダ")
            ステージ.スライドc(5).エリアc.Add("開く")
            ステージ.スライドc(6).エリアc.Add("保存")


            '現在のスライドの設定
            ステージ.スライドc.SetCurrentスライド(0)
        End Sub

        Public Overrides Sub Setup(Argments As String)
            ' Both arguments are required by the pattern: iArgments(0) is the original name and
            ' iArgments(1) the expected one.
            Dim iArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)

            m_元ファイル名 = CStr(iArgments(0))
            m_ファイル名 = CStr(iArgments(1))

            'コントロールの位置とサイズの変換
            Dim iPoint As Point = ファイル名.Location
            Dim iSize As Size = ファイル名.Size
            ' The converted values reach the text box only through the assignments below, since
            ' Point and Size are structures.
            Dalrorio.App倍率変換(iPoint, iSize)
            ファイル名.Size = iSize
            ファイル名.Location = iPoint

        End Sub

        ''' <summary>
        ''' Returns an empty string when both checks pass, otherwise one line per failed check,
        ''' joined by vbCrLf.
        ''' </summary>
        Public Overrides Function 判定(Argments As String) As String
            Dim iMessage As String = ""

            If m_SkyDriveに保存 = False Then
                iMessage = "SkyDriveに保存"
            End If

            ' With m_ファイル名 = "A", the text "A" or "A.pptx" passes. "B" adds ファイル名, giving
            ' "SkyDriveに保存" & vbCrLf & "ファイル名" if the save was also missing.
            If ファイル名.Text <> m_ファイル名 AndAlso ファイル名.Text <> (m_ファイル名 & ".pptx") Then
                If iMessage <> "" Then
                    iMessage = iMessage & vbCrLf
                End If
                iMessage = iMessage & "ファイル名"
            End If


            Return iMessage
        End Function


        ''' <summary>
        ''' Stores the click that armed tm, because tm_Tick needs its coordinates.
        ''' </summary>
        Dim eMouseDown As MouseEventArgs
        Dim hash As Integer
        Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
            MyBase.MainPictureBox_MouseDown(sender, e)
            ' Skips a call whose argument has the same hash code as the previous call's; hash
            ' starts at 0.
            If e.GetHashCode = hash Then
                Exit Sub
            End If
            eMouseDown = e
            hash = e.GetHashCode


            If e.Clicks = 1 Then
                ' Only slide 4 needs click timing, so a single click on any other slide disarms
                ' tm.
                tm.Enabled = (ステージ.スライドc.Currentスライド.スライドID = 4)

                ' Slide 4 has no case here, so a single click on it acts only when tm_Tick fires.
                Select Case ステージ.スライドc.Currentスライド.スライドID
                    Case 0 'ファイル
                        Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                            Case "ファイル"
                                ステージ.スライドc.SetCurrentスライド(1)
                                ステージ.Show()
                        End Select
                    Case 1 '名前を付けて保存
                        Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                            Case "名前を付けて保存"
                                ステージ.スライドc.SetCurrentスライド(2)
                                ステージ.Show()
                        End Select
                    Case 2 'SkyDrive
                        Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                            Case "SkyDrive"
                                ステージ.スライドc.SetCurrentスライド(3)
                                ステージ.Show()
                        End Select
                    Case 3 '参照
                        Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                            Case "参照"
                                ステージ.スライドc.SetCurrentスライド(4)
                                ステージ.Show()
                        End Select
                    Case 5 '開く
                        Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                            ' Entering slide 6 preloads the original name fully selected so typing
                            ' replaces it, then brings the box to the front with focus.
                            Case "開く"
                                ステージ.スライドc.SetCurrentスライド(6)
                                ステージ.Show()
                                ファイル名.Text = m_元ファイル名
                                ファイル名.SelectAll()
                                ファイル名.Visible = True
                                ファイル名.BringToFront()
                                ファイル名.Focus()
                        End Select
                    Case 6 '保存
                        Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                            ' Clicking 保存 completes the task whatever the box holds; the name is
                            ' judged separately in 判定.
                            Case "保存"
                                ステージ.スライドc.SetCurrentスライド(7)
                                ステージ.Show()
                                ファイル名.Visible = False
                                m_SkyDriveに保存 = True
                        End Select
                End Select
            Else
                ' A second click cancels the pending tick, so a double click on フォルダ skips slide 5
                ' and goes straight to slide 6.
                tm.Enabled = False

                Select Case ステージ.スライドc.Currentスライド.スライドID
                    Case 4 '参照
                        Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                            Case "フォルダ"
                                ステージ.スライドc.SetCurrentスライド(6)
                                ステージ.Show()

                                ファイル名.Text = m_元ファイル名
                                ファイル名.SelectAll()
                                ファイル名.Visible = True
                                ファイル名.BringToFront()
                                ファイル名.Focus()
                        End Select
                End Select

            End If

        End Sub

        ''' <summary>
        ''' Enter in the name box acts the same as clicking 保存.
        ''' </summary>
        Private Sub ファイル名_KeyDown(sender As Object, e As KeyEventArgs) Handles ファイル名.KeyDown
            If e.KeyValue = Keys.Enter Then
                ステージ.スライドc.SetCurrentスライド(7)
                ステージ.Show()
                ファイル名.Visible = False
                m_SkyDriveに保存 = True
            End If
        End Sub

        Private Sub tm_Tick(sender As Object, e As EventArgs) Handles tm.Tick
            ' Disabling inside the tick limits each arming to one single-click action. The stored
            ' click is hit-tested, not the current pointer position.
            If tm.Enabled = True Then
                tm.Enabled = False

                Select Case ステージ.スライドc.Currentスライド.スライドID
                    Case 4 '参照
                        Select Case ステージ.スライドc.Currentスライド.エリア判定(eMouseDown.X, eMouseDown.Y).Name
                            Case "フォルダ"
                                ステージ.スライドc.SetCurrentスライド(5)
                                ステージ.Show()
                        End Select
                End Select
            End If
        End Sub

    End Class

End Namespace
