' Simulates running a search from the quick search box across three slides. Setup supplies the
' expected keyword as a Like pattern and positions the keyword box. Clicking the provider area on
' slide 0 moves to slide 1, then shows and focuses the box. On slide 1, a matching keyword
' submitted by the search area or by Enter moves to slide 2, hides the box and sets the flag. 判定
' returns an empty string when that flag is set and the task name otherwise.
Namespace WindowsVista
Public Class 簡易検索ボックスの利用
    Inherits Simulation基準
    Private m_簡易検索ボックスの利用 As Boolean
    Private m_キーワード As String
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "WindowsVista.簡易検索ボックスの利用"
        m_ArgmentsPattern判定 = ""
        ' Setup reads these by position: keyword, W, H, X, Y.
        m_ArgmentsPatternSetup = "キーワード As String, Optional W As Integer = 190, Optional H As Integer = 19, Optional X As Integer = 781, Optional Y As Integer = 39"
        With Me.ステージ
            .スライドc.Add(New IxleTia.スライド(0))
            .スライドc.Add(New IxleTia.スライド(1))
            .スライドc.Add(New IxleTia.スライド(2))
            .スライドc(0).エリアc.Add(New IxleTia.エリア("検索プロバイダー", エリア.エリアState.オフ))
            .スライドc(1).エリアc.Add(New IxleTia.エリア("検索実行", エリア.エリアState.オフ))
            m_簡易検索ボックスの利用 = False
            .スライドc.SetCurrentスライド(0)
        End With
    End Sub

    ''' <summary>
    ''' Stores the keyword pattern, sizes and places the box from arguments 1 to 4, then rescales it
    ''' with App倍率変換. The stored pattern is what both search paths test.
    ''' </summary>
    Public Overrides Sub Setup(ByVal Argments As String)
        Dim arg_c As ArrayList = GetArgments(Argments, m_ArgmentsPatternSetup)
        m_キーワード = arg_c(0)
        Me.キーワード.Size = New Size(arg_c(1), arg_c(2))
        Me.キーワード.Location = New Point(arg_c(3), arg_c(4))
        App倍率変換(Me.キーワード.Location, Me.キーワード.Size)
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_簡易検索ボックスの利用 = True Then
            Return ""
        Else
            Return "簡易検索ボックスの利用"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        Dim エリア_name As String
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                エリア_name = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア_name
                    Case "検索プロバイダー"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                        キーワード.Visible = True
                        キーワード.Focus()
                End Select
            Case 1
                エリア_name = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア_name
                    Case "検索実行"
                        ' If the keyword does not match, slide 1 stays showing and the flag stays
                        ' False, so the user can edit the text and try again.
                        If キーワード.Text Like m_キーワード = True Then
                            Me.ステージ.スライドc.SetCurrentスライド(2)
                            Me.ステージ.Show()
                            キーワード.Visible = False
                            m_簡易検索ボックスの利用 = True
                        End If
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Enter (key value 13) on slide 1 runs the same check as the search area, so either action can
    ''' complete the task. On any other slide the key is ignored.
    ''' </summary>
    Private Sub キーワード_KeyDown(sender As Object, e As KeyEventArgs) Handles キーワード.KeyDown
        If Me.ステージ.スライドc.Currentスライド.スライドID = 1 Then
            If e.KeyValue = 13 Then
                If キーワード.Text Like m_キーワード = True Then
                    Me.ステージ.スライドc.SetCurrentスライド(2)
                    Me.ステージ.Show()
                    キーワード.Visible = False
                    m_簡易検索ボックスの利用 = True
                End If
            End If
        End If
    End Sub

End Class
End Namespace
