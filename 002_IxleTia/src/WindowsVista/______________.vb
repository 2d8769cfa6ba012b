' Simulates uninstalling a program through seven slides: スタート, コントロールパネル, プログラムのアンインストール and
' プログラム, then アンインストールと変更 and 閉じる. Each click advances one slide only when it hits the area
' expected on the current slide; other clicks are ignored. The task counts as done at the
' アンインストールと変更 click on slide 4, which sets a private flag, and 判定 returns an empty string from
' then on.
Namespace WindowsVista
Public Class プログラムのアンインストール
    Inherits Simulation基準

    Private m_プログラムのアンインストール As Boolean

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "WindowsVista.プログラムのアンインストール"
        Me.m_ArgmentsPattern判定 = ""
        ' Only the 判定 and Setup patterns are set here, both empty, because neither method reads
        ' its argument.
        Me.m_ArgmentsPatternSetup = ""

        'スライドの作成
        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))
        ステージ.スライドc.Add(New スライド(4))
        ステージ.スライドc.Add(New スライド(5))
        ステージ.スライドc.Add(New スライド(6))

        'エリアの作成
        ステージ.スライドc(0).エリアc.Add(New エリア("スタート", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("コントロールパネル", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("プログラムのアンインストール", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("プログラム", エリア.エリアState.オフ))
        ステージ.スライドc(4).エリアc.Add(New エリア("アンインストールと変更", エリア.エリアState.オフ))
        ステージ.スライドc(5).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        ' Cleared only here; once set by the slide-4 click, nothing in this class sets it back to
        ' False.
        Me.m_プログラムのアンインストール = False

        '初期スライドの設定
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        If Me.m_プログラムのアンインストール Then
            Return ""
        Else
            Return "プログラムのアンインストール"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                ' The area name under the click picks the transition; slide 6 has no area and no
                ' case, so it is the end state.
                Dim エリア名 As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "スタート"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case Else
                End Select
            Case 1
                Dim エリア名 As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "コントロールパネル"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case Else
                End Select
            Case 2
                Dim エリア名 As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "プログラムのアンインストール"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                    Case Else
                End Select
            Case 3
                Dim エリア名 As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "プログラム"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                    Case Else
                End Select
            Case 4
                Dim エリア名 As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "アンインストールと変更"
                        ' MsgBox is modal, so the slide change and the completion flag wait until
                        ' the learner dismisses the message.
                        MsgBox("画面の指示に従ってプログラムをアンインストールします。")
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show()
                        ' Because the flag is set here rather than on 閉じる, 判定 already reports
                        ' success while slide 5 is still showing.
                        Me.m_プログラムのアンインストール = True
                    Case Else
                End Select
            Case 5
                Dim エリア名 As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    ' 閉じる only moves on to slide 6 and has no effect on the result of 判定.
                    Case "閉じる"
                        ステージ.スライドc.SetCurrentスライド(6)
                        ステージ.Show()
                    Case Else
                End Select
        End Select


    End Sub

End Class
End Namespace
