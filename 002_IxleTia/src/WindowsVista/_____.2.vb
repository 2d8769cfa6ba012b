' Simulates a five-slide walk through a dialog for 署名の登録 and grades the result. Each press on the
' picture box is matched to a named エリア on the current slide, and that match moves the stage to
' another slide and redraws it. The path "ツール" → "オプション" → "署名" → "作成" → "OK" across slides 0 to 4
' is the only one that sets m_署名の登録. The 署名 control is visible only while slide 4 is current, so
' text can be typed there. 判定 later checks both the flag and that text.
Namespace WindowsVista
    Public Class 署名の登録

        ''' <summary>
        ''' Only the "OK" press on slide 4 sets this to True, and nothing in this class sets it back
        ''' to False, so a later cancelled pass does not undo an earlier completed one.
        ''' </summary>
        Private m_署名の登録 As Boolean

        Public Sub New()
            MyBase.New()

            InitializeComponent()
        End Sub

        ''' <summary>
        ''' The area names added here must match the Case strings in MainPictureBox_MouseDown
        ''' exactly; otherwise a press on that area falls to Case Else and does nothing.
        ''' </summary>
        Protected Overrides Sub 初期設定()
            m_Simulation基準ID = "WindowsVista.署名の登録"
            ' This pattern tells GetArgments that 判定 expects one argument, which becomes the Like
            ' pattern for the 署名 text.
            m_ArgmentsPattern判定 = "署名 As String"
            m_ArgmentsPatternSetup = ""

            ' Slides are added in the order 0 to 4, so the index in スライドc(n) matches the number
            ' passed to each constructor and the IDs tested in the mouse handler.
            Me.ステージ.スライドc.Add(New スライド(0))
            Me.ステージ.スライドc.Add(New スライド(1))
            Me.ステージ.スライドc.Add(New スライド(2))
            Me.ステージ.スライドc.Add(New スライド(3))
            Me.ステージ.スライドc.Add(New スライド(4))

            Me.ステージ.スライドc(0).エリアc.Add(New エリア("ツール", エリア.エリアState.オフ))

            Me.ステージ.スライドc(1).エリアc.Add(New エリア("オプション", エリア.エリアState.オフ))

            Me.ステージ.スライドc(2).エリアc.Add(New エリア("署名", エリア.エリアState.オフ))
            Me.ステージ.スライドc(2).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
            Me.ステージ.スライドc(2).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
            Me.ステージ.スライドc(2).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

            Me.ステージ.スライドc(3).エリアc.Add(New エリア("作成", エリア.エリアState.オフ))
            Me.ステージ.スライドc(3).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
            Me.ステージ.スライドc(3).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
            Me.ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

            Me.ステージ.スライドc(4).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
            Me.ステージ.スライドc(4).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
            Me.ステージ.スライドc(4).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

            Me.m_署名の登録 = False

            ' Starting on slide 0 means the first press that does anything is one on "ツール".
            Me.ステージ.スライドc.SetCurrentスライド(0)
        End Sub

        ''' <summary>
        ''' Argments is ignored; only the 署名 control's location and size are passed to App倍率変換.
        ''' </summary>
        Public Overrides Sub Setup(ByVal Argments As String)
            App倍率変換(Me.署名.Location, Me.署名.Size)
        End Sub

        ''' <summary>
        ''' Appends one label for each failed check, separated by vbCrLf, and returns "" only when
        ''' both checks pass. For example, if the flag is still False and the text "abc" is tested
        ''' against the pattern "x*", the result is "署名の登録" &amp; vbCrLf &amp; "署名テキスト". If the flag
        ''' is True and the text matches, the result is "".
        ''' </summary>
        Public Overrides Function 判定(ByVal Argments As String) As String
            Dim A_Argments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            Dim strResult As String

            strResult = ""

            If Not Me.m_署名の登録 Then
                strResult = "署名の登録"
            End If

            ' Like treats the argument as a pattern, so characters such as * and ? in it match any
            ' text instead of themselves. The text is checked even when the dialog path was never
            ' completed.
            If Not (署名.Text Like A_Argments(0)) Then

                If strResult <> "" Then
                    strResult += vbCrLf
                End If

                strResult = strResult + "署名テキスト"

            End If

            Return strResult
        End Function

        ''' <summary>
        ''' The base handler runs first. After that, the area under the press on the current slide
        ''' decides the next slide, and a press outside every listed area changes nothing.
        ''' </summary>
        Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
            MyBase.MainPictureBox_MouseDown(sender, e)

            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "ツール"
                            Me.ステージ.スライドc.SetCurrentスライド(1)
                            Me.ステージ.Show()
                        Case Else
                            '処理無し
                    End Select
                Case 1
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "オプション"
                            Me.ステージ.スライドc.SetCurrentスライド(2)
                            Me.ステージ.Show()
                        Case Else
                            '処理無し
                    End Select
                Case 2
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "署名"
                            Me.ステージ.スライドc.SetCurrentスライド(3)
                            Me.ステージ.Show()

                        ' On slide 2, "OK", "キャンセル" and "閉じる" all return to slide 0 without
                        ' setting the flag; only the full path through slide 4 counts.
                        Case "OK"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()

                        Case "キャンセル"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()

                        Case "閉じる"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                        Case Else
                            '処理無し
                    End Select
                Case 3
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "作成"
                            Me.ステージ.スライドc.SetCurrentスライド(4)
                            Me.ステージ.Show()
                            ' The text box is shown here so the signature can be typed, and it
                            ' stays visible until one of slide 4's three areas is pressed.
                            Me.署名.Visible = True

                        Case "OK"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()

                        Case "キャンセル"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()

                        Case "閉じる"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                        Case Else
                            '処理無し
                    End Select
                Case 4
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "OK"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()

                            ' Once this is set, the path part of 判定 passes from here on.
                            Me.m_署名の登録 = True

                            Me.署名.Visible = False

                        Case "キャンセル"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                            ' Cancelling hides the box but keeps any typed text, and 判定 still
                            ' checks that text.
                            Me.署名.Visible = False

                        Case "閉じる"
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                            Me.署名.Visible = False
                        Case Else
                            '処理無し
                    End Select
            End Select
        End Sub

    End Class
End Namespace
