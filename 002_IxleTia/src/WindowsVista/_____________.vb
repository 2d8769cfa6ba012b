' Simulates maximising a window and restoring it, then minimising it and restoring it, as a chain
' of five slides. Each slide has one clickable area, so the steps can only be done in order. The
' maximize click on slide 0 and the minimize click on slide 2 set the two flags that 判定 reads. The
' restore clicks on slides 1 and 3 only move the sequence forward.
Namespace WindowsVista
Public Class ウィンドウの最大化と最小化
    Inherits Simulation基準

    ''' <summary>
    ''' Set only by the maximize click on slide 0.
    ''' </summary>
    Private m_ウィンドウの最大化 As Boolean
    ''' <summary>
    ''' Set only by the minimize click on slide 2.
    ''' </summary>
    Private m_ウィンドウの最小化 As Boolean

    ''' <summary>
    ''' Slides 1 and 3 both have an area named "戻る"; the mouse handler tells them apart by the slide
    ''' ID, not by the area name.
    ''' </summary>
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "WindowsVista.ウィンドウの最大化と最小化"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""
        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))
        ステージ.スライドc.Add(New スライド(4))

        ステージ.スライドc(0).エリアc.Add(New エリア("最大化", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("戻る", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("最小化", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("戻る", エリア.エリアState.オフ))
        m_ウィンドウの最大化 = False
        m_ウィンドウの最小化 = False
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    ''' <summary>
    ''' Before any step, both items are returned joined by vbCrLf. After maximising only, the result
    ''' is just "ウィンドウの最小化". Once both flags are set, it is empty.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim result As String = ""
        If m_ウィンドウの最大化 = False Then
            result = "ウィンドウの最大化"
        End If
        If m_ウィンドウの最小化 = False Then
            If result <> "" Then
                result &= vbCrLf
            End If
            result &= "ウィンドウの最小化"

        End If
        Return result
    End Function

    ''' <summary>
    ''' Follows the same slide-by-slide state machine as the recycle-bin simulation: each case
    ''' advances only when the hit area has that slide's expected name.
    ''' </summary>
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "最大化"

                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                        ' Maximising counts as done at this click, even before the restore step on
                        ' slide 1.
                        m_ウィンドウの最大化 = True
                    Case Else

                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' Restoring from the maximised view leads to slide 2, where the minimize area
                    ' becomes available.
                    Case "戻る"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case Else

                End Select
            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "最小化"

                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                        ' The flag is set here, so the final restore on slide 3 does not affect
                        ' 判定.
                        m_ウィンドウの最小化 = True
                    Case Else

                End Select
            Case 3
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' Leads to slide 4, which has no areas, so later clicks match no case.
                    Case "戻る"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                    Case Else

                End Select
        End Select
    End Sub

End Class
End Namespace
