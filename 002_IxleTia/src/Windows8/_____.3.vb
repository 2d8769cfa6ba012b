' Simulates inserting the default signature with three clicks in order: 挿入 on slide 0, 署名 on slide
' 1, then 既定の署名 on slide 2. That last click leads to slide 3 and sets the completion flag that 判定
' reads. No arguments are taken, and Setup does nothing.
Namespace Windows8
Public Class 署名の挿入
    ''' <summary>
    ''' Reset only by 初期設定; once set by the final click, nothing here clears it.
    ''' </summary>
    Private m_署名の挿入 As Boolean
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()
    End Sub

    Protected Overrides Sub 初期設定()
        'Simulation設定===================================================================
        m_Simulation基準ID = "Windows8.署名の挿入"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""
        ' Four slides, 0 to 3. Slide 3 gets no areas, so it is the end state.
        Me.ステージ.スライドc.Add(4)
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("挿入", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("署名", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("既定の署名", エリア.エリアState.オフ))
        'クリアー=========================================================================
        m_署名の挿入 = False
        '最初のスライド設定===============================================================
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        ' Passes only after the click on 既定の署名; otherwise returns the task name as the error text.
        If m_署名の挿入 = True Then
            Return ""
        Else
            Return "署名の挿入"
        End If
    End Function
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                ' Each slide accepts one named area; clicks elsewhere leave the current slide
                ' unchanged.
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "挿入"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                End Select
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "署名"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select
            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "既定の署名"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                        m_署名の挿入 = True
                End Select
        End Select
    End Sub

End Class
End Namespace
