' Simulates a single click task. On slide 0, a click on the area 更新 moves to slide 1, sets the
' done flag and shows a message box. 判定 returns the task name before that flag is set and an empty
' string after. 初期設定 adds the slides before making slide 0 current.
Namespace Windows7

Public Class ホームページの更新
    Dim m_ホームページの更新 As Boolean

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Windows7.ホームページの更新"
        '判定のために引き渡すべき変数が何であるのか
        Me.m_ArgmentsPattern判定 = ""
        'Setupのために引き渡すべき変数が何であるのか
        Me.m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("更新", エリア.エリアState.オフ))


        Me.m_ホームページの更新 = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    '引数として取り込む変数にはコメントが必須である。
    Public Overrides Sub Setup(Argments As String)
        '2006-11-05 引数として取り込む変数にはコメントが必須である。

    End Sub

    Public Overrides Function 判定(Argments As String) As String
        '2006-11-05 引数として取り込む変数にはコメントが必須である。

        If m_ホームページの更新 = True Then
            Return ""
        Else
            Return "ホームページの更新"
        End If


    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        'クリックされたエリアを取得する

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID

            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "更新"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                        m_ホームページの更新 = True
                        ' The flag is set before this modal box, so it is already True while the
                        ' box waits for OK.
                        MsgBox("ホームページを更新しました", MsgBoxStyle.OkOnly)

                End Select

            ' On slide 1 any click returns to slide 0 without checking an area, and the flag stays
            ' True.
            Case 1
                Me.ステージ.スライドc.SetCurrentスライド(0)
                Me.ステージ.Show()

        End Select
    End Sub
End Class
End Namespace
