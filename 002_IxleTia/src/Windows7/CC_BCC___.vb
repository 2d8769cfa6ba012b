' Runs a two-slide click exercise in which a named area on each slide toggles between them. A
' click in that area on slide 0 switches to slide 1 and sets the flag, and a click in it on slide
' 1 switches back and clears the flag, so 判定 passes only while slide 1 is showing.
Namespace Windows7
Public Class CCとBCCの表示
    Inherits Simulation基準

    Private m_CCとBCCの表示 As Boolean

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Windows7.CCとBCCの表示"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("CCとBCCの表示", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("CCとBCCの表示", エリア.エリアState.オフ))

        Me.m_CCとBCCの表示 = False

        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String

        If Me.m_CCとBCCの表示 = True Then
            Return ""
        End If

        Return "CCとBCCの表示"
    End Function

    ''' <summary>
    ''' The base handler runs first, then the slide change; a click outside the area leaves both the
    ''' slide and the flag as they were.
    ''' </summary>
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "CCとBCCの表示"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                        Me.m_CCとBCCの表示 = True
                End Select

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "CCとBCCの表示"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        Me.m_CCとBCCの表示 = False
                End Select

        End Select
    End Sub

End Class
End Namespace
