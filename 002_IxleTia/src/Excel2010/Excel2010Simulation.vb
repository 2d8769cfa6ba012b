' Simulates an Excel 2010 print task as five slides of screen images with named click areas, and
' grades what the user did. 初期設定 builds the slides and areas and clears the flags.
' MainPictureBox_MouseDown moves between slides according to the area hit, and sets m_印刷 and m_設定
' along the way. 判定 compares those flags and ctrl部数 against the expected arguments. MouseDown
' shows ctrl部数 on entering slide 2 or 4 and hides it on leaving them.
Namespace Excel2010
Partial Public Class 印刷
    Inherits Simulation基準

    ''' <summary>
    ''' Set when 印刷 is clicked on slide 2 or 4; the shown code clears it only in 初期設定.
    ''' </summary>
    Private m_印刷 As Boolean
    ''' <summary>
    ''' Set on moving from slide 3 to slide 4 through the 設定 area; 判定 compares it with the second
    ''' argument.
    ''' </summary>
    Private m_設定 As Boolean

#Region "継承関数"
    Protected Overrides Sub 初期設定()

        Me.m_Simulation基準ID = "Excel2010.印刷"
        ' The order of this pattern fixes the argc indexes 判定 reads: index 0 is the copy count and
        ' index 1 is the 設定 flag.
        Me.m_ArgmentsPattern判定 = "Optional 部数 As Integer=1, Optional 設定 As Boolean=0"
        Me.m_ArgmentsPatternSetup = ""

        ' スライドc(n) below relies on each slide's index matching the ID passed here, which is also
        ' the value MouseDown switches on.
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("ファイル", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア() {New エリア("ホーム", エリア.エリアState.オフ), New エリア("印刷", エリア.エリアState.オフ)})
        ' ホーム and 印刷 appear on slides 1, 2 and 4, but the same area name leads to a different
        ' slide depending on which slide is current.
        Me.ステージ.スライドc(2).エリアc.Add(New エリア() {New エリア("ホーム", エリア.エリアState.オフ), New エリア("印刷", エリア.エリアState.オフ), New エリア("設定", エリア.エリアState.オフ)})
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("設定", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア() {New エリア("ホーム", エリア.エリアState.オフ), New エリア("印刷", エリア.エリアState.オフ)})

        Me.m_印刷 = False
        Me.m_設定 = False

        ' Starting on slide 0 means only the ファイル area responds to the first click.
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)


        ' Argments is not parsed; only ctrl部数's location and size go to Dalrorio.App倍率変換.
        Dalrorio.App倍率変換(ctrl部数.Location, ctrl部数.Size)
    
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim argc As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)
        ' Each element pairs a pass/fail test with its label for Get判定文字列. For example, a control
        ' value of 3 passes only when argc(0) parses to 3, because Decimal.Compare returns 0 only
        ' for equal values.
        Return CommonCode.Get判定文字列(New CommonCode.判定文字列要素() {New CommonCode.判定文字列要素(Me.m_印刷 = True, "印刷"), _
                                                   New CommonCode.判定文字列要素(Decimal.Compare(ctrl部数.Value, Decimal.Parse(CStr(argc(0)))) = 0, "部数"), _
                                                   New CommonCode.判定文字列要素(Me.m_設定 = argc(1), "設定")})

    End Function
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        ' The base handler runs first, while Currentスライド is still the slide that was clicked.
        MyBase.MainPictureBox_MouseDown(sender, e)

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
                    Case "印刷"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                        Me.ctrl部数.Visible = True
                End Select
            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        Me.ctrl部数.Visible = False
                    ' Printing returns to slide 0 and sets m_印刷. The count stays in ctrl部数 after
                    ' it is hidden, so 判定 can still read it.
                    Case "印刷"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        Me.m_印刷 = True
                        Me.ctrl部数.Visible = False
                    Case "設定"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                        Me.ctrl部数.Visible = False
                End Select
            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "設定"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                        ' This is the only place m_設定 is set, so it stays True once slide 4 has
                        ' been reached, even if the user then leaves through ホーム.
                        Me.m_設定 = True
                        Me.ctrl部数.Visible = True
                End Select
            Case 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        Me.ctrl部数.Visible = False
                    Case "印刷"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        Me.m_印刷 = True
                        Me.ctrl部数.Visible = False
                End Select
        End Select
    End Sub
#End Region

End Class
End Namespace
