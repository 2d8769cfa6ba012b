' Checks that the user enters two keywords separated by one space in txtキーワード and then either
' clicks the 検索 area or presses Enter. Setup must run after 初期設定: it parses the two keywords and
' the box geometry from Argments and passes the geometry to Dalrorio.App倍率変換. Both triggers apply
' the same test, and on success they hide the box, show slide 1 and set m_キーワードの絞り込み for 判定. On
' slide 1, 戻る empties and shows the box and returns to slide 0.
Namespace WindowsVista
Public Class キーワードの絞り込み
    Private m_キーワードの絞り込み As Boolean

    Private m_キーワード1 As String
    Private m_キーワード2 As String

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "WindowsVista.キーワードの絞り込み"
        Me.m_ArgmentsPattern判定 = ""
        ' When X, Y, W and H are omitted, the box sits at 203,305 with size 279 by 12. Setup reads
        ' the parsed values by position in this order.
        Me.m_ArgmentsPatternSetup = "キーワード1 As String, キーワード2 As String, Optional X As Integer = 203, Optional Y As Integer = 305, Optional W As Integer = 279, Optional H As Integer = 12"

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("検索", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("戻る", エリア.エリアState.オフ))

        Me.m_キーワードの絞り込み = False

        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
        Dim 値 As System.Collections.ArrayList
        値 = (CommonCode.GetArgments(Argments, Me.m_ArgmentsPatternSetup))

        Me.m_キーワード1 = CStr(値.Item(0))
        Me.m_キーワード2 = CStr(値.Item(1))
        Me.txtキーワード.Location = New System.Drawing.Point(CInt(値.Item(2)), CInt(値.Item(3)))
        Me.txtキーワード.Size = New System.Drawing.Size(CInt(値.Item(4)), CInt(値.Item(5)))

        ' The box text is left as it is here, so it starts with whatever it already held.
        Dalrorio.App倍率変換(Me.txtキーワード.Location, Me.txtキーワード.Size)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        If Me.m_キーワードの絞り込み = True Then
            Return ""
        End If

        Return "キーワードの絞り込み"
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "検索"
                        If (Me.txtキーワード.Text = Me.m_キーワード1 + "　" + Me.m_キーワード2) OrElse Me.txtキーワード.Text = (Me.m_キーワード1 + " " + Me.m_キーワード2) Then
                            Me.txtキーワード.Visible = False
                            Me.ステージ.スライドc.SetCurrentスライド(1)
                            Me.ステージ.Show()
                            Me.m_キーワードの絞り込み = True
                        End If
                End Select
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "戻る"
                        ' The text is emptied rather than restored, so both keywords must be typed
                        ' again; m_キーワードの絞り込み stays True.
                        Me.txtキーワード.Text = ""
                        Me.txtキーワード.Visible = True
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case Else
                End Select
        End Select
    End Sub

    Private Sub txtキーワード_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtキーワード.KeyDown
        If e.KeyValue = 13 Then
            ' This is the same test as the 検索 click, so editing one copy without the other would
            ' make the two triggers accept different input.
            If (Me.txtキーワード.Text = Me.m_キーワード1 + "　" + Me.m_キーワード2) OrElse Me.txtキーワード.Text = (Me.m_キーワード1 + " " + Me.m_キーワード2) Then
                Me.txtキーワード.Visible = False
                Me.ステージ.スライドc.SetCurrentスライド(1)
                Me.ステージ.Show()
                Me.m_キーワードの絞り込み = True
            End If
        End If
    End Sub

End Class
End Namespace
