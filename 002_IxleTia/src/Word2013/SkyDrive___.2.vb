' Simulates opening a document from SkyDrive as eight slides, each reached by clicking a named
' area. 初期設定 builds the slides, MainPictureBox_MouseDown and tm_Tick move between them, and Enter
' in TextBox1 gives a shortcut. On slides 3 and 5 a single click and a double click lead to
' different slides, so a single click there waits one double-click interval in tm. Reaching slide
' 7 by any route sets m_SkyDriveを開く, which 判定 reads.
Namespace Word2013
Public Class SkyDriveを開く
    Inherits IxleTia.Simulation基準
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' One-shot timer that tells a single click from a double click on slides 3 and 5.
    ''' </summary>
    Private WithEvents tm As Timer

    Private m_SkyDriveを開く As Boolean
    Protected Overrides Sub 初期設定()
        tm = New System.Windows.Forms.Timer
        ' Waiting the system double-click time lets a second click arrive as e.Clicks = 2 before
        ' tm_Tick runs the single-click action.
        tm.Interval = SystemInformation.DoubleClickTime

        Me.m_Simulation基準ID = "Word2013.SkyDriveを開く"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        ' Slide 7 is the end state; it gets no area and the handlers have no case for it, so no
        ' click leaves it.
        With Me.ステージ.スライドc
            .Add(8)
            .Item(0).エリアc.Add("ファイル")
            .Item(1).エリアc.Add("SkyDrive")
            .Item(2).エリアc.Add("参照")
            .Item(3).エリアc.Add("フォルダ")
            .Item(4).エリアc.Add("開く")
            .Item(5).エリアc.Add("ファイル")
            .Item(6).エリアc.Add("開く")
            .SetCurrentスライド(0)
            Exit Sub

        End With

    End Sub
    Public Overloads Overrides Sub Setup(ByVal Argments As System.String)

    End Sub

    ''' <summary>
    ''' Returns the name of the unfinished step, or an empty string once slide 7 has been reached;
    ''' Argments is not used.
    ''' </summary>
    Public Overloads Overrides Function 判定(ByVal Argments As String) As String

        If Me.m_SkyDriveを開く = True Then
            Return ""
        Else
            Return "SkyDriveを開く"
        End If

    End Function
    Private hash As Integer
    Private eMouseDown As MouseEventArgs
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        ' Skips an event whose hash code matches the last one handled, so the same MouseEventArgs
        ' is not processed twice.
        If e.GetHashCode = hash Then Exit Sub
        ' Kept for tm_Tick, which runs after this handler returns and still needs the click
        ' position.
        eMouseDown = e
        hash = e.GetHashCode

        If e.Clicks = 1 Then
            ' On slides 3 and 5 a single click only starts tm, since the Select below has no case
            ' for them.
            tm.Enabled = (Me.ステージ.スライドc.Currentスライド.スライドID = 3 OrElse Me.ステージ.スライドc.Currentスライド.スライドID = 5)
            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    If Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name = "ファイル" Then
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                    End If
                Case 1
                    If Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name = "SkyDrive" Then
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                    End If
                Case 2
                    If Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name = "参照" Then
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                    End If

                Case 4
                    If Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name = "開く" Then
                        Me.ステージ.スライドc.SetCurrentスライド(5)
                        Me.ステージ.Show()
                    End If
                Case 6
                    If Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name = "開く" Then
                        Me.ステージ.スライドc.SetCurrentスライド(7)
                        Me.ステージ.Show()
                        Me.m_SkyDriveを開く = True
                    End If
            End Select
        Else
            ' A double click cancels the pending single-click action, so a double click on フォルダ in
            ' slide 3 skips slide 4 and goes straight to 5.
            tm.Enabled = False
            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 3
                    If Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name = "フォルダ" Then
                        Me.ステージ.スライドc.SetCurrentスライド(5)
                        Me.ステージ.Show()
                    End If
                Case 5
                    If Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name = "ファイル" Then
                        Me.ステージ.スライドc.SetCurrentスライド(7)
                        Me.ステージ.Show()
                        Me.m_SkyDriveを開く = True
                    End If
            End Select
        End If
    End Sub

    Private Sub ファイル名_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' 13 is Enter; it completes the task like the 開く click on slide 6.
        If e.KeyValue = 13 Then
            Me.ステージ.スライドc.SetCurrentスライド(7)
            Me.ステージ.Show()
            Me.m_SkyDriveを開く = True
        End If

    End Sub

    Private Sub tm_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm.Tick
        ' Disabling first makes each click act only once.
        If tm.Enabled = True Then
            tm.Enabled = False
            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 3
                    If Me.ステージ.スライドc.Currentスライド.エリア判定(eMouseDown.X, eMouseDown.Y).Name = "フォルダ" Then
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                    End If
                Case 5
                    If Me.ステージ.スライドc.Currentスライド.エリア判定(eMouseDown.X, eMouseDown.Y).Name = "ファイル" Then
                        Me.ステージ.スライドc.SetCurrentスライド(6)
                        Me.ステージ.Show()
                        ' Showing and focusing TextBox1 makes the Enter shortcut in ファイル名_KeyDown
                        ' usable on slide 6.
                        Me.TextBox1.SendToBack()
                        Me.TextBox1.Visible = True
                        Me.TextBox1.Focus()
                    End If
            End Select
        End If
    End Sub

End Class
End Namespace
