' Simulates a search where the user types a keyword and may switch search provider. Setup stores
' the expected keyword pattern; typing on slide 0 moves to slide 1, clicks on "別のプロバイダー" toggle
' between slides 1 and 2, and pressing Enter with matching text finishes on slide 3 or 4. Only the
' finish from slide 2 sets the flag that 判定 checks.
Namespace Windows8
Public Class 検索プロバイダーを指定して検索
    Inherits Simulation基準
    Dim m_キーワード As String

#Region "set"
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.検索プロバイダーを指定して検索"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = "キーワード As String"

        ステージ.スライドc.Add(5)
        ステージ.スライドc(1).エリアc.Add("別のプロバイダー")
        ステージ.スライドc(2).エリアc.Add("別のプロバイダー")

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
        Dim Argmentsc As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)

        ' Argmentsc must hold at least one item; indexing an ArrayList past its end throws.
        m_キーワード = CStr(Argmentsc(0))

        App倍率変換(キーワード.Location, キーワード.Size)
    End Sub
#End Region
#Region "must"
    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim 結果 As String = ""

        If m_検索プロバイダーを指定して検索 = False Then
            結果 = "検索プロバイダーを指定して検索"
        End If

        Return 結果
    End Function
#End Region
#Region "event"
    Dim m_検索プロバイダーを指定して検索 As Boolean

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "別のプロバイダー"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                End Select
            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "別のプロバイダー"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select
        End Select
    End Sub

    Private Sub キーワード_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles キーワード.KeyDown
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
            Case 1
                ' KeyValue 13 is the Enter key; other keys leave the slide as it is.
                If e.KeyValue = 13 Then
                    ' Like treats m_キーワード as a pattern, so wildcard characters in it accept varied
                    ' input; without any it needs an exact match.
                    If キーワード.Text Like m_キーワード Then
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()

                        キーワード.Visible = False
                    End If
                End If
            ' Same check as slide 1, but this branch, reached through the other provider, is the
            ' only one that completes the task.
            Case 2
                If e.KeyValue = 13 Then
                    If キーワード.Text Like m_キーワード Then
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()

                        キーワード.Visible = False
                        m_検索プロバイダーを指定して検索 = True

                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Any text change on slide 0, including the first keystroke, moves to slide 1; later edits do
    ''' nothing since only slide 0 is handled.
    ''' </summary>
    Private Sub キーワード_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles キーワード.TextChanged

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                ステージ.スライドc.SetCurrentスライド(1)
                ステージ.Show()
        End Select
    End Sub

#End Region
End Class
End Namespace
