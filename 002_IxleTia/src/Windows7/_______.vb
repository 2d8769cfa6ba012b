' Runs a four-slide exercise on the Simulation基準 base. Releasing the mouse on the label shows
' slide 1. On slide 1, clicking the アクセラレータ area while the label's selected text is "Windows7とは？"
' moves to slide 2. On slide 2, clicking the グーグル area moves to slide 3 and sets m_アクセラレータ, which
' 判定 reads. The click counter n persists across mouse-down calls.
Namespace Windows7
Public Class アクセラレータ
    Inherits Simulation基準

    '-----------------------------------------------------------
    ' コンストラクタ
    '-----------------------------------------------------------
    Public Sub New()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Adds slides 0 to 3, puts the アクセラレータ area on slide 1 and the グーグル area on slide 2, clears
    ''' the flag and starts on slide 0.
    ''' </summary>
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows7.アクセラレータ"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        'スライドコレクション追加
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))

        Me.ステージ.スライドc(1).エリアc.Add(New エリア("アクセラレータ", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("グーグル", エリア.エリアState.オフ))

        m_アクセラレータ = False
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(Argments As String)
        With ラベル
            Dalrorio.App倍率変換(.Location)
        End With

    End Sub

    ''' <summary>
    ''' Returns an empty string only once the グーグル click on slide 2 has set the flag; until then it
    ''' returns "アクセラレータ".
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String

        If m_アクセラレータ Then
            Return ""

        Else
            Return "アクセラレータ"

        End If
    End Function

    ''' <summary>
    ''' Counts mouse-downs in pairs: it is incremented at the start of each click and reset to 0
    ''' after reaching 2, so the handler sees 1 or 2.
    ''' </summary>
    Dim n As Integer
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        n += +1

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID

            Case 0

            Case 1 '界面
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "アクセラレータ"

                        ' A click in the area does nothing unless the selected text matches
                        ' exactly.
                        If ラベル.SelectedText = "Windows7とは？" Then
                            'スライド切り替え
                            Me.ステージ.スライドc.SetCurrentスライド(2)
                            Me.ステージ.Show()
                            ラベル.Visible = False
                        End If

                    Case Else
                        'スライド切り替え
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        ラベル.SelectionLength = 0
                        ラベル.Visible = True

                End Select

            Case 2 '英訳
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "グーグル"
                        'スライド切り替え
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                        m_アクセラレータ = True
                        ラベル.Visible = False

                    Case Else
                        ' For example, the first stray click (n = 1) returns to slide 0. The
                        ' second (n = 2) is ignored, and then n resets.
                        If n = 1 Then
                            'スライド切り替え
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                            ラベル.SelectionLength = 0
                            ラベル.Visible = True
                        End If


                End Select

        End Select

        If n = 2 Then
            n = 0
        End If


    End Sub

    Protected Overloads Sub MainPictureBox_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "アクセラレータ"

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' This handler always switches to slide 1, whatever the current slide.
    ''' </summary>
    Private Sub ラベル_MouseUp(sender As Object, e As MouseEventArgs) Handles ラベル.MouseUp

        'スライド切り替え
        Me.ステージ.スライドc.SetCurrentスライド(1)
        Me.ステージ.Show()
        ラベル.Visible = True


    End Sub

    Private m_アクセラレータ As Boolean
End Class
End Namespace
