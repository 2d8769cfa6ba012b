' Simulates creating a workbook from an online template as a chain of slides, each advanced by a
' press on a named area of the current slide. Setup supplies a keyword pattern that the キーワード box
' must match before slide 2 moves on to slide 3. The match can be triggered by a click on 検索 or by
' Enter; 分類 skips the check. The ホーム area of slides 1 to 4 returns to slide 0. A double press on
' the template area of slide 4, or 作成 on slide 5, reaches slide 6 and sets the flag that 判定
' reports as done.
Namespace Excel2013
Public Class オンラインテンプレート
    Inherits IxleTia.Simulation基準

    ''' <summary>
    ''' Pattern for the Like operator, taken from Setup; for example "cal*" accepts "calendar" but
    ''' not "cal" preceded by other text.
    ''' </summary>
    Private m_キーワード As String

    Private m_オンラインテンプレート As Boolean

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Excel2013.オンラインテンプレート"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = "キーワード As String"

        ' Slides 0 to 6 are created; slide 6 gets no area because it ends the sequence.
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))
        Me.ステージ.スライドc.Add(New スライド(5))
        Me.ステージ.スライドc.Add(New スライド(6))

        Me.ステージ.スライドc(0).エリアc.Add("ファイル")
        ' Passing an array adds several named areas to one slide at once.
        Me.ステージ.スライドc(1).エリアc.Add(New String() {"ホーム", "新規"})
        Me.ステージ.スライドc(2).エリアc.Add(New String() {"ホーム", "検索", "分類"})
        Me.ステージ.スライドc(3).エリアc.Add(New String() {"ホーム", "カテゴリ"})
        Me.ステージ.スライドc(4).エリアc.Add(New String() {"ホーム", "テンプレート"})
        Me.ステージ.スライドc(5).エリアc.Add(New String() {"作成"})

        m_オンラインテンプレート = False

        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub


    Public Overrides Sub Setup(ByVal Argments As String)
        ' Arguments are parsed against m_ArgmentsPatternSetup, so the first item is the keyword
        ' pattern.
        Dim InArg As ArrayList = GetArgments(Argments, m_ArgmentsPatternSetup)

        m_キーワード = CType(InArg(0), String)

        App倍率変換(キーワード.Location, キーワード.Size)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_オンラインテンプレート Then
            Return ""
        Else
            Return "オンラインテンプレート"
        End If
    End Function

    ''' <summary>
    ''' Flips on every MouseDown call, so the handler acts on the first, third, fifth and later
    ''' odd-numbered calls and returns on the calls between them.
    ''' </summary>
    Dim flag As Boolean = False

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        If Not flag Then
            flag = True
        Else
            flag = False
            Exit Sub
        End If

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ファイル"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                End Select
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case "新規"
                        ' The keyword box is shown only while slide 2 is current; each route off
                        ' slide 2 below hides it again.
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()

                        キーワード.Visible = True
                End Select
            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        キーワード.Visible = False
                    Case "検索"
                        ' The typed text is matched against the Setup pattern; with no match the
                        ' slide stays and the box stays visible for another try.
                        If キーワード.Text Like m_キーワード Then
                            Me.ステージ.スライドc.SetCurrentスライド(3)
                            Me.ステージ.Show()
                            キーワード.Visible = False
                        End If
                    Case "分類"
                        ' Moves on to slide 3 without checking the keyword.
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                        キーワード.Visible = False
                End Select
            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case "カテゴリ"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                End Select
            Case 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case "テンプレート"
                        ' The first press of a double click has Clicks 1 and opens slide 5; the
                        ' second press is then handled under Case 5.
                        If e.Clicks = 2 Then
                            Me.ステージ.スライドc.SetCurrentスライド(6)
                            Me.ステージ.Show()
                            m_オンラインテンプレート = True
                        Else
                            Me.ステージ.スライドc.SetCurrentスライド(5)
                            Me.ステージ.Show()
                        End If
                End Select
            Case 5
                ' The second press of a double-click on the template area of slide 4 arrives here,
                ' because the first press has already opened slide 5.
                If e.Clicks = 2 AndAlso Me.ステージ.スライドc.Item(4).エリア判定(e.X, e.Y).Name = "テンプレート" Then
                    Me.ステージ.スライドc.SetCurrentスライド(6)
                    Me.ステージ.Show()
                    m_オンラインテンプレート = True
                    ' Leaving here keeps the same press from also being tested against the 作成
                    ' area.
                    Exit Sub
                End If
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "作成"
                        Me.ステージ.スライドc.SetCurrentスライド(6)
                        Me.ステージ.Show()
                        m_オンラインテンプレート = True
                End Select
        End Select
    End Sub

    Private Sub キーワード_Enter(sender As Object, e As System.EventArgs) Handles キーワード.Enter
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            ' Entering the box on slide 2 clears any earlier text before the user types a keyword.
            Case 2
                キーワード.Text = ""
        End Select
    End Sub

    Private Sub キーワード_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles キーワード.KeyDown
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
            Case 2
                ' Enter (key value 13) on slide 2 runs the same keyword check as a press on the 検索
                ' area.
                If e.KeyValue = 13 Then
                    If キーワード.Text Like m_キーワード Then
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                        キーワード.Visible = False
                    End If
                End If
        End Select
    End Sub

    Private Sub キーワード_TextChanged(sender As Object, e As System.EventArgs) Handles キーワード.TextChanged

    End Sub
End Class
End Namespace
