' Simulates downloading a PowerPoint template across seven slides, each advanced by clicking one
' named area. 初期設定 builds the slides and areas and returns to slide 0. MouseDown then follows
' Officeボタン, 新規作成, カテゴリ twice and テンプレート. Clicking ダウンロード shows slide 6 and sets the flag that 判定
' checks.
Namespace PowerPoint2007
Public Class OfficeOnlineテンプレート
    Inherits IxleTia.Simulation基準
    ''' <summary>
    ''' Cleared only in 初期設定 and set only by ダウンロード on slide 5.
    ''' </summary>
    Private m_OfficeOnlineテンプレート As Boolean 'テンプレートダウンロード判定変数

    Public Sub New()

        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "PowerPoint2007.OfficeOnlineテンプレート"  'シミュレーションID
        m_ArgmentsPattern判定 = ""            'Argmentsのパターン
        m_ArgmentsPatternSetup = ""           'Argmentsのパターン

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))
        Me.ステージ.スライドc.Add(New スライド(5))
        Me.ステージ.スライドc.Add(New スライド(6))

        ' Areas are added by name alone. Slides 2 and 3 each carry a カテゴリ area, so two category
        ' clicks are needed; slide 6 gets no area.
        Me.ステージ.スライドc(0).エリアc.Add("Officeボタン")
        Me.ステージ.スライドc(1).エリアc.Add("新規作成")
        Me.ステージ.スライドc(2).エリアc.Add("カテゴリ")
        Me.ステージ.スライドc(3).エリアc.Add("カテゴリ")
        Me.ステージ.スライドc(4).エリアc.Add("テンプレート")
        Me.ステージ.スライドc(5).エリアc.Add(New String() {"ダウンロード", "キャンセル"})

        m_OfficeOnlineテンプレート = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub


    ' ***********************************************************
    ' 機能      : クラス変数などの初期設定を行う関数
    ' 返り値    : なし
    ' 機能説明  : なし
    ' 備考      : なし
    ' ***********************************************************
    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ' ***********************************************************
    ' 機能      : ゴールかどうかの判定
    ' 返り値    : ゴールなら空文字列、それ以外は課題名
    ' 機能説明  : なし
    ' 備考      : なし
    ' ***********************************************************
    Public Overrides Function 判定(ByVal Argments As String) As String
        ' Argments is ignored; an empty string means the download step was reached.
        If m_OfficeOnlineテンプレート = True Then Return ""
        Return "OfficeOnlineテンプレート"
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        Call MyBase.MainPictureBox_MouseDown(sender, e)

        ' A click that misses the expected area falls to Case Else and leaves the current slide as
        ' it is, so a stray click loses no progress.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "Officeボタン"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "新規作成"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' Slide 3 uses the same area name to lead on to slide 4; the outer Case on
                    ' slide ID keeps the two steps apart.
                    Case "カテゴリ"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "カテゴリ"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "テンプレート"
                        Me.ステージ.スライドc.SetCurrentスライド(5)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 5
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' Example: on slide 5, clicking ダウンロード shows slide 6 and sets the flag, so 判定
                    ' returns "". Slide 6 has no Case, so any further click does nothing.
                    Case "ダウンロード"
                        Me.ステージ.スライドc.SetCurrentスライド(6)
                        Me.ステージ.Show()
                        m_OfficeOnlineテンプレート = True
                    ' Starts again from slide 0 without setting the flag.
                    Case "キャンセル"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case Else
                End Select
        End Select
    End Sub
End Class
End Namespace
