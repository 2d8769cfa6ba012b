' Simulates a keyword search. The text box must hold exactly the keyword given to Setup. Then
' either pressing Enter or clicking the 検索 area on slide 0 hides the box, shows slide 1 and sets
' the flag that 判定 checks. Clicking 戻る on slide 1 empties the box and returns to slide 0 without
' clearing that flag.
Namespace Windows7
Public Class キーワードの入力

    Dim m_キーワードの入力 As Boolean
    Dim m_キーワード As String


    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows7.キーワードの入力"
        m_ArgmentsPattern判定 = ""
        ' Only the keyword is required; the pattern's defaults place the text box at 203, 305 with
        ' a size of 279 by 12.
        m_ArgmentsPatternSetup = "キーワード As String, Optional X As Integer = 203, Optional Y As Integer = 305, Optional W As Integer = 279, Optional H As Integer = 12"

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("検索", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("戻る", エリア.エリアState.オフ))

        m_キーワードの入力 = False

        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(Argments As String)

        Dim p As ArrayList = GetArgments(Argments, m_ArgmentsPatternSetup)

        ' The text box is not prefilled here, so the keyword must be typed in full.
        m_キーワード = p(0)

        ' TxtSetup
        Me.txtキーワード.Location = New Point(p(1), p(2))
        Me.txtキーワード.Size = New Size(p(3), p(4))
        App倍率変換(Me.txtキーワード.Location, Me.txtキーワード.Size)

    End Sub

    Public Overrides Function 判定(Argments As String) As String
        If m_キーワードの入力 Then
            Return ""
        Else
            Return "キーワードの入力"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "検索"
                        ' An exact string comparison: a trailing space keeps slide 0 showing and
                        ' leaves the flag False.
                        If Me.txtキーワード.Text = m_キーワード Then
                            Me.txtキーワード.Visible = False

                            Me.ステージ.スライドc.SetCurrentスライド(1)
                            Me.ステージ.Show()
                            m_キーワードの入力 = True
                        End If
                    Case Else
                End Select

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "戻る"
                        ' Clearing the box means a second search needs the keyword typed again,
                        ' while the flag set earlier stays True.
                        Me.txtキーワード.Text = ""
                        Me.txtキーワード.Visible = True
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case Else
                End Select

            Case Else
        End Select

    End Sub

    Private Sub txtキーワード_KeyDown(sender As Object, e As KeyEventArgs) Handles txtキーワード.KeyDown
        If e.KeyValue = Keys.Enter Then
            ' Same check and transition as the 検索 click, so both paths end in the same state.
            If txtキーワード.Text = Me.m_キーワード Then
                txtキーワード.Visible = False

                Me.ステージ.スライドc.SetCurrentスライド(1)
                Me.ステージ.Show()

                m_キーワードの入力 = True

            End If
        End If

    End Sub

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
End Class
End Namespace
