' Simulates adding a new tab with one click on slide 0 and reports whether it was done. MouseDown
' hit-tests the click against the current slide's areas, and 判定 returns "" once the flag is set,
' otherwise the task name.
Namespace Windows11
Public Class 新しいタブを追加
    Inherits Simulation基準

    Private m_新しいタブを追加 As Boolean

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows11.新しいタブを追加"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""
        ステージ.スライドc.Add(2)
        ステージ.スライドc(0).エリアc.Add("新しいタブ")
        m_新しいタブを追加 = False
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_新しいタブを追加 Then
            Return ""
        Else
            Return "新しいタブを追加"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        Call MyBase.MainPictureBox_MouseDown(sender, e)
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "新しいタブ"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                        m_新しいタブを追加 = True
                End Select
            ' Slide 1 is the end state and has no areas, so later clicks are ignored.
            Case 1
        End Select
    End Sub
End Class
End Namespace
