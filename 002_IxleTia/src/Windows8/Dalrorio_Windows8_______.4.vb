' Grades a browser-close exercise entirely in the UI, without touching the file system. Slide 0
' holds a clickable area named 閉じる. A click on it switches to slide 1 and records success in
' m_ブラウザ終了, which 判定 reads.
Option Explicit On

Namespace Windows8
Public Class ブラウザ終了
    Private m_ブラウザ終了 As Boolean
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.ブラウザ終了"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))

        ステージ.スライドc(0).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        m_ブラウザ終了 = False

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ''' <summary>
    ''' Returns an empty string only after the close area has been clicked since 初期設定 reset the flag
    ''' to False.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_ブラウザ終了 = True Then
            Return ""
        Else
            Return "ブラウザ終了"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        ' The base handler runs first, and the current slide is read only afterwards.
        MyBase.MainPictureBox_MouseDown(sender, e)
        Dim lintSlideID As Integer = ステージ.スライドc.Currentスライド.スライドID
        Select Case lintSlideID
            Case 0
                ' Only slide 0 reacts; clicks on slide 1 or outside 閉じる change nothing.
                Dim lstrAreaName As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case lstrAreaName
                    Case "閉じる"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                        m_ブラウザ終了 = True
                End Select
        End Select
    End Sub
End Class
End Namespace
