' Simulates running Windows Update by hand across five slides. Mouse events drive the moves
' between slides: clicks in MainPictureBox_MouseDown and hovering in MainPictureBox_MouseMove. The
' flag m_WindowsUpdate手動実行 is set only when インストール is clicked on slide 3, and 判定 passes only while
' that flag is true.
Namespace Windows7
Public Class WindowsUpdate手動実行

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows7.WindowsUpdate手動実行"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0)) : ステージ.スライドc.Add(New スライド(1)) : ステージ.スライドc.Add(New スライド(2)) : ステージ.スライドc.Add(New スライド(3)) : ステージ.スライドc.Add(New スライド(4))
        ステージ.スライドc(0).エリアc.Add(New エリア("スタート", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("すべてのプログラム", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("WindowsUpdate", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("インストール", エリア.エリアState.オフ))


        ' The flag is cleared here, so 判定 fails until the install step is reached.
        m_WindowsUpdate手動実行 = False

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ''' <summary>
    ''' Written only by the インストール click and read by 判定.
    ''' </summary>
    Private m_WindowsUpdate手動実行 As Boolean

    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim NG理由 As String

        If m_WindowsUpdate手動実行 = True Then
            NG理由 = ""
        Else
            NG理由 = "WindowsUpdate手動実行"
        End If
        Return NG理由

    End Function

    ''' <summary>
    ''' Slide 0 goes to slide 1 on スタート. Slides 1 and 2 return to slide 0 on any click outside
    ''' 対象エリア. Slide 2 goes to slide 3 on WindowsUpdate. Slide 3 goes to slide 4 on インストール. Slide 4
    ''' ignores clicks.
    ''' </summary>
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        With ステージ
            Select Case .スライドc.Currentスライド.スライドID
                Case 0 'Windowsボタン押下前
                    Select Case .スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "スタート"
                            .スライドc.SetCurrentスライド(1) : ステージ.Show()
                        Case Else
                            '何もしない
                    End Select
                Case 1
                    Select Case .スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "対象エリア"
                            'なにもしない
                        Case Else
                            .スライドc.SetCurrentスライド(0) : ステージ.Show()
                    End Select
                Case 2
                    Select Case .スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "WindowsUpdate"
                            .スライドc.SetCurrentスライド(3) : ステージ.Show()
                        Case "対象エリア"
                            'なにもしない
                        Case Else
                            .スライドc.SetCurrentスライド(0) : ステージ.Show()
                    End Select
                Case 3
                    Select Case .スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "インストール"
                            .スライドc.SetCurrentスライド(4) : ステージ.Show()
                            ' This is the only place the flag becomes true, so reaching slide 4 is
                            ' what makes 判定 return an empty string.
                            m_WindowsUpdate手動実行 = True
                        Case Else
                            '何もしない
                    End Select
                Case Else
                    '何もしない
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Slide 2 can only be reached here, by hovering over すべてのプログラム on slide 1. A click cannot open
    ''' it.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        With ステージ
            Select Case .スライドc.Currentスライド.スライドID
                Case 1
                    Select Case .スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "すべてのプログラム"
                            .スライドc.SetCurrentスライド(2) : ステージ.Show()
                        Case Else
                            '何もしない
                    End Select
                Case Else
                    '何もしない
            End Select
        End With
    End Sub

End Class
End Namespace
