' Simulates setting the default search provider as a six-slide click path: ツール on slide 0, アドオンの管理
' on 1, 検索プロバイダー on 2, プロバイダー on 3 and 既定に設定 on 4, ending on slide 5. From slide 2 onward, 閉じる1 or
' 閉じる2 return to slide 0, so the path has to be started again. There are no text boxes and no
' arguments, so judging depends only on whether 既定に設定 was clicked.
Namespace Windows8
Public Class 既定の検索プロバイダー
    Inherits Simulation基準

    ''' <summary>
    ''' Set to True only by 既定に設定, and only 初期設定 clears it.
    ''' </summary>
    Private m_既定の検索プロバイダー As Boolean

    ''' <summary>
    ''' The slide indexes 0 to 5 used here and the スライドID cases in the click handler both rely on
    ''' Add(6) creating six slides. Slides 2 to 5 each get two close areas, and the handler treats
    ''' them the same.
    ''' </summary>
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.既定の検索プロバイダー"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(6)
        ステージ.スライドc(0).エリアc.Add("ツール")
        ステージ.スライドc(1).エリアc.Add("アドオンの管理")
        ステージ.スライドc(2).エリアc.Add(New String() {"検索プロバイダー", "閉じる1", "閉じる2"})
        ステージ.スライドc(3).エリアc.Add(New String() {"プロバイダー", "閉じる1", "閉じる2"})
        ステージ.スライドc(4).エリアc.Add(New String() {"既定に設定", "閉じる1", "閉じる2"})
        ステージ.スライドc(5).エリアc.Add(New String() {"閉じる1", "閉じる2"})
        m_既定の検索プロバイダー = False
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ''' <summary>
    ''' Returns an empty string on success, or the single failure name otherwise. Argments is not
    ''' used, which matches the empty m_ArgmentsPattern判定.
    ''' </summary>
    Overrides Function 判定(ByVal Argments As String) As String
        If m_既定の検索プロバイダー Then
            Return ""
        Else
            Return "既定の検索プロバイダー"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ツール"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "アドオンの管理"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                End Select
            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "検索プロバイダー"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                    Case "閉じる1", "閉じる2"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
            Case 3
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "プロバイダー"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                    Case "閉じる1", "閉じる2"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
            Case 4
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "既定に設定"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show()
                        ' The flag is set on this click itself, so closing slide 5 afterwards
                        ' still counts as done.
                        m_既定の検索プロバイダー = True
                    Case "閉じる1", "閉じる2"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
            Case 5
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "閉じる1", "閉じる2"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
        End Select
    End Sub
End Class
End Namespace
