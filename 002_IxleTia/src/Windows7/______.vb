' Simulates launching a browser. 初期設定 builds four numbered slides with named click areas, and the
' mouse handlers move between slides by asking which area lies under the pointer on the current
' slide. The launch counts as done when the browser area is clicked on slide 0 or on slide 2, and
' both lead to slide 3. Hovering over すべてのプログラム on slide 1 opens slide 2. 判定 reports the outcome
' from the one Boolean field, which only 初期設定 sets back to False.
Namespace Windows7
Public Class ブラウザ起動

    ''' <summary>
    ''' Set True the first time a browser area is clicked; going back to slide 0 through 閉じる leaves
    ''' it True.
    ''' </summary>
    Private m_ブラウザが起動された As Boolean

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

#Region "オーバーライド"

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Windows7.ブラウザ起動"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        '画面の構成
        Me.ステージ.スライドc.Add(New スライド(0))
        ' The slide numbers given here are the ones SetCurrentスライド and the Case values below
        ' switch on, so the two must be kept in step.
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("スタート", エリア.エリアState.オフ))
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("ブラウザ", エリア.エリアState.オフ))

        Me.ステージ.スライドc(1).エリアc.Add(New エリア("すべてのプログラム", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))

        Me.ステージ.スライドc(2).エリアc.Add(New エリア("ブラウザ", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))

        Me.ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        '解答変数初期化
        Me.m_ブラウザが起動された = False

        '初期スライドをセット
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ''' <summary>
    ''' Returns an empty string once the browser has been launched, otherwise the name of the
    ''' missing step; Argments is not read.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If Me.m_ブラウザが起動された Then
            Return ""
        Else
            Return "ブラウザの起動"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        ' The base handler runs first, so the slide ID read below is the one current after it
        ' returns.
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0 'スタート画面
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "スタート"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()

                    Case "ブラウザ"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()

                        Me.m_ブラウザが起動された = True
                End Select

            Case 1 'すべてのプログラム
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' Clicks inside 対象エリア leave slide 1 showing; any other click, including one on
                    ' すべてのプログラム, goes back to slide 0.
                    Case "対象エリア"

                    Case Else
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select

            Case 2 'すべてのプログラム
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ブラウザ"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()

                        Me.m_ブラウザが起動された = True

                    Case "対象エリア"

                    Case Else
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select

            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Hover navigation: moving over すべてのプログラム on slide 1 shows slide 2 without a click, and moves
    ''' on other slides change nothing.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "すべてのプログラム"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select
        End Select

    End Sub

#End Region

End Class
End Namespace
