' Runs a four-slide click sequence and reports through 判定 whether its last step was reached. 初期設定
' builds slides 0 to 3, gives each of the first three one named area, and starts on slide 0. In
' MouseDown each correct click advances one slide, and the click on シャットダウン also sets
' m_WindowsVistaの終了, which 判定 reads.
Namespace WindowsVista
Public Class WindowsVistaの終了

    Private m_WindowsVistaの終了 As Boolean

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "WindowsVista.WindowsVistaの終了"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("スタート", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("三角形マーク", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("シャットダウン", エリア.エリアState.オフ))

        Me.m_WindowsVistaの終了 = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ''' <summary>
    ''' Returns an empty string once the flag is set and otherwise the task name; Argments is
    ''' ignored.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If Me.m_WindowsVistaの終了 = True Then
            Return ""
        End If

        Return "WindowsVistaの終了"
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        ' Clicks outside the expected area fall into an empty Case Else and keep the current
        ' slide, and slide 3 has no branch, so once it is shown further clicks do nothing.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "スタート"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "三角形マーク"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "シャットダウン"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                        Me.m_WindowsVistaの終了 = True
                    Case Else
                End Select
        End Select
    End Sub

End Class
End Namespace
