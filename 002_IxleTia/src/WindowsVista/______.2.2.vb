' Simulates launching a browser as a three-slide click exercise: スタート on slide 0 leads to slide 1,
' IE there leads to slide 2 and marks the task done, and 閉じる on slide 2 returns to slide 0. 初期設定
' builds the slides and areas and clears the flag. MainPictureBox_MouseDown moves between the
' slides, and 判定 reports from the flag.
Namespace WindowsVista
Public Class ブラウザ起動
    Inherits Simulation基準

    ''' <summary>
    ''' Set only by the IE click; going back to slide 0 through 閉じる leaves it True, so the task
    ''' stays complete.
    ''' </summary>
    Private m_ブラウザ起動 As Boolean

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "WindowsVista.ブラウザ起動"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))

        ステージ.スライドc(0).エリアc.Add(New エリア("スタート", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("IE", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        m_ブラウザ起動 = False

        ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(Argments As String)

    End Sub

    Public Overrides Function 判定(Argments As String) As String

        ' Returns an empty string once the browser has been opened, otherwise the name of the step
        ' still to do.
        If m_ブラウザ起動 = True Then
            Return ""
        Else
            Return "ブラウザの起動"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "スタート"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "IE"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                        m_ブラウザ起動 = True
                End Select
            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "閉じる"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
        End Select

    End Sub

End Class
End Namespace
