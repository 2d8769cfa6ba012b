' Simulates switching the mail format through a five-slide chain: ツール, then オプション, then 送信タブ, then
' a dialog with OK, キャンセル and 適用. The dialog slide shows the rHTML形式 and rテキスト形式 radio buttons
' through ラジオボタン設定 and hides them on every exit. OK and 適用 both go to slide 4 and set m_メールの送信形式,
' while キャンセル returns to slide 0. 判定 requires that flag and also that rテキスト形式 is checked.
Namespace Windows7

Public Class メールの送信形式
    Inherits Simulation基準
    Dim m_メールの送信形式 As Boolean

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Protected Overrides Sub 初期設定()
        'ここにSimulation基準を記述する
        m_Simulation基準ID = "Windows7.メールの送信形式"
        ' 判定 and Setup ignore their arguments, so no patterns are needed.
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        'ステージなどを準備するコードをここに記述
        'スライドの宣言
        ステージ.スライドc.Add(New スライド(0))
        'エリアの宣言
        ステージ.スライドc.Add(New スライド(1))
        'エリアの宣言
        ステージ.スライドc.Add(New スライド(2))
        'エリアの宣言
        ステージ.スライドc.Add(New スライド(3))
        'エリアの宣言
        ステージ.スライドc.Add(New スライド(4))
        'エリアの宣言
        ステージ.スライドc(0).エリアc.Add("ツール")
        ステージ.スライドc(1).エリアc.Add("オプション")
        ステージ.スライドc(2).エリアc.Add("送信タブ")
        ステージ.スライドc(3).エリアc.Add(New String() {"OK", "キャンセル", "適用"})
        m_メールの送信形式 = False
        ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim エラー As String = ""

        ' The two checks are independent. Reaching slide 4 via OK with HTML still selected yields
        ' only "テキスト形式". Never reaching the dialog with text unselected yields both labels
        ' separated by vbCrLf.
        If Not m_メールの送信形式 Then
            エラー = "メールの送信形式の設定 "
        End If

        ' Checked is read whether or not the buttons are currently visible. A choice made before
        ' キャンセル still counts here.
        If Not rテキスト形式.Checked Then
            If エラー <> "" Then
                エラー &= vbCrLf
            End If
            エラー &= "テキスト形式"
        End If

        Return エラー
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim Area名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Area名
                    Case "ツール"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()

                End Select
            Case 1
                Dim Area名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Area名
                    Case "オプション"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()

                End Select
            Case 2
                Dim Area名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Area名
                    Case "送信タブ"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                        ラジオボタン設定(True)

                End Select
            Case 3
                Dim Area名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Area名
                    Case "OK"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                        ラジオボタン設定(False)
                        m_メールの送信形式 = True

                    ' Leaves the flag unchanged and sends the user back to the start of the chain,
                    ' so ツール must be clicked again.
                    Case "キャンセル"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        ラジオボタン設定(False)

                    Case "適用"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                        ラジオボタン設定(False)
                        m_メールの送信形式 = True

                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Both buttons always share the same visibility.
    ''' </summary>
    Private Sub ラジオボタン設定(ByVal Visible As Boolean)
        Me.rHTML形式.Visible = Visible
        Me.rテキスト形式.Visible = Visible
    End Sub

End Class
End Namespace
