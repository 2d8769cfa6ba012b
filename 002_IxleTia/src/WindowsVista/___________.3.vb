' Simulates adding a search provider as a linear walk through five slides. Each click on the
' single named area of the current slide advances to the next slide. On slide 3, the add area
' moves to slide 4 and sets the completion flag. Cancel and close on slide 3 both step back to
' slide 2 so the provider can be picked again. 判定 ignores its argument and returns an empty string
' once the flag is set, otherwise the task name.
Namespace WindowsVista
Public Class 検索プロバイダーの追加
    Inherits Simulation基準
    Private m_検索プロバイダーの追加 As Boolean
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "WindowsVista.検索プロバイダーの追加"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""
        With Me.ステージ
            .スライドc.Add(New IxleTia.スライド(0))
            .スライドc.Add(New IxleTia.スライド(1))
            .スライドc.Add(New IxleTia.スライド(2))
            .スライドc.Add(New IxleTia.スライド(3))
            .スライドc.Add(New IxleTia.スライド(4))
            ' Area names must match the Case labels in MainPictureBox_MouseDown for the same slide
            ' ID.
            .スライドc(0).エリアc.Add(New IxleTia.エリア("検索", エリア.エリアState.オフ))
            .スライドc(1).エリアc.Add(New IxleTia.エリア("追加プロバイダ", エリア.エリアState.オフ))
            .スライドc(2).エリアc.Add(New IxleTia.エリア("プロバイダ", エリア.エリアState.オフ))
            .スライドc(3).エリアc.Add(New IxleTia.エリア("プロバイダの追加", エリア.エリアState.オフ))
            .スライドc(3).エリアc.Add(New IxleTia.エリア("キャンセル", エリア.エリアState.オフ))
            .スライドc(3).エリアc.Add(New IxleTia.エリア("閉じる", エリア.エリアState.オフ))
            m_検索プロバイダーの追加 = False
            .スライドc.SetCurrentスライド(0)
        End With
    End Sub

    ''' <summary>
    ''' Nothing is configured here, and both argument patterns are empty.
    ''' </summary>
    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_検索プロバイダーの追加 = True Then
            Return ""
        Else
            Return "検索プロバイダーの追加"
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
                    Case "追加プロバイダ"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select
            Case 2
                エリア_name = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア_name
                    Case "プロバイダ"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                End Select
            Case 3
                エリア_name = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア_name
                    ' Slide 4 has no areas and no Case below, so it ends the walk with the flag
                    ' left True.
                    Case "プロバイダの追加"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                        m_検索プロバイダーの追加 = True
                    ' Cancel and close have the same effect: back to the provider slide 2, with
                    ' the flag unchanged.
                    Case "キャンセル"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select
        End Select
    End Sub

End Class
End Namespace
