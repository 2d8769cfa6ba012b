' Simulates closing a browser: slide 0 holds a single 閉じる area, and clicking it shows slide 1 and
' marks the task done, which 判定 then reports as an empty string.
Namespace WindowsVista
Public Class ブラウザ終了
    Inherits Simulation基準

    Private m_ブラウザ終了 As Boolean

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "WindowsVista.ブラウザ終了"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))

        ステージ.スライドc(0).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        m_ブラウザ終了 = False

        ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(Argments As String)

    End Sub

    Public Overrides Function 判定(Argments As String) As String

        ' An empty string means done; otherwise the step name ブラウザ終了 is returned.
        If m_ブラウザ終了 = True Then
            Return ""
        Else
            Return "ブラウザ終了"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)

        ' Slide 1 has no case here, so after closing, further clicks change nothing and the flag
        ' stays True.
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "閉じる"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                        m_ブラウザ終了 = True
                End Select
        End Select

    End Sub

End Class
End Namespace
