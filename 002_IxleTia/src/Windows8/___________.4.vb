' Simulates adding a search provider as a chain of click steps: each of slides 0 to 3 has one area
' that advances to the next slide, and slide 4 offers OK and キャンセル. OK moves to slide 5 and sets
' the completion flag that 判定 reports, while キャンセル goes back to slide 3 so the provider can be
' chosen again. Slide 5 has no areas, so after OK further clicks change nothing.
Namespace Windows8
Public Class 検索プロバイダーの追加
    Inherits Simulation基準

    Dim m_検索プロバイダーの追加 As Boolean

#Region "set"
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.検索プロバイダーの追加"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(6)

        ステージ.スライドc(0).エリアc.Add(New エリア("表示", エリア.エリアState.オフ))

        ステージ.スライドc(1).エリアc.Add(New エリア("追加", エリア.エリアState.オフ))

        ステージ.スライドc(2).エリアc.Add(New エリア("プロバイダ", エリア.エリアState.オフ))

        ステージ.スライドc(3).エリアc.Add(New エリア("プロバイダの追加", エリア.エリアState.オフ))

        ステージ.スライドc(4).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        ステージ.スライドc(4).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))

        m_検索プロバイダーの追加 = False

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub
#End Region
#Region "must"
    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim 結果 As String

        If m_検索プロバイダーの追加 Then
            結果 = ""
        Else
            結果 = "検索プロバイダーの追加"
        End If

        Return 結果
    End Function
#End Region
#Region "event"
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        ' Each case tests only the areas of its own slide; a hit name not listed leaves the
        ' current slide as it is.
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "表示"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "追加"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                End Select
            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "プロバイダ"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                End Select
            Case 3
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "プロバイダの追加"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                End Select
            Case 4
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "OK"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show()

                        m_検索プロバイダーの追加 = True
                    ' Cancel leaves the flag untouched and returns to slide 3, so the provider
                    ' must be chosen again before OK can complete the task.
                    Case "キャンセル"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                End Select
        End Select
    End Sub
#End Region
End Class
End Namespace
