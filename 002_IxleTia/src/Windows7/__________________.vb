' Simulates hiding a mail preview window through five slides. Clicks on 表示, レイアウト and プレビューウィンドウ
' move through slides 0 to 3, and OK or 適用 on slide 3 moves to slide 4 and sets the done flag that
' 判定 checks. Until the flag is set, 判定 returns the task name, and afterwards an empty string.
' Argments is not read.
Namespace Windows7

Public Class メールのプレビューウィンドウの非表示
    Dim m_メールのプレビューウィンドウの非表示 As Boolean


    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Windows7.メールのプレビューウィンドウの非表示"
        '判定のために引き渡すべき変数が何であるのか
        Me.m_ArgmentsPattern判定 = ""
        'Setupのために引き渡すべき変数が何であるのか
        Me.m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        ' Slide 4 has no areas and no case in the handler, so it is the end state.
        Me.ステージ.スライドc.Add(New スライド(4))


        ' Areas here are added by name through other Add overloads: one string per slide, and a
        ' string array for the three buttons on slide 3. The handler matches on these same names.
        Me.ステージ.スライドc(0).エリアc.Add("表示")
        Me.ステージ.スライドc(1).エリアc.Add("レイアウト")
        Me.ステージ.スライドc(2).エリアc.Add("プレビューウィンドウ")
        Me.ステージ.スライドc(3).エリアc.Add(New String() {"OK", "キャンセル", "適用"})


        Me.m_メールのプレビューウィンドウの非表示 = False
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub


    '引数として取り込む変数にはコメントが必須である。
    Public Overrides Sub Setup(Argments As String)
        '2006-11-05 引数として取り込む変数にはコメントが必須である。

    End Sub

    Public Overrides Function 判定(Argments As String) As String
        '2006-11-05 引数として取り込む変数にはコメントが必須である。

        If m_メールのプレビューウィンドウの非表示 = True Then
            Return ""
        Else
            Return "メールのプレビューウィンドウの非表示"
        End If


    End Function


    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        'クリックされたエリアを取得する

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID

            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "表示"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                End Select

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "レイアウト"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select

            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "プレビューウィンドウ"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                End Select

            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "OK"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                        m_メールのプレビューウィンドウの非表示 = True
                    ' キャンセル returns to slide 0, not slide 2, so the whole chain must be clicked
                    ' again. The flag is not changed.
                    Case "キャンセル"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    ' Both OK and 適用 finish the task the same way.
                    Case "適用"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                        m_メールのプレビューウィンドウの非表示 = True
                End Select

        End Select
    End Sub

End Class
End Namespace
