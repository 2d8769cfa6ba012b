' Simulates setting the browser start page as a six-slide click-through: ツール, インターネットオプション and
' 現在のページを使用, then either 適用 or OK. The MouseDown handler advances only when the click lands on the
' expected area of the current slide and redraws with ステージ.Show. Either OK click sets a private
' flag that 判定 turns into an empty result; until then 判定 returns the task name.
Namespace WindowsVista
Public Class スタートページの設定
    Inherits Simulation基準

    ''' <summary>
    ''' Set to True only by an OK click on slide 3 or slide 4; a 適用 click alone leaves it False.
    ''' </summary>
    Private m_スタートページの設定 As Boolean

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "WindowsVista.スタートページの設定"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        'スライドの作成
        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))
        ステージ.スライドc.Add(New スライド(4))
        ステージ.スライドc.Add(New スライド(5))

        'エリアの作成
        ステージ.スライドc(0).エリアc.Add(New エリア("ツール", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("インターネットオプション", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("現在のページを使用", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("適用", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        ステージ.スライドc(4).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))

        Me.m_スタートページの設定 = False

        '初期スライドの設定
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        If Me.m_スタートページの設定 Then
            Return ""
        Else
            Return "スタートページの設定"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                ' エリア判定 maps the click coordinates to an area whose Name selects the transition;
                ' any other name falls to Case Else and leaves the slide unchanged.
                Dim エリア名 As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "ツール"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case Else
                End Select
            Case 1
                Dim エリア名 As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "インターネットオプション"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case Else
                End Select
            Case 2
                Dim エリア名 As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "現在のページを使用"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                    Case Else
                End Select
            Case 3
                Dim エリア名 As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    ' 適用 moves to slide 4 without completing the task; the learner must still
                    ' press OK there, which leads to the same end state as pressing OK on slide 3.
                    Case "適用"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                    Case "OK"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show()
                        Me.m_スタートページの設定 = True
                    Case Else
                End Select
            ' Slide 5 has no areas and no case in this Select, so after either OK click further
            ' clicks change nothing.
            Case 4
                Dim エリア名 As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "OK"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show()
                        Me.m_スタートページの設定 = True
                    Case Else
                End Select
        End Select

    End Sub

End Class
End Namespace
