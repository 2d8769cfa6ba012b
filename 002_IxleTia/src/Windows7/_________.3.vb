' Simulates a print sequence driven by clicks. Each slide's named area advances it to the next
' slide, 0 through 5. Only the 印刷 click on slide 3 sets the done flag, which makes 判定 return an
' empty string instead of the task name. 初期設定 builds the slides and areas and starts on slide 0.
' The click handler reads the current slide's ID and the name of the area under the pointer to
' pick the next slide. Slide 5 has no areas and no case, so the sequence ends there.
Namespace Windows7

Public Class ホームページの印刷
    Dim m_ホームページの印刷 As Boolean


    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Windows7.ホームページの印刷"
        '判定のために引き渡すべき変数が何であるのか
        Me.m_ArgmentsPattern判定 = ""
        'Setupのために引き渡すべき変数が何であるのか
        Me.m_ArgmentsPatternSetup = ""

        ' Slides are added in ID order, so index n in スライドc(n) is the slide with ID n that the
        ' click handler matches on.
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))
        Me.ステージ.スライドc.Add(New スライド(5))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("印刷", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("印刷プレビュー", エリア.エリアState.オフ))
        ' Slides 0, 2 and 3 all use the name 印刷, and the handler tells them apart by checking the
        ' current slide ID first.
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("印刷", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("印刷", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        Me.m_ホームページの印刷 = False
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub


    '引数として取り込む変数にはコメントが必須である。
    Public Overrides Sub Setup(Argments As String)
        '2006-11-05 引数として取り込む変数にはコメントが必須である。

    End Sub

    Public Overrides Function 判定(Argments As String) As String
        '2006-11-05 引数として取り込む変数にはコメントが必須である。

        If m_ホームページの印刷 = True Then
            Return ""
        Else
            Return "ホームページの印刷"
        End If


    End Function


    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        'クリックされたエリアを取得する

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID

            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "印刷"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                End Select

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "印刷プレビュー"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select

            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "印刷"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                End Select

            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "印刷"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                        m_ホームページの印刷 = True
                    ' キャンセル steps back to slide 2 and leaves the flag unchanged. From there, 印刷
                    ' leads to slide 3 again.
                    Case "キャンセル"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select

            Case 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(5)
                        Me.ステージ.Show()
                End Select
        End Select
    End Sub

End Class
End Namespace
