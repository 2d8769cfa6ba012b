' Simulates refreshing a home page: clicking "更新" on slide 0 briefly shows slide 1, marks the task
' done, waits, then shows slide 0 again, so the user ends on the slide they started from. 判定
' returns an empty string once that click has happened.
Namespace Windows8
Public Class ホームページの更新
    Inherits Simulation基準

    Dim m_ホームページの更新 As Boolean

#Region "set"
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.ホームページの更新"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))

        ステージ.スライドc(0).エリアc.Add(New エリア("更新", エリア.エリアState.オフ))

        m_ホームページの更新 = False

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub
#End Region
#Region "must"
    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim 結果 As String

        If m_ホームページの更新 Then
            結果 = ""
        Else
            結果 = "ホームページの更新"
        End If

        Return 結果
    End Function
#End Region
#Region "event"
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            ' Only slide 0 reacts to clicks; slide 1 has no areas and is on screen only during the
            ' pause below.
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "更新"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()

                        m_ホームページの更新 = True

                        ' Without this pause, slide 1 would be replaced by slide 0 right after
                        ' being shown.
                        CommonCode.スレッドタイマー待機(0.5)

                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
        End Select
    End Sub
#End Region
End Class
End Namespace
