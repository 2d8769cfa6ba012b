' Runs a three-slide click-through exercise: a click on the area 新しいタブ on slide 0 shows slide 1,
' and a click on ホーム there shows slide 2 and sets m_タブの作成. 判定 returns an empty string once that
' flag is set and the text タブの作成 until then, so success depends only on reaching slide 2 through
' those two clicks.
Namespace Windows7
Public Class タブの作成

    ''' <summary>
    ''' Set only by the ホーム click on slide 1 and read by 判定; 初期設定 resets it to False.
    ''' </summary>
    Private m_タブの作成 As Boolean

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows7.タブの作成"

        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("新しいタブ", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("ホーム", エリア.エリアState.オフ))

        m_タブの作成 = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_タブの作成 Then
            Return ""
        Else
            Return "タブの作成"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        ' Slide 2 has no Case, so clicks after completion change nothing and the flag stays True.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "新しいタブ"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                End Select

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                        m_タブの作成 = True
                End Select

        End Select
    End Sub

End Class
End Namespace
