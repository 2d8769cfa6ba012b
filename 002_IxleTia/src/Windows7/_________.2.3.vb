Namespace Windows7
''' <summary>
''' Runs a one-click task: slide 0 shows a single area named "上のフォルダ", and clicking it moves the
''' stage to slide 1. 初期設定 builds both slides, adds that area to slide 0 only, clears the flag and
''' starts on slide 0. The mouse-down handler sets the flag on a hit, and 判定 reads it, returning an
''' empty string once done and the step's own name until then.
''' </summary>
Public Class 上のフォルダに戻る
    Inherits Simulation基準
    ''' <summary>
    ''' Set when 上のフォルダ is clicked on slide 0.
    ''' </summary>
    Dim m_上のフォルダに戻る As Boolean


    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Protected Overrides Sub 初期設定()
        'ここにSimulation基準を記述する
        m_Simulation基準ID = "Windows7.上のフォルダに戻る"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        'ステージなどを準備するコードをここに記述
        'スライドの宣言
        ステージ.スライドc.Add(New スライド(0))
        'エリアの宣言（必要数）
        ステージ.スライドc.Add(New スライド(1))
        'エリアの宣言（必要数）
        ステージ.スライドc(0).エリアc.Add(New エリア("上のフォルダ", エリア.エリアState.オフ))
        ' Cleared here so every fresh setup starts unfinished.
        m_上のフォルダに戻る = False

        ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ''' <summary>
    ''' Argments is ignored. This passes only after the folder-up click.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        ' An empty string signals success; the non-empty value names the pending step.
        If m_上のフォルダに戻る Then
            Return ""
        Else
            Return "上のフォルダに戻る"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim Area名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Area名
                    Case "上のフォルダ"
                        ' After this switch, later clicks fall outside Case 0, so the flag cannot
                        ' be touched again.
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                        m_上のフォルダに戻る = True
                End Select
        End Select

    End Sub

End Class
End Namespace
