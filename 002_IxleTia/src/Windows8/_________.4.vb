' Simulates printing a web page from a tools menu across six slides. Slide 0 is the page, 1 the
' open tools menu, 2 its print submenu, 3 the print dialog, 4 the print preview and 5 the print
' dialog opened from the preview. Mouse-downs move between slides and set two flags: one for
' reaching the preview and one for confirming print. A mouse-move handler opens the submenu on
' hover. 判定 ignores its arguments and passes only when both flags are True.
Option Explicit On
Option Strict On

Namespace Windows8
Public Class ホームページの印刷

    Private m_ホームページの印刷 As Boolean
    ''' <summary>
    ''' Set True on the way from the print submenu to the preview; 判定 reports "ホームページのプレビュー" until
    ''' then.
    ''' </summary>
    Private m_ホームページのプレビュー As Boolean

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.ホームページの印刷"

        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""
        ' Creates slides 0 to 5 at once, so the index lookups below rely on this count.
        Me.ステージ.スライドc.Add(6)

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("ツール", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("印刷", エリア.エリアState.オフ))
        ' Each string becomes an area on that slide, just as the explicit エリア objects do above.
        Me.ステージ.スライドc(2).エリアc.Add(New String() {"印刷", "印刷プレビュー"})
        Me.ステージ.スライドc(3).エリアc.Add(New String() {"印刷", "キャンセル"})
        Me.ステージ.スライドc(4).エリアc.Add(New String() {"印刷", "閉じる"})
        Me.ステージ.スライドc(5).エリアc.Add(New String() {"印刷", "キャンセル"})

        m_ホームページのプレビュー = False
        m_ホームページの印刷 = False

        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim ErrorText As String = ""

        ' The first failure is appended to an empty string, so no line break is needed before it.
        If m_ホームページのプレビュー = False Then
            ErrorText &= "ホームページのプレビュー"
        End If
        If m_ホームページの印刷 = False Then
            If ErrorText <> "" Then
                ErrorText &= vbCrLf
            End If
            ErrorText &= "ホームページの印刷"
        End If

        Return ErrorText
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim Name As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Name
                    Case "ツール"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                    Case Else
                End Select

            ' Clicks on the open menu are ignored; only hovering over 印刷, handled in
            ' MainPictureBox_MouseMove, moves on to slide 2.
            Case 1

            Case 2
                Dim Name As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Name
                    Case "印刷"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                    Case "印刷プレビュー"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                        m_ホームページのプレビュー = True
                End Select

            Case 3
                Dim Name As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Name
                    Case "印刷"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        ' Printing from this dialog counts even when the preview was never opened,
                        ' but 判定 still needs m_ホームページのプレビュー as well.
                        m_ホームページの印刷 = True
                    Case "キャンセル"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select

            Case 4
                Dim Name As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Name
                    Case "印刷"
                        Me.ステージ.スライドc.SetCurrentスライド(5)
                        Me.ステージ.Show()
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select

            ' Both buttons return to the preview on slide 4 rather than to slide 0. Only 印刷
            ' records the print.
            Case 5
                Dim Name As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Name
                    Case "印刷"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                        m_ホームページの印刷 = True
                    Case "キャンセル"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Opens the print submenu as soon as the pointer is over 印刷 on slide 1, so the print path
    ''' depends on hover here rather than on a click.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 1
                Dim Name As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Name
                    Case "印刷"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select
        End Select
    End Sub
End Class
End Namespace
