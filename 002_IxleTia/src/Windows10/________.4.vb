' Simulates adding a new tab with a single click. The constructor puts the picture box in a
' scrolling panel, and 初期設定 makes two slides with one area on slide 0. Clicking that area shows
' slide 1 and sets the flag that 判定 checks. 判定 returns an empty string once the flag is set, and
' the task name before that.
Namespace Windows10
Public Class 新しいタブを追加
    Inherits Simulation基準

    Private m_新しいタブを追加 As Boolean

    ''' <summary>
    ''' コンストラクター
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' The picture box sizes itself to its image and goes inside a 1024 by 615 panel with
        ' AutoScroll. This lets a screenshot larger than the panel be scrolled.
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
        Me.m_Simulation基準ID = "Windows10.新しいタブを追加"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        'ステージ設定
        Me.ステージ.スライドc.Add(2)
        Me.ステージ.スライドc.Item(0).エリアc.Add("新しいタブ")

        'シミュレーション基準ローカル変数の初期化
        m_新しいタブを追加 = False '初期値を設定する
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
        ' An empty string signals completion, and the task name means the click has not happened
        ' yet.
        If m_新しいタブを追加 Then
            Return ("")
        Else
            Return ("新しいタブを追加")
        End If
    End Function

    ''' <summary>
    ''' クリックしてスライドショー進行
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        ' The case for slide 1 is empty, so clicks after completion leave the slides as they are.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "新しいタブ"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()

                        m_新しいタブを追加 = True
                    Case Else
                End Select
            Case 1
        End Select
    End Sub


End Class
End Namespace
