' Models printing from Excel's Office menu and checks the copy count entered. Slide 0 takes a
' click on the Office button, and slide 1 advances to slide 2 when the pointer moves over 印刷. A
' click on 印刷 opens slide 3 with the ctrl部数 control shown, and OK or キャンセル hides it again. 判定
' checks both the print flag and the control's value against the expected count.
Namespace Excel2007
Public Class 印刷
    Inherits Simulation基準

    Private m_印刷 As Boolean

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Excel2007.印刷"
        m_ArgmentsPattern判定 = "Optional 部数 As Integer=1"
        ' The 判定 pattern declares the expected copy count with a default of 1. The Setup pattern
        ' gives the count control's position, 658 and 312 by default.
        m_ArgmentsPatternSetup = "Optional ctrl部数X As Integer=658, Optional ctrl部数Y As Integer=312"

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))
        ステージ.スライドc.Add(New スライド(4))

        ステージ.スライドc(0).エリアc.Add(New エリア("Officeボタン", エリア.エリアState.オフ))

        ステージ.スライドc(1).エリアc.Add(New エリア("印刷", エリア.エリアState.オフ))

        ステージ.スライドc(2).エリアc.Add(New エリア("印刷", エリア.エリアState.オフ))

        ステージ.スライドc(3).エリアc.Add(New String() {"OK", "キャンセル"})

        m_印刷 = False

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
        Dim args As ArrayList = GetArgments(Argments, m_ArgmentsPatternSetup)

        ' args(0) and args(1) are the X and Y from the Setup pattern; the location and size are
        ' then passed to App倍率変換.
        ctrl部数.Location = New Point(args(0), args(1))
        App倍率変換(ctrl部数.Location, ctrl部数.Size)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
        判定 = ""

        If m_印刷 = False Then
            判定 &= "印刷"
        End If


        ' Checked independently of the print flag, so a wrong count is reported even after OK was
        ' clicked. For example, with the print not done and the control at 2 against an expected
        ' 1, the result is 印刷, a line break, then 部数.
        If ctrl部数.Value <> Decimal.Parse(args(0)) Then

            If 判定 <> "" Then
                判定 &= vbNewLine
            End If
            判定 &= "部数"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID

            Case 0 'ExcelのOfficeボタン

                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    Case "Officeボタン" '★ここをマウスの位置から決定
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select


            ' No click action here; this slide advances through MouseMove instead.
            Case 1 'ExcelのOfficeメニュー

            Case 2 '印刷

                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    Case "印刷" '★ここをマウスの位置から決定
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                        ctrl部数.Visible = True
                End Select

            Case 3 '部数

                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    Case "OK" '★ここをマウスの位置から決定
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                        m_印刷 = True
                        ctrl部数.Visible = False

                    ' Cancel returns to slide 0 without setting the print flag and leaves the
                    ' entered count as it is.
                    Case "キャンセル" '★ここをマウスの位置から決定
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                        ctrl部数.Visible = False
                End Select

        End Select

    End Sub


    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 1 'ExcelのOfficeメニュー
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "印刷" '★ここをマウスの位置から決定
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                End Select

        End Select
    End Sub

End Class
End Namespace
