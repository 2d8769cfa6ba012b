' Walks the user through a fixed chain of clicks on MainPictureBox, one slide per click, and
' records whether the chain reached its end. 初期設定 builds the slides with one named area each and
' selects slide 0. The MouseDown handler matches the current slide ID and the Name returned by
' エリア判定 at the click point, moves to the next slide and calls Show. 判定 reads the flag that the
' last step sets.
Option Explicit On
Option Strict On

Namespace Windows10
Public Class Windows10の終了

    ''' <summary>
    ''' Cleared in 初期設定 and set only by the シャットダウン click; 判定 returns an empty string once it is
    ''' True.
    ''' </summary>
    Dim m_Windows10の終了 As Boolean
    Public Sub New()
        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Protected Overrides Sub 初期設定()
        'ScodeとIDを設定すること。
        m_Simulation基準ID = "Windows10.Windows10の終了"

        'ArgmentsPattern判定とArgmentsPatternSetupを設定すること。
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        'ステージコレクションを設定すること
        Me.ステージ.スライドc.Add(4)
        Me.ステージ.スライドc(0).エリアc.Add("スタートボタン")
        Me.ステージ.スライドc(1).エリアc.Add("電源")
        Me.ステージ.スライドc(2).エリアc.Add("シャットダウン")

        m_Windows10の終了 = False

        'スライド状態を設定すること!'
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Overrides Sub Setup(ByVal Argments As String)
    End Sub

    Overrides Function 判定(ByVal Argments As String) As String
        If m_Windows10の終了 Then
            Return ""
        Else
            Return "Windows10の終了"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        ''スライドの制御を記述
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            ' Each case pairs slide ID n with the area added at index n in 初期設定. A hit whose Name
            ' differs falls to Case Else and leaves the slide unchanged.
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "スタートボタン"
                        With Me.ステージ
                            .スライドc.SetCurrentスライド(1)
                            .Show()
                        End With
                    Case Else
                End Select

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "電源"
                        With Me.ステージ
                            .スライドc.SetCurrentスライド(2)
                            .Show()
                        End With
                    Case Else
                End Select

            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "シャットダウン"
                        With Me.ステージ
                            .スライドc.SetCurrentスライド(3)
                            .Show()
                            ' Slide 3 gets no area and the handler has no case for ID 3, so later
                            ' clicks change neither the slide nor the flag.
                            m_Windows10の終了 = True
                        End With
                    Case Else
                End Select

            Case Else
        End Select
    End Sub

End Class
End Namespace
