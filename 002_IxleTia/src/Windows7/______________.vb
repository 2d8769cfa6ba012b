' Simulates uninstalling a program as a straight chain of seven slides, where one named area on
' each slide moves slide n to n+1 when clicked. The done flag is set on slide 4 by the アンインストールと変更
' click. 判定 returns the task name before that and an empty string from then on. 初期設定 adds the
' slides before making slide 0 current. The click handler selects first on the current slide ID,
' then on the clicked area's name. Slide 6 has no areas and no case, so clicks there change
' nothing.
Namespace Windows7

Public Class プログラムのアンインストール
    Dim m_プログラムのアンインストール As Boolean


    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Windows7.プログラムのアンインストール"
        '判定のために引き渡すべき変数が何であるのか
        Me.m_ArgmentsPattern判定 = ""
        'Setupのために引き渡すべき変数が何であるのか
        Me.m_ArgmentsPatternSetup = ""

        ' Slides are added in ID order, so スライドc(n) is the slide whose スライドID the handler sees as
        ' n.
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))
        Me.ステージ.スライドc.Add(New スライド(5))
        Me.ステージ.スライドc.Add(New スライド(6))

        ' Slides 0 to 5 each get exactly one area, and a click whose area name does not match it
        ' leaves the slide unchanged.
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("スタート", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("コントロールパネル", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("プログラムのアンインストール", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("プログラム", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("アンインストールと変更", エリア.エリアState.オフ))
        Me.ステージ.スライドc(5).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        Me.m_プログラムのアンインストール = False
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub


    '引数として取り込む変数にはコメントが必須である。
    Public Overrides Sub Setup(Argments As String)
        '2006-11-05 引数として取り込む変数にはコメントが必須である。

    End Sub

    Public Overrides Function 判定(Argments As String) As String
        '2006-11-05 引数として取り込む変数にはコメントが必須である。

        If m_プログラムのアンインストール = True Then
            Return ""
        Else
            Return "プログラムのアンインストール"
        End If


    End Function


    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        'クリックされたエリアを取得する

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID

            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "スタート"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                End Select

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "コントロールパネル"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select

            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "プログラムのアンインストール"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                End Select

            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "プログラム"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                End Select

            Case 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "アンインストールと変更"
                        ' MsgBox blocks until it is dismissed, so the slide change and the flag
                        ' wait for the user to close the box.
                        MsgBox("画面の指示に従ってプログラムをアンインストールします。")
                        Me.ステージ.スライドc.SetCurrentスライド(5)
                        Me.ステージ.Show()
                        m_プログラムのアンインストール = True
                End Select

            ' Closing on slide 5 only moves to slide 6. The flag is already True from slide 4.
            Case 5
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(6)
                        Me.ステージ.Show()
                End Select
        End Select
    End Sub

End Class
End Namespace
