' Simulates a click sequence across three slides, where the named area under each processed
' MouseDown decides the next slide, and at the end reports whether the sequence was finished and
' whether ctrl部数 holds the expected value. 初期設定 builds the slides and areas and starts on slide 0.
' The MouseDown handler moves between slides, shows or hides ctrl部数 and sets m_印刷. 判定 reads m_印刷
' and ctrl部数 after the run.
Namespace Excel2016
Partial Public Class 印刷
    Inherits Simulation基準

    '引数に関するメンバ変数
#Region "引数に関するメンバ変数"
    ''' <summary>
    ''' Set to True only by a click on "印刷" while slide 2 is current, and reset to False only in
    ''' 初期設定.
    ''' </summary>
    Private m_印刷 As Boolean
#End Region

#Region "初期設定"
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Excel2016.印刷"
        ' The pattern declares 部数 with a default of 1, and 判定 parses its Argments with this same
        ' pattern.
        m_ArgmentsPattern判定 = "Optional 部数 As Integer=1"
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))

        ステージ.スライドc(0).エリアc.Add(New エリア("ファイル", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア() {New エリア("ホーム", エリア.エリアState.オフ),
                                                        New エリア("印刷", エリア.エリアState.オフ)})
        ステージ.スライドc(2).エリアc.Add(New エリア() {New エリア("ホーム", エリア.エリアState.オフ),
                                                        New エリア("印刷", エリア.エリアState.オフ)})

        'Argmentsの初期状態設定
        m_印刷 = False

        'スライドの初期状態設定
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub
#End Region

#Region "コントロールの単純な移動系の処理"
    ''' <summary>
    ''' When the form loads, it places ctrl部数 in the base class's 位置とサイズを自動調整するコントロール array.
    ''' </summary>
    Private Sub アプリの検索_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        位置とサイズを自動調整するコントロール = New Control() {ctrl部数}
    End Sub
#End Region

#Region "シミュレート開始前処理 ： Setup ～ 対象ステージのShowMe()"
    ''' <summary>
    ''' There is nothing to prepare, so Argments is ignored, which matches the empty
    ''' m_ArgmentsPatternSetup.
    ''' </summary>
    Public Overrides Sub Setup(Argments As String)
    End Sub
#End Region

#Region "シミュレート終了時判定"
    Public Overrides Function 判定(Argments As String) As String
        ' pArgments(0) is the expected 部数, and Decimal.Parse throws if that text is not numeric.
        Dim pArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
        Return CommonCode.Get判定文字列(New CommonCode.判定文字列要素() {
            New CommonCode.判定文字列要素(m_印刷, "印刷"),
            New CommonCode.判定文字列要素(ctrl部数.Value = Decimal.Parse(CStr(pArgments(0))), "部数")})
    End Function
#End Region

#Region "クリック"
    ''' <summary>
    ''' Flips on every MouseDown, so the handler only goes on with events that arrive while flag is
    ''' False.
    ''' </summary>
    Dim flag As Boolean = False
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        Call MyBase.MainPictureBox_MouseDown(sender, e)

        ' The base handler above still runs for every MouseDown, including skipped ones. For
        ' example, the 1st event sets flag True and is handled, the 2nd sets it False and exits,
        ' and the 3rd is handled again.
        Select Case flag
            Case False
                flag = True
            Case True
                flag = False
                Exit Sub
        End Select

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ファイル"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case Else
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                    Case "印刷"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                        ' ctrl部数 is visible only while slide 2 is current, where 部数 is set before
                        ' the "印刷" click.
                        ctrl部数.Visible = True
                    Case Else
                End Select
            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                        ctrl部数.Visible = False
                    ' Returns to slide 0 as "ホーム" does, but also sets m_印刷 = True, which is the
                    ' only way 判定 can see a completed run.
                    Case "印刷"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                        m_印刷 = True
                        ctrl部数.Visible = False
                    Case Else
                End Select
        End Select

    End Sub
#End Region

End Class
End Namespace
