' Simulates a keyword search that mixes clicks with typing. A click on slide 0 shows a text box.
' Typing the expected text moves slide 1 to slide 2. Clicks on the "キーワード" areas of slides 2 and 3
' then reach slide 4 and set the completion flag. Unlike the other simulations, this constructor
' keeps the designer layout. The mouse handler and the TextChanged handler work together through
' the current slide ID, and a toggle field makes every other mouse-down do nothing.
Namespace Windows10
Public Class キーワードで検索
    Inherits Simulation基準

    Private m_キーワードで検索 As Boolean
    ''' <summary>
    ''' コンストラクター
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub
    ''' <summary>
    '''  初期設定メソッド
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub 初期設定()
        'シミュレーション基本属性
        Me.m_Simulation基準ID = "Windows10.キーワードで検索"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        'ステージ設定
        Me.ステージ.スライドc.Add(5)
        Me.ステージ.スライドc.Item(0).エリアc.Add("キーワード")
        Me.ステージ.スライドc.Item(2).エリアc.Add("キーワード")
        Me.ステージ.スライドc.Item(3).エリアc.Add("キーワード")

        'シミュレーション基準ローカル変数の初期化
        m_キーワードで検索 = False '初期値を設定する
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub
    ''' <summary>
    ''' Narero基準Setup処理　全てのシミュレーションで実装必須（初期化メソッドから分離可能） Setup関数はハンドラーから呼ばれる
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub Setup(ByVal Argments As String)
        '定例処理（ストレージサービスとの同期など） （毎回の判定前処理が必須な場合このメソッドでオーバーライド）
    End Sub
    ''' <summary>
    ''' Narero判定処理　全てのシミュレーションで実装必須
    ''' </summary>
    ''' <remarks>Argmentsは判定のための攻略情報提供（オンデマンド）</remarks>
    Public Overrides Function 判定(ByVal Argments As String) As String
        ' The task name is returned until the click on slide 3, and an empty string after it.
        If Me.m_キーワードで検索 = False Then
            Return ("キーワードで検索")
        End If
        Return ("")
    End Function
    ''' <summary>
    ''' This field is shared across mouse-downs and flips on each one.
    ''' </summary>
    Private flag As Boolean 'マウスダウン二度がけ防止用（クリックしてツールチップが表示される）

    ''' <summary>
    ''' クリックしてスライドショー進行
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        ' Each mouse-down that is handled sets the flag, and the next one clears it and returns at
        ' once. For example, the first press on slide 0 is handled, the second is ignored, and the
        ' third is handled again. The base handler still runs for every press.
        If flag = True Then
            flag = False
            Return
        End If
        flag = True
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "キーワード"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                        ' The text box is shown and given focus so that typed input goes straight
                        ' into it. Slide 1 has no click handling of its own.
                        txtアプリ名.Visible = True
                        txtアプリ名.Focus()
                    Case Else
                End Select
            Case 1

            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "キーワード"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()

                    Case Else

                End Select
            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "キーワード"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                        m_キーワードで検索 = True
                    Case Else

                End Select
        End Select
    End Sub

    ''' <summary>
    ''' アプリ名入力（入力文字列をチェックし問題が見つかった場合スライドショーを進める）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtアプリ名_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtアプリ名.TextChanged
        ' Text changes count only while slide 1 is showing. Typing at any other point leaves the
        ' slides unchanged.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 1
                ' The pattern has no wildcard characters, so Like matches only when the whole text
                ' equals it. Partial input does nothing. On a match the slide advances and the box
                ' is hidden.
                If txtアプリ名.Text Like "マイクロソフト" Then
                    Me.ステージ.スライドc.SetCurrentスライド(2)
                    Me.ステージ.Show()
                    txtアプリ名.Visible = False
                End If
            Case Else

        End Select
    End Sub


End Class
End Namespace
