' Simulates emptying a mail trash folder over five slides. Clicks on named areas lead from slide 0
' to a confirmation on slide 3. Only はい there moves to slide 4 and sets the done flag, which makes
' 判定 return an empty string instead of the task name. 初期設定 builds the slides, areas and starting
' slide. The click handler selects on the current slide ID and then on the name of the clicked
' area.
Namespace Windows7

Public Class メールのごみ箱を空にする
    Dim m_メールのごみ箱を空にする As Boolean


    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Windows7.メールのごみ箱を空にする"
        '判定のために引き渡すべき変数が何であるのか
        Me.m_ArgmentsPattern判定 = ""
        'Setupのために引き渡すべき変数が何であるのか
        Me.m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("ごみ箱", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("ごみ箱を空にする", エリア.エリアState.オフ))
        ' Slide 1 holds both areas, and which one is hit decides between the direct path and the
        ' right-click path.
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("ごみ箱", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("ごみ箱を空にする", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("はい", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("いいえ", エリア.エリアState.オフ))

        Me.m_メールのごみ箱を空にする = False
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub


    '引数として取り込む変数にはコメントが必須である。
    Public Overrides Sub Setup(Argments As String)
        '2006-11-05 引数として取り込む変数にはコメントが必須である。

    End Sub

    Public Overrides Function 判定(Argments As String) As String
        '2006-11-05 引数として取り込む変数にはコメントが必須である。

        If m_メールのごみ箱を空にする = True Then
            Return ""
        Else
            Return "メールのごみ箱を空にする"
        End If


    End Function


    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        'クリックされたエリアを取得する

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID

            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ごみ箱"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                End Select

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' On slide 1 this area leads straight to the confirmation on slide 3, skipping
                    ' slide 2.
                    Case "ごみ箱を空にする"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()

                    Case "ごみ箱"
                        ' Only a right-button press on ごみ箱 opens slide 2; a left press on it does
                        ' nothing.
                        If e.Button = System.Windows.Forms.MouseButtons.Right Then
                            Me.ステージ.スライドc.SetCurrentスライド(2)
                            Me.ステージ.Show()
                        End If



                End Select

            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ごみ箱を空にする"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                End Select

            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "はい"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                        m_メールのごみ箱を空にする = True
                    ' いいえ goes to slide 2 rather than back to slide 1, so the next step is
                    ' ごみ箱を空にする to slide 3 again. The flag is not touched.
                    Case "いいえ"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select
        End Select
    End Sub

End Class
End Namespace
