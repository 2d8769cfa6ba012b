' Simulates printing from Word 2013's File tab: slide 0 is the document, slide 1 the File view,
' and slide 2 the print view, where the copy-count control ctrl部数 is shown. Clicking 印刷 on slide 2
' records that printing happened and returns to the document. 判定 then checks two things: whether
' printing was done, and whether the copy count matches the expected count given in its argument.
Namespace Word2013
Public Class 印刷

    Inherits Simulation基準

    ''' <summary>
    ''' Set by clicking 印刷 on slide 2 and reset by 初期設定.
    ''' </summary>
    Private m_印刷 As Boolean

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "Word2013.印刷"
        ' 判定 takes one optional argument, the expected copy count, declared with a default of 1.
        m_ArgmentsPattern判定 = "Optional 部数 As Integer=1"
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))

        ステージ.スライドc(0).エリアc.Add(New エリア("ファイル", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア() {New エリア("ホーム", エリア.エリアState.オフ), New エリア("印刷", エリア.エリアState.オフ)})
        ステージ.スライドc(2).エリアc.Add(New エリア() {New エリア("ホーム", エリア.エリアState.オフ), New エリア("印刷", エリア.エリアState.オフ)})

        m_印刷 = False

        ステージ.スライドc.SetCurrentスライド(0)

    End Sub
    Public Overrides Sub Setup(Argments As String)
        ' Scales the copy-count control's position and size to the current app magnification so it
        ' lines up with the slide image.
        App倍率変換(ctrl部数.Location, ctrl部数.Size)
    End Sub

    Public Overrides Function 判定(Argments As String) As String
        Dim aList As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
        ' Both conditions are combined. For example, if the expected count is 2 and the user
        ' printed with the control showing 1, the 印刷 element passes and the 部数 element fails.
        Return Get判定文字列({New 判定文字列要素(m_印刷, "印刷"), New 判定文字列要素(ctrl部数.Value = Decimal.Parse(CStr(aList(0))), "部数")})
    End Function

    Private flag As Boolean = False
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        ' Only alternate MouseDown calls proceed: the first sets flag and continues, and the next
        ' clears it and exits.
        If flag = False Then
            flag = True
        Else
            flag = False
            Exit Sub
        End If

        Select Case ステージ.スライドc.Currentスライド.スライドID

            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ファイル"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()

                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                    Case "印刷"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                        ' The copy-count control is visible only while the print view (slide 2) is
                        ' shown, and both exits from slide 2 hide it again.
                        ctrl部数.Visible = True
                End Select
            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                        ctrl部数.Visible = False
                    Case "印刷"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                        ' The copy count is not reset here, so 判定 sees the value that was set when
                        ' 印刷 was clicked.
                        m_印刷 = True
                        ctrl部数.Visible = False

                End Select
        End Select
    End Sub

End Class
End Namespace
