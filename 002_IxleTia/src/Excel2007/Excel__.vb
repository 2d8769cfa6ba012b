' Models closing Excel with two slides. Clicking 閉じる on slide 0 moves to slide 1, which has no
' areas, and sets the finished flag. 判定 returns an empty string once that click has happened and
' Excelの終了 until then.
Namespace Excel2007
Public Class Excel終了
    Inherits Simulation基準

    Private m_Excelが終了 As Boolean

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Excel2007.Excel終了"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))

        ステージ.スライドc(0).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        m_Excelが終了 = False

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_Excelが終了 Then
            判定 = ""
        Else
            判定 = "Excelの終了"
        End If
    End Function


    ''' <summary>
    ''' Any click outside 閉じる, or any click once slide 1 is current, leaves the state unchanged.
    ''' </summary>
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID

            Case 0 'スタート

                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    Case "閉じる" '★ここをマウスの位置から決定
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                        ' The flag is cleared only by 初期設定, so after this click 判定 keeps reporting
                        ' success.
                        m_Excelが終了 = True
                End Select
        End Select
    End Sub
End Class
End Namespace
