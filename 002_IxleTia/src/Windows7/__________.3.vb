' Walks through a six-slide sequence of clicks: ツール on slide 0, インターネットオプション on slide 1, and
' 現在のページを使用 on slide 2, then either OK on slide 3, or 適用 on slide 3 followed by OK on slide 4.
' Both OK paths land on slide 5 and set m_スタートページの設定, which 判定 turns into an empty result; before
' that, 判定 returns スタートページの設定.
Namespace Windows7
Public Class スタートページの設定

    ''' <summary>
    ''' Becomes True only on reaching slide 5 through one of the two OK clicks.
    ''' </summary>
    Private m_スタートページの設定 As Boolean

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows7.スタートページの設定"

        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))
        Me.ステージ.スライドc.Add(New スライド(5))
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("ツール", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("インターネットオプション", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("現在のページを使用", エリア.エリアState.オフ))
        ' Slide 3 has two areas, so the learner can apply first or confirm directly; slide 5 gets
        ' no areas and ends the sequence.
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("適用", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        m_スタートページの設定 = False

        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_スタートページの設定 Then
            Return ""
        Else
            Return "スタートページの設定"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        ' Each Case reacts only to the area names listed for that slide, so a click whose area
        ' name matches no Case leaves the current slide unchanged.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ツール"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                End Select

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "インターネットオプション"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select

            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "現在のページを使用"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                End Select

            ' Both buttons lead to the same end state; 適用 only inserts slide 4 before the final
            ' OK.
            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "適用"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                    Case "OK"
                        Me.ステージ.スライドc.SetCurrentスライド(5)
                        Me.ステージ.Show()
                        m_スタートページの設定 = True
                End Select

            Case 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "OK"
                        Me.ステージ.スライドc.SetCurrentスライド(5)
                        Me.ステージ.Show()
                        m_スタートページの設定 = True
                End Select

        End Select
    End Sub

End Class
End Namespace
