' Simulates a PowerPoint 2007 print dialog on six slides and grades the result. 初期設定 builds the
' slides and their areas, and Setup places the four dialog controls relative to a given copy-count
' position. The mouse handlers drive the flow: clicking Officeボタン opens slide 1, hovering over 印刷
' switches to slide 2, and clicking there opens the dialog on slide 3. OK ends on slide 5 with
' m_印刷 set. While the dialog is open, choosing 配布資料 swaps to slide 4 and shows ctrlページスライド数. 判定
' compares m_印刷 and the control values with the expected arguments.
Namespace PowerPoint2007
Partial Public Class 印刷
#Region "定数/変数定義"

    ''' <summary>
    ''' True only after OK on slide 3 or 4; キャンセル returns to slide 0 without setting it.
    ''' </summary>
    Private m_印刷 As Boolean

#End Region

#Region "継承関数"
    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "PowerPoint2007.印刷"
        ' The argument order sets the argc indexes 判定 reads: 0 is the copy count, 1 the print
        ' target, 2 the slides per page, and 3 the color mode.
        Me.m_ArgmentsPattern判定 = "Optional 部数 As Integer=1, Optional 印刷対象 As String=スライド, Optional ページスライド数 As Integer=6, Optional カラー As String=グレースケール"
        ' The defaults 742 and 274 are the base position from which Setup offsets the other three
        ' controls.
        Me.m_ArgmentsPatternSetup = "Optional ctrl部数X As Integer=742, Optional ctrl部数Y As Integer=274"


        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))
        ' Slide 5 gets no areas, and MouseDown has no case for it, so it is the final slide.
        Me.ステージ.スライドc.Add(New スライド(5))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("Officeボタン", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("印刷", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("印刷", エリア.エリアState.オフ))
        ' Slides 3 and 4 share the OK and キャンセル areas, which lets MouseDown handle both slides in
        ' one case.
        Me.ステージ.スライドc(3).エリアc.Add(New String() {"OK", "キャンセル"})
        Me.ステージ.スライドc(4).エリアc.Add(New String() {"OK", "キャンセル"})

        Me.m_印刷 = False

        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
        Dim argc As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPatternSetup)


        Dim ctrl部数X As Integer = CInt(argc(0))
        Dim ctrl部数Y As Integer = CInt(argc(1))

        ' With the defaults 742,274, the controls land at 印刷対象 (213,385), カラー (213,423) and
        ' ページスライド数 (507,387).
        ctrl部数.Location = New Point(ctrl部数X, ctrl部数Y)
        ctrl印刷対象.Location = New Point(ctrl部数X - 529, ctrl部数Y + 111)
        ctrlカラー.Location = New Point(ctrl部数X - 529, ctrl部数Y + 149)
        ctrlページスライド数.Location = New Point(ctrl部数X - 235, ctrl部数Y + 113)

        ' The offsets are applied in unscaled coordinates first; each control's location and size
        ' are then passed to Dalrorio.App倍率変換 separately.
        Dalrorio.App倍率変換(ctrl部数.Location, ctrl部数.Size)
        Dalrorio.App倍率変換(ctrl印刷対象.Location, ctrl印刷対象.Size)
        Dalrorio.App倍率変換(ctrlカラー.Location, ctrlカラー.Size)
        Dalrorio.App倍率変換(ctrlページスライド数.Location, ctrlページスライド数.Size)

    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim argc As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)

        ' The three text checks are exact string comparisons, so each expected argument must match
        ' the control's displayed text exactly.
        Return CommonCode.Get判定文字列(New CommonCode.判定文字列要素() {New CommonCode.判定文字列要素(Me.m_印刷 = True, "印刷"), _
                                                   New CommonCode.判定文字列要素(Decimal.Compare(ctrl部数.Value, Decimal.Parse(CStr(argc(0)))) = 0, "部数"), _
                                                   New CommonCode.判定文字列要素(Me.ctrl印刷対象.Text = argc(1), "印刷対象"), _
                                                   New CommonCode.判定文字列要素(Me.ctrlページスライド数.Text = argc(2), "ページスライド数"), _
                                                   New CommonCode.判定文字列要素(Me.ctrlカラー.Text = argc(3), "カラー ")})
    End Function
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "Officeボタン"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                End Select
            ' Clicks on slide 1 do nothing; MainPictureBox_MouseMove moves on to slide 2 when the
            ' pointer passes over 印刷.
            Case 1
            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "印刷"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                        ' ctrlページスライド数 stays hidden here and appears only once 配布資料 is chosen.
                        Me.ctrl部数.Visible = True
                        Me.ctrl印刷対象.Visible = True
                        Me.ctrlカラー.Visible = True
                End Select
            Case 3, 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "OK"
                        Me.ステージ.スライドc.SetCurrentスライド(5)
                        Me.ステージ.Show()
                        Me.m_印刷 = True
                        Me.ctrl部数.Visible = False
                        Me.ctrl印刷対象.Visible = False
                        Me.ctrlカラー.Visible = False
                        Me.ctrlページスライド数.Visible = False
                    ' Cancel hides all four controls and returns to slide 0 but keeps their
                    ' values, so 判定 still reads them.
                    Case "キャンセル"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        Me.ctrl部数.Visible = False
                        Me.ctrl印刷対象.Visible = False
                        Me.ctrlカラー.Visible = False
                        Me.ctrlページスライド数.Visible = False
                End Select

        End Select
    End Sub
    ''' <summary>
    ''' Unlike MouseDown, this handler does not call the base and acts only on slide 1, so moving
    ''' the pointer over any other slide changes nothing.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "印刷"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select
        End Select
    End Sub

    Private Sub ctrl印刷対象_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctrl印刷対象.SelectedIndexChanged
        ' Slides are swapped only while the dialog is open on slide 3 or 4; selection changes at
        ' other times leave the slide as it is.
        If Me.ステージ.スライドc.Currentスライド.スライドID = 3 OrElse _
           Me.ステージ.スライドc.Currentスライド.スライドID = 4 Then
            ' For example, choosing 配布資料 on slide 3 moves to slide 4, and choosing any other
            ' target on slide 4 goes back to slide 3.
            If Me.ctrl印刷対象.Text = "配布資料" Then
                Me.ステージ.スライドc.SetCurrentスライド(4)
                Me.ステージ.Show()
                Me.ctrlページスライド数.Visible = True
            Else
                Me.ステージ.スライドc.SetCurrentスライド(3)
                Me.ステージ.Show()
                Me.ctrlページスライド数.Visible = False
            End If

        End If

    End Sub

#End Region

End Class
End Namespace
