' Simulates a two-slide toggle: a click on the area 並べ替え switches between slide 0 and slide 1 and
' sets the done flag. 初期設定 builds both slides and clears the flag, the click handler switches
' slides, and 判定 returns the task name until the flag is set and an empty string after that.
Namespace Windows7

Public Class メールの並べ替え
    Dim m_メールの並べ替え As Boolean
    ''' <summary>
    ''' Counts mouse-downs. Only the press that brings it to 1 acts, and it is reset once it reaches
    ''' 2.
    ''' </summary>
    Dim counter As Integer

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Windows7.メールの並べ替え"
        '判定のために引き渡すべき変数が何であるのか
        Me.m_ArgmentsPattern判定 = ""
        'Setupのために引き渡すべき変数が何であるのか
        Me.m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("並べ替え", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("並べ替え", エリア.エリアState.オフ))

        Me.m_メールの並べ替え = False
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub


    '引数として取り込む変数にはコメントが必須である。
    Public Overrides Sub Setup(Argments As String)
        '2006-11-05 引数として取り込む変数にはコメントが必須である。

    End Sub

    Public Overrides Function 判定(Argments As String) As String
        '2006-11-05 引数として取り込む変数にはコメントが必須である。

        If m_メールの並べ替え = True Then
            Return ""
        Else
            Return "メールの並べ替え"
        End If


    End Function


    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        'クリックされたエリアを取得する
        counter += 1
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID

            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "並べ替え"
                        If counter = 1 Then
                            Me.ステージ.スライドc.SetCurrentスライド(1)
                            Me.ステージ.Show()
                            m_メールの並べ替え = True
                        End If
                End Select

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "並べ替え"
                        If counter = 1 Then
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                            m_メールの並べ替え = True
                        End If
                End Select

        End Select

        If counter = 2 Then
            counter = 0
        End If
    End Sub

End Class
End Namespace
