' Runs a two-slide hover exercise in which an area with the same name exists on both slides. The
' MouseMove handler switches to slide 1 when the pointer enters that area and back to slide 0 when
' it leaves. The first entry sets the flag that 判定 checks, so one hover is enough to pass even
' after the pointer moves away again.
Namespace Windows7
Public Class Aeroプレビュー
    Inherits Simulation基準

    Private m_Aeroプレビュー As Boolean

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Windows7.Aeroプレビュー"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("Aeroプレビュー", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("Aeroプレビュー", エリア.エリアState.オフ))

        Me.m_Aeroプレビュー = False

        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub
    Overrides Sub Setup(ByVal Argments As String)

    End Sub
    Overrides Function 判定(ByVal Argments As String) As String

        If Me.m_Aeroプレビュー = True Then
            Return ""
        End If

        Return "Aeroプレビュー"
    End Function

    ''' <summary>
    ''' Adds nothing to the base handling; clicks do not change slides in this exercise.
    ''' </summary>
    Protected Overloads Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

    End Sub
    Protected Overloads Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "Aeroプレビュー"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                        Me.m_Aeroプレビュー = True
                End Select

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "Aeroプレビュー"
                    ' Any point outside the area on slide 1 returns to slide 0, and leaving does
                    ' not clear the flag.
                    Case Else
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()

                End Select

        End Select
    End Sub

End Class
End Namespace
