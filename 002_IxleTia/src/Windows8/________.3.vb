' Simulates removing a favorite as four clicks across five slides, and records whether the removal
' step was reached. 初期設定 registers the slides and their areas, clears the flag and starts on slide
' 0. The mouse handler advances one slide per hit on the expected area; slide 1 needs a
' right-click. 判定 reports success only from the flag set on the removal click.
Namespace Windows8
Public Class お気に入りを削除
    ''' <summary>
    ''' Becomes True only when 削除 is clicked on slide 2 and is never reset by the mouse handler, so
    ''' a later click on 解除 does not clear it.
    ''' </summary>
    Private m_お気に入りを削除 As Boolean

    Public Sub New()

        ' この呼び出しはデザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "Windows8.お気に入りを削除"

        m_ArgmentsPattern判定 = ""

        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(5)
        ステージ.スライドc(0).エリアc.Add(New エリア("お気に入り", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("ページ", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("削除", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("解除", エリア.エリアState.オフ))

        m_お気に入りを削除 = False

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String

        ' An empty result means the removal was performed; otherwise the task label is returned as
        ' the failure.
        If m_お気に入りを削除 Then
            判定 = ""
        Else
            判定 = "お気に入りを削除"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "お気に入り"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case Else
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ページ"
                        ' Only a right-click on the page area opens slide 2; a left-click on the
                        ' same area does nothing.
                        If e.Button = System.Windows.Forms.MouseButtons.Right Then
                            ステージ.スライドc.SetCurrentスライド(2)
                            ステージ.Show()
                        End If
                    Case Else
                End Select
            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "削除"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                        m_お気に入りを削除 = True
                    Case Else
                End Select
            Case 3
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "解除"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                    Case Else
                End Select
        End Select

    End Sub

End Class
End Namespace
