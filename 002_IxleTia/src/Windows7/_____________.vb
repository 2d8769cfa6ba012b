' Walks through maximizing and then minimizing a window as five slides in a fixed order. Clicking
' 最大化 on slide 0, 戻る on slide 1, 最小化 on slide 2 and 戻る on slide 3 each moves one slide forward.
' Only the 最大化 and 最小化 clicks set the two flags that 判定 reads; the 戻る steps just advance. Slide 4
' has no areas and no case in the click handler, so the sequence ends there.
Namespace Windows7
Public Class ウィンドウの最大化と最小化
    ''' <summary>
    ''' Both fields are Boolean through this single As clause, and both start False in 初期設定.
    ''' </summary>
    Private m_ウィンドウの最大化, m_ウィンドウの最小化 As Boolean

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows7.ウィンドウの最大化と最小化"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))

        Me.ステージ.スライドc.Add(New スライド(1))

        Me.ステージ.スライドc.Add(New スライド(2))

        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("最大化", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("戻る", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("最小化", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("戻る", エリア.エリアState.オフ))

        m_ウィンドウの最大化 = False
        m_ウィンドウの最小化 = False

        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(Argments As String)

    End Sub

    Public Overrides Function 判定(Argments As String) As String

        ' Lists each unfinished step on its own line. For example, after only maximizing it
        ' returns just ウィンドウの最小化, and after both steps it returns an empty string.
        Dim Message As String = ""

        If m_ウィンドウの最大化 = False Then
            Message = "ウィンドウの最大化"
        End If
        If m_ウィンドウの最小化 = False Then
            If Message <> "" Then
                Message = Message + vbNewLine
            End If
            Message = Message + "ウィンドウの最小化"
        End If
        Return Message
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "最大化"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                        m_ウィンドウの最大化 = True
                    Case Else
                End Select

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "戻る"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                    Case Else
                End Select

            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "最小化"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                        ' Because the slides only move forward, this flag can become True only
                        ' after the maximize flag already has.
                        m_ウィンドウの最小化 = True
                    Case Else
                End Select

            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "戻る"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()

                    Case Else
                End Select

            Case Else
        End Select

    End Sub

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
End Class
End Namespace
