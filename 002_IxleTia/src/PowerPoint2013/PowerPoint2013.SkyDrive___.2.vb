' Simulates opening a file from online storage across slides 0 to 7, where slides 3 and 5 tell a
' single click from a double click. A single click there arms tm, whose interval is the system
' double-click time. If a second click arrives first, the double-click branch disables tm and
' jumps ahead; otherwise tm_Tick replays the stored click as a single click. Slide 7 is the end
' state, reached by 開く on slide 6, by a double click on slide 5 or by Enter in TextBox1. Each of
' these sets m_SkyDriveを開く, which 判定 reads.
Namespace PowerPoint2013

    Public Class SkyDriveを開く
        Inherits Simulation基準

        ''' <summary>
        ''' Armed by single clicks on slides 3 and 5, and stopped by its own first tick or by a
        ''' double click.
        ''' </summary>
        Private WithEvents tm As Timer

        Private m_SkyDriveを開く As Boolean

        Protected Overrides Sub 初期設定()
            tm = New Timer()
            tm.Interval = SystemInformation.DoubleClickTime

            m_Simulation基準ID = "PowerPoint2013.SkyDriveを開く"
            m_ArgmentsPattern判定 = ""
            m_ArgmentsPatternSetup = ""

            'スライドの追加
            ステージ.スライドc.Add(8)

            'エリアの追加
            ステージ.スライドc(0).エリアc.Add("ファイル")
            ステージ.スライドc(1).エリアc.Add("SkyDrive")
            ステージ.スライドc(2).エリアc.Add("参照")
            ステージ.スライドc(3).エリアc.Add("フォルダ")
            ステージ.スライドc(4).エリアc.Add("開く")
            ステージ.スライドc(5).エリアc.Add("ファイル")
            ステージ.スライドc(6).エリアc.Add("開く")

            '現在のスライドの設定
            ステージ.スライドc.SetCurrentスライド(0)
        End Sub

        Public Overrides Sub Setup(Argments As String)
        End Sub

        ''' <summary>
        ''' Ignores its argument. An empty string means the file was opened; otherwise the task name
        ''' is returned.
        ''' </summary>
        Public Overrides Function 判定(Argments As String) As String
            If m_SkyDriveを開く = True Then
                Return "" '正解 
            Else
                Return "SkyDriveを開く" '不正解
            End If

        End Function

        ''' <summary>
        ''' Kept because the Tick event carries no coordinates, so tm_Tick hit-tests against the
        ''' click that armed the timer.
        ''' </summary>
        Dim eMouseDown As MouseEventArgs
        Dim hash As Integer
        Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
            MyBase.MainPictureBox_MouseDown(sender, e)
            ' A call whose argument has the same hash code as the previous call's is ignored; hash
            ' starts at 0.
            If e.GetHashCode = hash Then
                Exit Sub
            End If
            eMouseDown = e
            hash = e.GetHashCode


            ' Clicks is 1 for a first click and 2 for the second click of a double click made
            ' within the system interval.
            If e.Clicks = 1 Then
                ' Arms the timer only on slides 3 and 5 and disarms it on any other slide.
                tm.Enabled = (ステージ.スライドc.Currentスライド.スライドID = 3 OrElse ステージ.スライドc.Currentスライド.スライドID = 5)

                ' Slides 3 and 5 have no case here, so their single clicks act only through
                ' tm_Tick.
                Select Case ステージ.スライドc.Currentスライド.スライドID
                    Case 0 'ファイル
                        Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                            Case "ファイル"
                                ステージ.スライドc.SetCurrentスライド(1)
                                ステージ.Show()
                        End Select
                    Case 1 'SkyDrive
                        Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                            Case "SkyDrive"
                                ステージ.スライドc.SetCurrentスライド(2)
                                ステージ.Show()
                        End Select
                    Case 2 '参照
                        Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                            Case "参照"
                                ステージ.スライドc.SetCurrentスライド(3)
                                ステージ.Show()
                        End Select
                    Case 4 '開く
                        Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                            Case "開く"
                                ステージ.スライドc.SetCurrentスライド(5)
                                ステージ.Show()
                        End Select
                    Case 6 '開く
                        Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                            Case "開く"
                                ステージ.スライドc.SetCurrentスライド(7)
                                ステージ.Show()
                                m_SkyDriveを開く = True
                        End Select
                End Select
            Else
                ' The second click cancels the pending single-click action, so a double click on
                ' フォルダ goes from slide 3 to 5 instead of 3 to 4.
                tm.Enabled = False

                Select Case ステージ.スライドc.Currentスライド.スライドID
                    Case 3 '参照
                        Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                            Case "フォルダ"
                                ステージ.スライドc.SetCurrentスライド(5)
                                ステージ.Show()
                        End Select
                    ' A double click on ファイル finishes at once and skips the name-entry slide 6.
                    Case 5 'ファイル
                        Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                            Case "ファイル"
                                ステージ.スライドc.SetCurrentスライド(7)
                                ステージ.Show()
                                m_SkyDriveを開く = True
                        End Select
                End Select

            End If
        End Sub

        ''' <summary>
        ''' Enter in TextBox1, which is shown on slide 6, completes the task the same way as
        ''' clicking 開く there.
        ''' </summary>
        Private Sub ファイル名_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
            If e.KeyValue = Keys.Enter Then
                ステージ.スライドc.SetCurrentスライド(7)
                ステージ.Show()
                m_SkyDriveを開く = True
            End If
        End Sub

        Private Sub tm_Tick(sender As Object, e As EventArgs) Handles tm.Tick
            ' Checking and then clearing Enabled lets each arming produce at most one single-click
            ' action.
            If tm.Enabled = True Then
                tm.Enabled = False

                Select Case ステージ.スライドc.Currentスライド.スライドID
                    Case 3 '参照
                        Select Case ステージ.スライドc.Currentスライド.エリア判定(eMouseDown.X, eMouseDown.Y).Name
                            Case "フォルダ"
                                ステージ.スライドc.SetCurrentスライド(4)
                                ステージ.Show()
                        End Select
                    Case 5 'ファイル
                        Select Case ステージ.スライドc.Currentスライド.エリア判定(eMouseDown.X, eMouseDown.Y).Name
                            ' A single click on ファイル leads, once the double-click time has passed,
                            ' to slide 6. TextBox1 is then shown with focus for typing.
                            Case "ファイル"
                                ステージ.スライドc.SetCurrentスライド(6)
                                ステージ.Show()

                                TextBox1.SendToBack()
                                TextBox1.Visible = True
                                TextBox1.Focus()
                        End Select
                End Select
            End If
        End Sub

    End Class

End Namespace
