' Simulates starting Access from a Start menu as five slides, and counts the task done once the
' Access entry is clicked. 初期設定 builds the slides and their named areas, then returns to slide 0.
' MouseDown and MouseMove pick the next slide from the name of the area under the pointer, and
' MouseDown sets the flag that 判定 reads. The route to the goal is: click スタート, hover over
' すべてのプログラム, click Office, click Access.
Namespace Access2007
Public Class Access起動
    Inherits IxleTia.Simulation基準
    ''' <summary>
    ''' Cleared only in 初期設定 and set only by the Access click on slide 3, so going back to slide 0
    ''' through 閉じる keeps a reached goal.
    ''' </summary>
    Private m_Accessが起動された As Boolean 'アクセス起動判定変数


    Public Sub New()

        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' Areas named 対象エリア are added so the handlers can tell a click inside that area from a click
    ''' outside it; a click inside does nothing.
    ''' </summary>
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Access2007.Access起動"  'シミュレーションID
        m_ArgmentsPattern判定 = ""            'Argmentsのパターン
        m_ArgmentsPatternSetup = ""           'Argmentsのパターン

        Me.ステージ.スライドc.Add(New スライド(0))   'インスタンス変数のステージのスライドコレクションにスライドを追加。
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("スタート", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("すべてのプログラム", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("Office", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("Access", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("Excel", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("Outlook", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("PowerPoint", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("Publisher", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("Word", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))


        m_Accessが起動された = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub


    ' ***********************************************************
    ' 機能      : クラス変数などの初期設定を行う関数
    ' 返り値    : なし
    ' 機能説明  : なし
    ' 備考      : なし
    ' ***********************************************************
    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ' ***********************************************************
    ' 機能      : ゴールかどうかの判定
    ' 返り値    : ゴールなら空文字列、それ以外は課題名
    ' 機能説明  : なし
    ' 備考      : なし
    ' ***********************************************************
    Public Overrides Function 判定(ByVal Argments As String) As String
        ' Argments is not read; an empty string is the success result.
        If m_Accessが起動された = True Then Return ""
        Return "Accessの起動"
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        Call MyBase.MainPictureBox_MouseDown(sender, e)

        ' Dispatch is first by current slide ID, then by the Name of the area the click hits;
        ' every slide change is followed by ステージ.Show().
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "スタート"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' Slide 1 never advances on a click: a click inside 対象エリア keeps it, and any
                    ' other click falls back to slide 0. Moving forward happens only on hover, in
                    ' MouseMove.
                    Case "対象エリア"
                    Case Else
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "Office"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                    Case "対象エリア"
                    Case Else
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' Only Access completes the task; Excel, Word and the other entries fall to
                    ' Case Else and reset to slide 0.
                    Case "Access"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()

                        m_Accessが起動された = True
                    Case "対象エリア"
                    Case Else
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
            Case 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' Returns to slide 0 but leaves the flag set, so 判定 keeps returning an empty
                    ' string.
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()

                    Case Else
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' On slide 1, moving over すべてのプログラム opens slide 2; movement on any other slide is ignored.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "すべてのプログラム"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case Else
        End Select
    End Sub
End Class
End Namespace
