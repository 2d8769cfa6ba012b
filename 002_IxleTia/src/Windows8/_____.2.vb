' Simulates registering a mail signature across six slides, walked in order 0 to 5 as named areas
' are hit. Slide 1 reacts to hovering, through MouseMove, rather than to a click. The 署名 text box
' is visible only while slide 5 is current. Confirming with OK there sets the flag, and every exit
' path returns to slide 0. 判定 checks both the flag and the typed text against an expected value
' passed as an argument.
Namespace Windows8
Public Class 署名の登録
    ''' <summary>
    ''' Set True only by OK on slide 5; while it is False, 判定 reports "署名の登録".
    ''' </summary>
    Private m_署名の登録 As Boolean
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()
    End Sub

    Protected Overrides Sub 初期設定()
        'Simulation設定===================================================================
        m_Simulation基準ID = "Windows8.署名の登録"
        ' 判定 takes one argument, the expected signature text, parsed by CommonCode.GetArgments
        ' against this pattern.
        m_ArgmentsPattern判定 = "署名 As String"
        m_ArgmentsPatternSetup = ""
        ' The six slides created here are then addressed by index 0 through 5.
        Me.ステージ.スライドc.Add(6)
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("ファイル", エリア.エリアState.オフ))
        ' This area is handled on mouse move, not click: hovering "オプション" opens slide 2.
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("オプション", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("メール", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("署名", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("作成", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        Me.ステージ.スライドc(5).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        Me.ステージ.スライドc(5).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc(5).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        'クリアー=========================================================================
        m_署名の登録 = False
        '最初のスライド設定===============================================================
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
        Dalrorio.App倍率変換(署名.Location, 署名.Size)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim ArgmentItems As System.Collections.ArrayList
        Dim エラー As String
        ' ArgmentItems(0) is used as a Like pattern, so wildcards such as * or ? in the expected
        ' text match loosely.
        ArgmentItems = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
        エラー = ""
        ' Both failures are collected. If the dialog was never confirmed and the text does not
        ' match, the result is "署名の登録" and "署名テキスト" joined by a line break.
        If m_署名の登録 = False Then
            エラー = "署名の登録"
        End If
        If Not 署名.Text Like ArgmentItems(0) Then
            If エラー <> "" Then
                エラー &= vbCrLf
            End If
            エラー &= "署名テキスト"
        End If
        Return エラー
    End Function
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ファイル"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                End Select
            ' Slide 1 has no click action because MouseMove handles it.
            Case 1
            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "メール"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                End Select
            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "署名"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                    Case "OK", "キャンセル", "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
            Case 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "作成"
                        Me.ステージ.スライドc.SetCurrentスライド(5)
                        Me.ステージ.Show()
                        ' The text box is shown on entry to slide 5, and each way out of slide 5
                        ' hides it again.
                        Me.署名.Visible = True
                    Case "OK", "キャンセル", "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
            Case 5
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "OK"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        ' Only this path marks registration. キャンセル or 閉じる returns to slide 0
                        ' without it, though any text already typed stays in the hidden box and is
                        ' still checked by 判定.
                        m_署名の登録 = True
                        Me.署名.Visible = False
                    Case "キャンセル", "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        Me.署名.Visible = False
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Declared Shadows rather than Overrides and does not call the base handler; it acts only
    ''' while slide 1 is current.
    ''' </summary>
    Protected Shadows Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MainPictureBox.MouseMove
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "オプション"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select
        End Select
    End Sub
End Class
End Namespace
