' Simulates a one-step task in which clicking the "クイックタブ" area on slide 0 switches the stage to
' slide 1 and sets m_クイックタブ. 判定 reads that flag to report whether the step is still pending, and
' Setup ignores its argument.
Namespace Windows7
Public Class クイックタブ
    Inherits Simulation基準

    ''' <summary>
    ''' Completion flag: it is set only by the mouse-down handler and nothing in this class sets it
    ''' back to False.
    ''' </summary>
    Private m_クイックタブ As Boolean
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナまたは他の初期化コードをフォーカスするために必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Protected Overrides Sub 初期設定()
        '基本型
        m_Simulation基準ID = "Windows7.クイックタブ"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        '定義
        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))

        ステージ.スライドc.Item(0).エリアc.Add(New エリア("クイックタブ", エリア.エリアState.オフ))

        'その他初期化
        m_クイックタブ = False
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    'Setup時の処理
    Public Overrides Sub Setup(ByVal Argments As String)
        '何もしない
    End Sub

    '判定の実体
    Public Overrides Function 判定(ByVal Argments As String) As String
        ' Before the click this returns "クイックタブ", the name of the pending step; after it, an empty
        ' string.
        If m_クイックタブ = True Then
            Return ""
        Else
            Return "クイックタブ"
        End If
    End Function

    'クリック等の処理
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        '※必ず呼び出すこと

        '型分岐：スライド
        Select Case ステージ.スライドc.Currentスライド.スライドID
            ' Slide 1 has no case here, so clicks after the switch change nothing.
            Case 0

                '型分岐：エリアの判定
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "クイックタブ"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                        m_クイックタブ = True
                    ' An empty area name leaves both the slide and the flag unchanged.
                    Case ""
                        '何もしない
                End Select
        End Select

    End Sub

End Class
End Namespace
