' Simulates making a search provider the default over six slides driven by clicks on named areas.
' The expected path is 検索 on slide 0, 既定の設定 on slide 1, プロバイダ on slide 2, 既定の設定 on slide 3 and OK
' on slide 4, reaching slide 5. Cancel or close on slides 2 to 4 drops back to slide 0, so the
' sequence starts over. Completion is recorded when slide 3's 既定の設定 area is clicked. 判定 returns an
' empty string once that flag is set, otherwise the task name.
Namespace WindowsVista
Public Class 既定の検索プロバイダー
    Inherits Simulation基準
    Private m_既定の検索プロバイダー As Boolean
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "WindowsVista.既定の検索プロバイダー"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""
        With Me.ステージ
            .スライドc.Add(New IxleTia.スライド(0))
            .スライドc.Add(New IxleTia.スライド(1))
            .スライドc.Add(New IxleTia.スライド(2))
            .スライドc.Add(New IxleTia.スライド(3))
            .スライドc.Add(New IxleTia.スライド(4))
            .スライドc.Add(New IxleTia.スライド(5))
            ' Slides 1 and 3 both have a 既定の設定 area. The handler tells them apart by the current
            ' slide ID, so each leads to a different next slide.
            .スライドc(0).エリアc.Add(New IxleTia.エリア("検索", エリア.エリアState.オフ))
            .スライドc(1).エリアc.Add(New IxleTia.エリア("既定の設定", エリア.エリアState.オフ))
            .スライドc(2).エリアc.Add(New IxleTia.エリア("プロバイダ", エリア.エリアState.オフ))
            .スライドc(2).エリアc.Add(New IxleTia.エリア("キャンセル", エリア.エリアState.オフ))
            .スライドc(2).エリアc.Add(New IxleTia.エリア("閉じる", エリア.エリアState.オフ))
            .スライドc(3).エリアc.Add(New IxleTia.エリア("既定の設定", エリア.エリアState.オフ))
            .スライドc(3).エリアc.Add(New IxleTia.エリア("キャンセル", エリア.エリアState.オフ))
            .スライドc(3).エリアc.Add(New IxleTia.エリア("閉じる", エリア.エリアState.オフ))
            .スライドc(4).エリアc.Add(New IxleTia.エリア("OK", エリア.エリアState.オフ))
            .スライドc(4).エリアc.Add(New IxleTia.エリア("キャンセル", エリア.エリアState.オフ))
            .スライドc(4).エリアc.Add(New IxleTia.エリア("閉じる", エリア.エリアState.オフ))
            m_既定の検索プロバイダー = False
            .スライドc.SetCurrentスライド(0)
        End With
    End Sub

    ''' <summary>
    ''' Nothing is configured here, and both argument patterns are empty.
    ''' </summary>
    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_既定の検索プロバイダー = True Then
            Return ""
        Else
            Return "既定の検索プロバイダー"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        Dim エリア_name As String
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                エリア_name = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア_name
                    Case "検索"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                End Select
            Case 1
                エリア_name = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア_name
                    Case "既定の設定"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select
            Case 2
                エリア_name = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア_name
                    Case "プロバイダ"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                    ' From slide 2 onward, cancel and close return all the way to slide 0 rather
                    ' than one step back.
                    Case "キャンセル"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
            Case 3
                エリア_name = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア_name
                    Case "既定の設定"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                        ' The flag is set before OK on slide 4. A later cancel or close still
                        ' returns to slide 0 but does not clear it, so 判定 already passes.
                        m_既定の検索プロバイダー = True
                    Case "キャンセル"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
            Case 4
                エリア_name = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア_name
                    ' Slide 5 has no areas and no Case, so it ends the walk.
                    Case "OK"
                        Me.ステージ.スライドc.SetCurrentスライド(5)
                        Me.ステージ.Show()
                    Case "キャンセル"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
        End Select
    End Sub

End Class
End Namespace
