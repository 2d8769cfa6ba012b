Namespace Windows8
Public Class スタートページの設定
    Inherits Simulation基準
    'このシミュレーション特有の変数はここに追記

#Region "Simulation基準 Override Function and Sub Function()"
    ''' <summary>
    ''' Completion flag read by 判定. Only an OK click on slide 3 or slide 4 sets it, and 初期設定 resets
    ''' it to False.
    ''' </summary>
    Private m_スタートページの設定 As Boolean
#End Region
#Region "Initialize Form"
    ''' <summary>
    ''' No scrolling panel is built here. MainPictureBox is left as initialised.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

#Region "ステージ初期化 and Argmentsパターンの設定 and ステージ情報の配列を初期化 and 初期状態にする１"
    ''' <summary>
    ''' The area names registered here must match the Case strings in MainPictureBox_MouseDown
    ''' exactly, because clicks are dispatched by name. Slide 3 holds two areas (適用 and OK), and
    ''' every other slide holds one.
    ''' </summary>
    Protected Overrides Sub 初期設定()

        ' The ID takes the form namespace.class name, and both Argments patterns are left empty.
        m_Simulation基準ID = "Windows8.スタートページの設定"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        'ステージ情報の配列を初期化
        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))
        ステージ.スライドc.Add(New スライド(4))
        ステージ.スライドc(0).エリアc.Add(New エリア("ツール", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("インターネットオプション", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("現在のページを使用", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("適用", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        ステージ.スライドc(4).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))

        '初期状態にする１
        m_スタートページの設定 = False
        ステージ.スライドc.SetCurrentスライド(0)

    End Sub
#End Region

    Public Overrides Sub Setup(ByVal Argments As String)
        '初期状態にする２
    End Sub

    ''' <summary>
    ''' The result depends only on the flag, and Argments is not read.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        ' Returns empty once OK was pressed, otherwise the exercise name.
        If m_スタートページの設定 Then
            Return ""
        Else
            Return "スタートページの設定"
        End If
    End Function

#Region "Controlのイベント"
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        ' Each slide accepts one step forward. A full run is 0 ツール, then 1 インターネットオプション, then 2
        ' 現在のページを使用, then 3, then either OK back to 0, or 適用 to 4 followed by OK back to 0.
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ツール"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    ' A click on no listed area falls through the empty Case Else, leaving the
                    ' current slide unchanged so the step can be retried.
                    Case Else
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "インターネットオプション"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case Else
                End Select
            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "現在のページを使用"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                    Case Else
                End Select
            Case 3
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' Apply alone does not finish. Only an OK on slide 3 or slide 4 sets the flag,
                    ' and both return to slide 0.
                    Case "適用"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                    Case "OK"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                        ' This is set after ステージ.Show(). It stays true on later rounds until 初期設定
                        ' runs again.
                        m_スタートページの設定 = True
                    Case Else
                End Select
            ' Slide 4 is reached only through 適用 on slide 3, and its OK finishes the exercise in
            ' the same way as the OK on slide 3.
            Case 4
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "OK"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                        ' Setting the flag here and at the slide 3 OK keeps 判定 returning empty
                        ' whichever path was taken.
                        m_スタートページの設定 = True
                    Case Else
                End Select
        End Select
    End Sub
#End Region

End Class
End Namespace
