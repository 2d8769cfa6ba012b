' Simulates switching virtual desktops, combining clicks with hovering. Clicking the task view
' button on slide 0 shows slide 1. Moving the mouse over the "デスクトップ" area on slide 1 shows slide
' 2, and this is done by the MouseMove handler. Clicking that area on slide 2 shows slide 3 and
' sets the flag. 判定 returns "デスクトップの切り替え", which is a different text from the class name, until
' the flag is set, and an empty string after that.
Namespace Windows10
Public Class マルチデスクトップ2
    Inherits Simulation基準

    Private m_マルチデスクトップ As Boolean
    ''' <summary>
    ''' コンストラクター
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' The auto-sized picture box is placed inside a 1024 by 615 AutoScroll panel, so large
        ' screenshots can be scrolled.
        Me.Controls.RemoveByKey("MainPictureBox")
        MainPictureBox.SizeMode = PictureBoxSizeMode.AutoSize
        MainPanel = New Panel
        MainPanel.AutoScroll = True
        MainPanel.Location = New Point(0, 0)
        MainPanel.Name = "MainPanel"
        MainPanel.Size = New Size(1024, 615)
        MainPanel.Controls.Add(MainPictureBox)
        Me.Controls.Add(MainPanel)
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub
    ''' <summary>
    '''  初期設定メソッド
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub 初期設定()
        'シミュレーション基本属性
        Me.m_Simulation基準ID = "Windows10.マルチデスクトップ2"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        'ステージ設定
        Me.ステージ.スライドc.Add(4)
        Me.ステージ.スライドc.Item(0).エリアc.Add("タスクビューボタン")
        Me.ステージ.スライドc.Item(1).エリアc.Add("デスクトップ")
        Me.ステージ.スライドc.Item(2).エリアc.Add("デスクトップ")

        'シミュレーション基準ローカル変数の初期化
        m_マルチデスクトップ = False '初期値を設定する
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
        ' The message starts out empty, which is the completed result, and is set to the task text
        ' only while the flag is False.
        Dim msg As String = ""
        If Me.m_マルチデスクトップ = False Then
            msg = ("デスクトップの切り替え")
        End If
        Return (msg)
    End Function

    ''' <summary>
    ''' クリックしてスライドショー進行
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "タスクビューボタン"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()

                    Case Else

                End Select
            ' Slide 1 ignores clicks, because it advances only when MouseMove detects the pointer
            ' over its area.
            Case 1

            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "デスクトップ"
                        ' Only this final click, made after the hover step, marks the task as
                        ' complete.
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        m_マルチデスクトップ = True
                        Me.ステージ.Show()

                    Case Else

                End Select
        End Select
    End Sub

    ''' <summary>
    ''' マウスオーバーサンプル
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overloads Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "デスクトップ"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()

                    Case Else

                End Select
            Case Else

        End Select
    End Sub

End Class
End Namespace
