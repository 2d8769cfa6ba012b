' Simulates closing the application with one click. 初期設定 builds two slides and puts a single hit
' area, "閉じる", on the first one. The MouseDown handler moves to the second slide when that area is
' hit and sets the flag that 判定 reads.
Namespace Access2007
Public Class Access終了
    ''' <summary>
    ''' Set True only by the click on "閉じる"; 初期設定 resets it to False.
    ''' </summary>
    Private m_Access2007 As Boolean

    Public Sub New()
        'この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()
    End Sub
    Protected Overrides Sub 初期設定()
        'Simulation設定===================================================================
        m_Simulation基準ID = "Access2007.Access終了"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        ' Slide 1 gets no areas, so once it is reached no further click changes anything here.
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        'クリアー=========================================================================
        m_Access2007 = False
        '最初のスライド設定===============================================================
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        ' An empty string means the close step was done; otherwise the task name is returned as
        ' the error text.
        If m_Access2007 Then
            Return ""
        Else
            Return "Accessの終了"
        End If
    End Function
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                ' The area under the pointer is looked up by name, so this string must match the
                ' name given in 初期設定.
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                        m_Access2007 = True
                End Select
        End Select
    End Sub
End Class
End Namespace
