' Simulates a four-slide click-through exercise, and 判定 reports whether it was finished by reading
' m_アクセラレータ. The user first releases the mouse on ラベル to reach slide 1. There, clicking the
' "アクセラレータ" area while the label's selected text is exactly "Windows8とは？" leads to slide 2.
' Clicking "グーグル" on slide 2 shows slide 3 and sets the flag. Misses on slide 1, and some misses
' on slide 2, return to slide 0 and reset the label.
Namespace Windows8
Public Class アクセラレータ
    Inherits IxleTia.Simulation基準

    Private m_アクセラレータ As Boolean
    ''' <summary>
    ''' Counts presses in MainPictureBox_MouseDown and cycles 1, 2, then back to 0, so it only tells
    ''' odd presses from even ones.
    ''' </summary>
    Private n As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The area names added here must match the strings tested in MainPictureBox_MouseDown; slides
    ''' 0 and 3 get no areas.
    ''' </summary>
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.アクセラレータ"
        m_ArgmentsPattern判定 = "" 'Eventで使用する変数のパターン
        m_ArgmentsPatternSetup = "" 'Eventで使用する変数のパターン
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("アクセラレータ", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("グーグル", エリア.エリアState.オフ))
        m_アクセラレータ = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

        Dalrorio.App倍率変換(ラベル.Location)
    End Sub

    ''' <summary>
    ''' Returns an empty string once slide 3 was reached through "グーグル", and otherwise the exercise
    ''' name.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_アクセラレータ Then
            Return ""
        Else
            Return "アクセラレータ"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        n += 1
        ' Slide 0 ignores picture clicks and is left only through ラベル_MouseUp.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "アクセラレータ"
                        If ラベル.SelectedText = "Windows8とは？" Then
                            Me.ステージ.スライドc.SetCurrentスライド(2)
                            Me.ステージ.Show()
                            ラベル.Visible = False
                        End If
                    Case Else
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        ラベル.SelectionLength = 0
                        ラベル.Visible = True
                End Select

            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "グーグル"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                        m_アクセラレータ = True
                        ラベル.Visible = False
                    Case Else
                        ' Only odd-numbered presses go back. For example, if the press that opened
                        ' slide 2 had n = 1, the next miss has n = 2 and is ignored, and the miss
                        ' after that (n = 1 again) returns to slide 0.
                        If n = 1 Then
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                            ラベル.SelectionLength = 0
                            ラベル.Visible = True
                        End If
                End Select

        End Select
        ' Resetting after the second press keeps n within 0 to 2, so the n = 1 test above
        ' alternates.
        If n = 2 Then n = 0
    End Sub

    Protected Sub MainPictureBox_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "アクセラレータ"

                End Select
        End Select
    End Sub

    Private Sub ラベル_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ラベル.MouseUp
        Me.ステージ.スライドc.SetCurrentスライド(1)
        Me.ステージ.Show()
        ラベル.Visible = True
    End Sub

End Class
End Namespace
