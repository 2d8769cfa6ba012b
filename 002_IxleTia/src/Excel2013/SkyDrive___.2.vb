' Simulates a file-open sequence as a chain of slides, each advanced by a press on a named area of
' the current slide. Presses on the main picture box drive the chain. On slides 3 and 5 a single
' press and a double press lead to different slides: the single-press action is deferred to the
' timer, so a following second press can cancel it. Slide 7 ends the sequence and sets the flag
' that 判定 reports. It is reached by a double press on slide 5, the 開く area of slide 6, or Enter in
' TextBox1.
Namespace Excel2013
Public Class SkyDriveを開く
    Inherits IxleTia.Simulation基準

    ''' <summary>
    ''' Starts on a single press on slide 3 or 5 and ticks after the system double-click time. A second press before
    ''' then stops it, so slides 3 and 5 can react differently to single and double clicks.
    ''' </summary>
    WithEvents tm As Timer

    ''' <summary>
    ''' The last press handled, kept so tm_Tick can hit-test its coordinates after the double-click
    ''' time has passed.
    ''' </summary>
    Dim eMouseDown As MouseEventArgs
    ''' <summary>
    ''' Hash code of the last press's arguments; a later MouseDown whose arguments give the same
    ''' hash code is ignored.
    ''' </summary>
    Dim hash As Integer

    ''' <summary>
    ''' Becomes True once slide 7 is reached and is never reset in this class; 判定 reads it.
    ''' </summary>
    Private m_SkyDriveを開く As Boolean

    Protected Overrides Sub 初期設定()
        tm = New Timer
        ' With the system double-click time as interval, the tick comes when a second press can no
        ' longer count as a double click.
        tm.Interval = SystemInformation.DoubleClickTime

        m_Simulation基準ID = "Excel2013.SkyDriveを開く"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ' The code below uses slide IDs 0 to 7; slide 7 gets no area because it ends the sequence.
        Me.ステージ.スライドc.Add(8)

        Me.ステージ.スライドc(0).エリアc.Add("ファイル")
        Me.ステージ.スライドc(1).エリアc.Add("SkyDrive")
        Me.ステージ.スライドc(2).エリアc.Add("参照")
        Me.ステージ.スライドc(3).エリアc.Add("フォルダ")
        Me.ステージ.スライドc(4).エリアc.Add("開く")
        Me.ステージ.スライドc(5).エリアc.Add("ファイル")
        Me.ステージ.スライドc(6).エリアc.Add("開く")

        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ''' <summary>
    ''' Returns an empty string once slide 7 has been reached, otherwise the name of the unfinished
    ''' task.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_SkyDriveを開く Then
            Return ""
        Else
            Return "SkyDriveを開く"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        ' A MouseDown whose argument object has the same hash code as the previous one is not
        ' handled a second time.
        If e.GetHashCode = hash Then
            Exit Sub
        End If

        eMouseDown = e
        hash = e.GetHashCode

        ' Clicks is 1 for a first press and 2 for the second press of a double click; any count
        ' other than 1 takes the Else branch.
        If e.Clicks = 1 Then
            ' The timer runs only on slides 3 and 5, where the single-press action waits for
            ' tm_Tick; on any other slide this also stops a pending tick.
            tm.Enabled = (Me.ステージ.スライドc.Currentスライド.スライドID = 3 OrElse Me.ステージ.スライドc.Currentスライド.スライドID = 5)

            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "ファイル"
                            Me.ステージ.スライドc.SetCurrentスライド(1)
                            Me.ステージ.Show()
                    End Select
                Case 1
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "SkyDrive"
                            Me.ステージ.スライドc.SetCurrentスライド(2)
                            Me.ステージ.Show()
                    End Select
                Case 2
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "参照"
                            Me.ステージ.スライドc.SetCurrentスライド(3)
                            Me.ステージ.Show()
                    End Select
                Case 4
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "開く"
                            Me.ステージ.スライドc.SetCurrentスライド(5)
                            Me.ステージ.Show()
                    End Select
                Case 6
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "開く"
                            Me.ステージ.スライドc.SetCurrentスライド(7)
                            Me.ステージ.Show()
                            Me.m_SkyDriveを開く = True
                    End Select
            End Select
        Else
            ' Stopping the timer cancels the first press's deferred action, so a double click on
            ' フォルダ goes from slide 3 straight to slide 5 and slide 4 is never shown.
            tm.Enabled = False

            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 3
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "フォルダ"
                            Me.ステージ.スライドc.SetCurrentスライド(5)
                            Me.ステージ.Show()
                    End Select
                Case 5
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "ファイル"
                            Me.ステージ.スライドc.SetCurrentスライド(7)
                            Me.ステージ.Show()
                            Me.m_SkyDriveを開く = True
                    End Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Key value 13 is Enter; it completes the sequence from the file-name box whatever slide is
    ''' current.
    ''' </summary>
    Private Sub ファイル名_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyValue = 13 Then
            Me.ステージ.スライドc.SetCurrentスライド(7)
            Me.ステージ.Show()
            Me.m_SkyDriveを開く = True
        End If
    End Sub

    Private Sub tm_Tick(sender As Object, e As System.EventArgs) Handles tm.Tick
        ' Re-checking Enabled keeps a tick from acting after a second press has already stopped
        ' the timer.
        If tm.Enabled Then
            tm.Enabled = False

            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 3
                    ' Example: with a 500 ms double-click time, a single press on フォルダ at 0 ms
                    ' opens slide 4 at about 500 ms, unless a second press arrives first.
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(eMouseDown.X, eMouseDown.Y).Name
                        Case "フォルダ"
                            Me.ステージ.スライドc.SetCurrentスライド(4)
                            Me.ステージ.Show()
                    End Select
                Case 5
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(eMouseDown.X, eMouseDown.Y).Name
                        Case "ファイル"
                            Me.ステージ.スライドc.SetCurrentスライド(6)
                            Me.ステージ.Show()
                            ' On slide 6 the file-name box is shown and focused, so typing a name
                            ' and pressing Enter completes the sequence through ファイル名_KeyDown.
                            Me.TextBox1.SendToBack()
                            Me.TextBox1.Visible = True
                            Me.TextBox1.Focus()

                    End Select
            End Select
        End If
    End Sub
End Class
End Namespace
