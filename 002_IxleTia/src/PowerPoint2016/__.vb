' Simulates a print workflow as a five-slide click-through in which each press on the main picture
' box is hit-tested against named areas on the current slide and moves to another slide. 初期設定
' builds the slides and areas, clears both progress flags and starts on slide 0. The mouse handler
' sets m_印刷 when an area named 印刷 is used on slide 2 or 4, and sets m_設定 when slide 4 is reached
' through slide 3. It also shows ctrl部数 only on the slides that edit it. 判定 later compares both
' flags and ctrl部数 against the expected arguments.
Namespace PowerPoint2016
Public Class 印刷
    Inherits Simulation基準

    Private m_印刷 As Boolean
    Private m_設定 As Boolean

    Sub New()
        ' この呼び出しはデザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "PowerPoint2016.印刷"
        ' 判定 reads two arguments: args(0) is the expected copy count, declared with a default of
        ' 1, and args(1) is the expected state of m_設定.
        m_ArgmentsPattern判定 = "Optional 部数 As Integer=1, Optional 設定 As Boolean"
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))
        ステージ.スライドc.Add(New スライド(4))

        ステージ.スライドc.Item(0).エリアc.Add(New エリア("ファイル", エリア.エリアState.オフ))
        ステージ.スライドc.Item(1).エリアc.Add(New エリア() {New エリア("ホーム", エリア.エリアState.オフ), New エリア("印刷", エリア.エリアState.オフ)})
        ステージ.スライドc.Item(2).エリアc.Add(New エリア() {New エリア("ホーム", エリア.エリアState.オフ), New エリア("印刷", エリア.エリアState.オフ), New エリア("設定", エリア.エリアState.オフ)})
        ステージ.スライドc.Item(3).エリアc.Add(New エリア("設定", エリア.エリアState.オフ))
        ステージ.スライドc.Item(4).エリアc.Add(New エリア() {New エリア("ホーム", エリア.エリアState.オフ), New エリア("印刷", エリア.エリアState.オフ)})

        ' Both flags start False, so 判定 reports only what the user does after this point.
        m_印刷 = False
        m_設定 = False

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub


    ''' <summary>
    ''' ctrl部数 is the only control registered for automatic position and size adjustment.
    ''' </summary>
    Private Sub アプリの検索_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        位置とサイズを自動調整するコントロール = New Control() {ctrl部数}
    End Sub

    ''' <summary>
    ''' Nothing is done here, because the Setup argument pattern is empty.
    ''' </summary>
    Public Overrides Sub Setup(Argments As String)
    End Sub

    Public Overrides Function 判定(Argments As String) As String
        ' The arguments are parsed with the 判定 pattern set in 初期設定, so args(0) and args(1) follow
        ' its order.
        Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

        ' Each element pairs a pass/fail comparison with a label: whether printing happened,
        ' whether the copy count in ctrl部数 equals args(0), and whether m_設定 equals args(1).
        Return CommonCode.Get判定文字列(New CommonCode.判定文字列要素() {New CommonCode.判定文字列要素(m_印刷, "印刷"),
                                                               New CommonCode.判定文字列要素(ctrl部数.Value = Decimal.Parse(args(0)), "部数"),
                                                               New CommonCode.判定文字列要素(m_設定 = args(1), "設定")})

    End Function

    ''' <summary>
    ''' flag makes presses alternate between handled and ignored: the first press sets it and
    ''' navigates, the second clears it and exits, the third is handled again.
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
                        ' The copy-count control appears on slide 2, and every exit from slide 2
                        ' hides it again.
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
                        ' Printing counts as done only when the 印刷 area is used from slide 2 or
                        ' slide 4, and both routes then return to slide 0.
                        m_印刷 = True
                        ctrl部数.Visible = False
                    Case "設定"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                        ctrl部数.Visible = False
                End Select

            Case 3
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "設定"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                        ' m_設定 can only become True through this step from slide 3 to slide 4;
                        ' slide 4 also shows ctrl部数, so the count can still be changed before
                        ' printing.
                        m_設定 = True
                        ctrl部数.Visible = True
                End Select

            Case 4
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                        ctrl部数.Visible = False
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
