' Runs a three-slide click-through. タブ操作 on slide 0 opens slide 1. 垂直タブバーオン there shows slide 2
' and sets the flag. 判定 reports the task name until that happens. Mouse-downs are acted on only on
' alternate calls.
Namespace Windows11
Public Class 垂直タブバーの表示
    Inherits Simulation基準

    Private m_垂直タブバーの表示 As Boolean
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows11.垂直タブバーの表示"

        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(3)

        ステージ.スライドc(0).エリアc.Add("タブ操作")
        ステージ.スライドc(1).エリアc.Add("垂直タブバーオン")

        m_垂直タブバーの表示 = False

        '初期スライド設定
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
        ' Parses the arguments against the empty Setup pattern; the result is not used.
        Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPatternSetup)
        Return
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String

        Dim 出力 As String = ""
        If m_垂直タブバーの表示 = False Then
            出力 = "垂直タブバーの表示"
        End If

        Return 出力
    End Function
    ''' <summary>
    ''' Flips on each mouse-down. A call is handled only when it finds the flag False, so every
    ''' second call returns early after the base handler.
    ''' </summary>
    Private flag As Boolean
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        If flag Then
            flag = False
            Exit Sub
        Else
            flag = True
        End If
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case area.Name
                    Case "タブ操作"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select
            Case 1
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case area.Name
                    Case "垂直タブバーオン"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                        ' Slide 2 has no case, so this flag stays True for the rest of the run.
                        m_垂直タブバーの表示 = True
                End Select
        End Select
    End Sub
End Class
End Namespace
