' Simulates printing from the PowerPoint 2010 ファイル menu as five slides navigated by clicking named
' areas, with the ctrl部数 control shown over the print slides. 初期設定 builds the slides and clears
' two flags. MainPictureBox_MouseDown moves between slides, sets m_印刷 when 印刷 is clicked on slide
' 2 or 4, and sets m_設定 when 設定 is clicked on slide 3. 判定 compares both flags and the control's
' value with the expected arguments.
Namespace PowerPoint2010
Public Class 印刷

    Private m_印刷 As Boolean
    ''' <summary>
    ''' Set on slide 3 by clicking 設定, which also leads to slide 4. It stays set even if 印刷 is never
    ''' clicked.
    ''' </summary>
    Private m_設定 As Boolean

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "PowerPoint2010.印刷"
        ' 判定 reads the arguments in this order: argmentsList(0) is 部数, declared with default 1,
        ' and argmentsList(1) is 設定.
        m_ArgmentsPattern判定 = "Optional 部数 As Integer=1, Optional 設定 As Boolean"
        m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))

        Me.ステージ.スライドc.Item(0).エリアc.Add(New エリア("ファイル", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(1).エリアc.Add(New エリア("ホーム", エリア.エリアState.オフ), New エリア("印刷", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(2).エリアc.Add(New エリア("ホーム", エリア.エリアState.オフ), New エリア("印刷", エリア.エリアState.オフ), New エリア("設定", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(3).エリアc.Add(New エリア("設定", エリア.エリアState.オフ))
        Me.ステージ.スライドc.Item(4).エリアc.Add(New エリア("ホーム", エリア.エリアState.オフ), New エリア("印刷", エリア.エリアState.オフ))
        Me.m_印刷 = False
        Me.m_設定 = False

        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    ''' <summary>
    ''' Argments is ignored; the only step hands the control's Location and Size to
    ''' Dalrorio.App倍率変換.
    ''' </summary>
    Public Overrides Sub Setup(ByVal Argments As String)
        Dalrorio.App倍率変換(Me.ctrl部数.Location, Me.ctrl部数.Size)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String

        ' Three checks are built: the print flag, the control's Value against 部数 parsed as
        ' Decimal, and m_設定 against 設定. For example, 部数 = 3 passes only if the control holds 3
        ' when 判定 runs, even though the control is hidden by then.
        Dim argmentsList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
        Return CommonCode.Get判定文字列(New CommonCode.判定文字列要素(Me.m_印刷, "印刷"), _
                                    New CommonCode.判定文字列要素(Me.ctrl部数.Value = (Decimal.Parse(CStr(argmentsList(0)))), ("部数")), _
                                    New CommonCode.判定文字列要素(Me.m_設定 = argmentsList(1), "設定"))

    End Function


    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case (Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name)
                    Case "ファイル"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                End Select
            Case 1
                Select Case (Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name)
                    Case "ホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case "印刷"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                        ' The control is visible only while slide 2 or 4 is current; every exit to
                        ' slide 0 or 3 hides it again.
                        Me.ctrl部数.Visible = True
                End Select
            Case 2
                Select Case (Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name)
                    Case "ホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        Me.ctrl部数.Visible = False
                    Case "印刷"
                        ' Printing returns to slide 0 rather than to an end slide, so the flow can
                        ' be walked again. The flags are not cleared by that.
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
                Select Case (Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name)
                    Case "設定"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                        Me.m_設定 = True
                        Me.ctrl部数.Visible = True
                End Select
            Case 4
                Select Case (Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name)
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
End Class
End Namespace
