' Simulates showing the CC and BCC fields with two slides: slide 0 without them and slide 1 with
' them. A click on the same named area toggles between the slides, and 判定 passes only while slide
' 1 is showing.
Namespace Windows8
Public Class CCとBCCの表示
    Inherits Simulation基準

    Private m_CCとBCCの表示 As Boolean

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.CCとBCCの表示"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))

        ステージ.スライドc(0).エリアc.Add(New エリア("CCとBCCの表示", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("CCとBCCの表示", エリア.エリアState.オフ))

        ' Cleared again when the user toggles back to slide 0, so the result follows the current
        ' slide.
        m_CCとBCCの表示 = False
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_CCとBCCの表示 Then Return ""
        Return "CCとBCCの表示"
    End Function

#Region "View Events"
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        ' The base handler runs before the area hit test below.
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                ' エリア判定 finds the area under the click; only the area named "CCとBCCの表示" reacts.
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "CCとBCCの表示"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                        m_CCとBCCの表示 = True
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "CCとBCCの表示"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                        m_CCとBCCの表示 = False
                End Select
        End Select

    End Sub
#End Region

End Class
End Namespace
