' Runs a three-slide print exercise. 初期設定 builds the slides and their areas, and Setup rescales
' the copies control. MouseDown moves between slides by the name of the area hit. 判定 reports
' whether printing was chosen and whether the copies control matches the expected count. The
' copies control is visible only while slide 2 is current. m_印刷 becomes True only by clicking 印刷
' on slide 2, which also returns to slide 0.
Namespace Excel2013

    Public Class 印刷
        Inherits Simulation基準

        ''' <summary>
        ''' Set to False in 初期設定 and afterwards only ever set to True, so one print click stays
        ''' recorded until 初期設定 runs again.
        ''' </summary>
        Private m_印刷 As Boolean

        Protected Overrides Sub 初期設定()
            m_Simulation基準ID = "Excel2013.印刷"
            m_ArgmentsPattern判定 = "Optional 部数 As Integer=1"
            m_ArgmentsPatternSetup = ""

            'スライドの追加
            ステージ.スライドc.Add(New スライド(0)) 'ファイル
            ステージ.スライドc.Add(New スライド(1)) 'ホーム
            ステージ.スライドc.Add(New スライド(2)) 'ホーム

            'エリアの追加
            ステージ.スライドc(0).エリアc.Add(New エリア("ファイル", エリア.エリアState.オフ))
            ステージ.スライドc(1).エリアc.Add(New エリア() {New エリア("ホーム", エリア.エリアState.オフ), New エリア("印刷", エリア.エリアState.オフ)})
            ステージ.スライドc(2).エリアc.Add(New エリア() {New エリア("ホーム", エリア.エリアState.オフ), New エリア("印刷", エリア.エリアState.オフ)})

            '各種フラグの設定
            m_印刷 = False

            '現在のスライドの設定
            ステージ.スライドc.SetCurrentスライド(0)

        End Sub

        Public Overrides Sub Setup(Argments As String)
            'コントロールの位置とサイズの変換
            Dim iPoint As Point = ctrl部数.Location
            Dim iSize As Size = ctrl部数.Size
            ' Point and Size are structures, so the conversion changes only these locals until
            ' they are assigned back to the control below.
            Dalrorio.App倍率変換(iPoint, iSize)
            ctrl部数.Size = iSize
            ctrl部数.Location = iPoint
        End Sub


        Public Overrides Function 判定(Argments As String) As String
            ' The pattern makes 部数 optional with a default of 1. For example, an argument of 3
            ' yields True for 部数 only when the control's Value is exactly 3.
            Dim iArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return CommonCode.Get判定文字列(New CommonCode.判定文字列要素() _
                                                      {New CommonCode.判定文字列要素(m_印刷, "印刷"), _
                                                      New CommonCode.判定文字列要素(ctrl部数.Value = Decimal.Parse(CStr(iArgments(0))), "部数")})
        End Function

        ''' <summary>
        ''' Toggled on every MouseDown: one call sets it and goes on, the next clears it and exits.
        ''' Only the 1st, 3rd, 5th and later odd calls reach the slide logic.
        ''' </summary>
        Dim flag As Boolean = False
        Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
            MyBase.MainPictureBox_MouseDown(sender, e)

            If flag = False Then
                flag = True
            Else
                flag = False
                Exit Sub
            End If

            ' Slides 1 and 2 share the area names ホーム and 印刷, so the slide ID decides what a click
            ' on them means.
            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 0 'ファイル
                    Dim iEリアName As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Select Case iEリアName
                        Case "ファイル"
                            ステージ.スライドc.SetCurrentスライド(1)
                            ステージ.Show()
                    End Select
                Case 1 'ホーム
                    Dim iEリアName As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Select Case iEリアName
                        Case "ホーム"
                            ステージ.スライドc.SetCurrentスライド(0)
                            ステージ.Show()
                        Case "印刷"
                            ステージ.スライドc.SetCurrentスライド(2)
                            ステージ.Show()
                            ' The copies control is shown only on entering slide 2, and both exits
                            ' from slide 2 hide it again.
                            ctrl部数.Visible = True
                    End Select
                Case 2 'ホーム
                    Dim iEリアName As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Select Case iEリアName
                        Case "ホーム"
                            ステージ.スライドc.SetCurrentスライド(0)
                            ステージ.Show()
                            ctrl部数.Visible = False
                        ' Choosing 印刷 on slide 2 records the print and returns to slide 0, leaving
                        ' the copies value as set for 判定 to compare.
                        Case "印刷"
                            ステージ.スライドc.SetCurrentスライド(0)
                            ステージ.Show()
                            m_印刷 = True
                            ctrl部数.Visible = False
                    End Select
            End Select

        End Sub

    End Class

End Namespace
