' Simulates a keyword search in a search box, with a choice of search provider and an optional
' suggestion. Setup reads the expected keyword pattern and the text box geometry, and 初期設定 builds
' nine slides. The MouseDown, KeyDown and TextChanged handlers move between slides and write the
' three result fields that 判定 compares against the expected provider and suggestion flag. A search
' from slide 1 or 3 records ヤフー, and one from slide 2 or 4 records グーグル. Slides 3 and 4 are
' reached once the typed text matches, and slides 5 to 8 are end states with no areas.
Namespace Windows7
Partial Public Class キーワード検索

    ''' <summary>
    ''' Typed text is tested against this value with Like, so any wildcard characters given in Setup
    ''' match variable text.
    ''' </summary>
    Private m_キーワード As String
    Private m_キーワード検索 As Boolean
    ''' <summary>
    ''' Written only when a search completes, together with the completion flag. Until then it holds
    ''' no value.
    ''' </summary>
    Private m_検索プロバイダー As String
    ''' <summary>
    ''' True only when the search ends through the キーワード suggestion area on slide 3 or 4.
    ''' </summary>
    Private m_サジェスション機能 As Boolean

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "Windows7.キーワード検索"
        m_ArgmentsPattern判定 = "検索プロバイダー As String, サジェスション機能 As Boolean"
        ' Setup reads these back by position: 0 is the keyword, 1 and 2 are width and height, and
        ' 3 and 4 are X and Y.
        m_ArgmentsPatternSetup = "キーワード As String, Optional W As Integer = 277, Optional H As Integer = 19, Optional X As Integer = 691, Optional Y As Integer = 39"

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))
        ステージ.スライドc.Add(New スライド(4))
        ステージ.スライドc.Add(New スライド(5))
        ステージ.スライドc.Add(New スライド(6))
        ステージ.スライドc.Add(New スライド(7))
        ステージ.スライドc.Add(New スライド(8))

        ステージ.スライドc(0).エリアc.Add(New エリア("検索プロバイダー", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("グーグル", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("検索実行", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("ヤフー", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("検索実行", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("キーワード", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("グーグル", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("検索実行", エリア.エリアState.オフ))
        ステージ.スライドc(4).エリアc.Add(New エリア("キーワード", エリア.エリアState.オフ))
        ステージ.スライドc(4).エリアc.Add(New エリア("ヤフー", エリア.エリアState.オフ))
        ステージ.スライドc(4).エリアc.Add(New エリア("検索実行", エリア.エリアState.オフ))

        ' Only the completion flag is reset here. The provider and suggestion fields are written
        ' when a search completes.
        m_キーワード検索 = False

        ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

        Dim list指定 As ArrayList
                
        list指定 = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)

        ' With only a keyword passed, the defaults make the box 277 by 19 at position 691, 39.
        m_キーワード = list指定(0)

        Me.キーワード.Size = New Size(list指定(1), list指定(2))
        Me.キーワード.Location = New Point(list指定(3), list指定(4))
        ' Size and location are assigned first, so Dalrorio.App倍率変換 receives the values just set.
        Dalrorio.App倍率変換(キーワード.Location, キーワード.Size)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String

        Dim 返答 As String
        Dim list指定 As ArrayList

        ' Index 0 is the expected provider name and index 1 is the expected suggestion flag, in
        ' the order of m_ArgmentsPattern判定.
        list指定 = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

        返答 = ""
        ' Each unmet item appends its label, separated by vbCrLf, so an empty result means
        ' everything matched. For example, no search and a wrong provider yield キーワード検索の実行, a line
        ' break, then 検索プロバイダー.
        If m_キーワード検索 = False Then
            返答 = "キーワード検索の実行"
        End If

        If m_検索プロバイダー <> list指定(0) Then
            If 返答 <> "" Then 返答 = 返答 & vbCrLf
            返答 = 返答 & "検索プロバイダー"
        End If
        If m_サジェスション機能 <> list指定(1) Then
            If 返答 <> "" Then 返答 = 返答 & vbCrLf
            返答 = 返答 & "サジェスション機能"
        End If

        Return 返答

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)
        Dim エリア名 As String

        ' Slide 0 only opens the search box. Slides 1 to 4 handle provider switching, searching
        ' and suggestions, and slides 5 to 8 have no case, so clicks there are ignored.
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                エリア名 = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    ' The text box is shown and focused here, so typing reaches it. Its KeyDown
                    ' and TextChanged handlers act only on slides 1 to 4.
                    Case "検索プロバイダー"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()

                        キーワード.Visible = True
                        キーワード.Focus()
                    Case Else
                End Select
            Case 1
                エリア名 = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    ' Slide 1 offers a switch to グーグル and records ヤフー when a search runs from it;
                    ' slide 2 is the reverse. Switching between 1 and 2 keeps the typed text.
                    Case "グーグル"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case "検索実行"
                        ' A non-matching text leaves the slide and all fields unchanged.
                        If キーワード.Text Like m_キーワード Then
                            ステージ.スライドc.SetCurrentスライド(5)
                            ステージ.Show()

                            キーワード.Visible = False
                            m_キーワード検索 = True
                            m_検索プロバイダー = "ヤフー"
                            m_サジェスション機能 = False
                        End If
                    Case Else
                End Select
            Case 2
                エリア名 = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "ヤフー"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case "検索実行"
                        If キーワード.Text Like m_キーワード Then
                            ステージ.スライドc.SetCurrentスライド(6)
                            ステージ.Show()

                            キーワード.Visible = False
                            m_キーワード検索 = True
                            m_検索プロバイダー = "グーグル"
                            m_サジェスション機能 = False
                        End If
                    Case Else
                End Select
            Case 3
                エリア名 = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    ' Clicking the suggestion completes the search without rechecking the typed
                    ' text. It is the only path that sets the suggestion flag to True.
                    Case "キーワード"
                        ステージ.スライドc.SetCurrentスライド(7)
                        ステージ.Show()

                        キーワード.Visible = False
                        m_キーワード検索 = True
                        m_検索プロバイダー = "ヤフー"
                        m_サジェスション機能 = True
                    ' Switching provider on slides 3 and 4 moves between 3 and 4, not back to 1
                    ' and 2, so the suggestion area stays available.
                    Case "グーグル"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                    Case "検索実行"
                        If キーワード.Text Like m_キーワード Then
                            ステージ.スライドc.SetCurrentスライド(5)
                            ステージ.Show()

                            キーワード.Visible = False
                            m_キーワード検索 = True
                            m_検索プロバイダー = "ヤフー"
                            m_サジェスション機能 = False
                        End If
                    Case Else
                End Select
            Case 4
                エリア名 = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "キーワード"
                        ステージ.スライドc.SetCurrentスライド(8)
                        ステージ.Show()

                        キーワード.Visible = False
                        m_キーワード検索 = True
                        m_検索プロバイダー = "グーグル"
                        m_サジェスション機能 = True
                    Case "ヤフー"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                    Case "検索実行"
                        If キーワード.Text Like m_キーワード Then
                            ステージ.スライドc.SetCurrentスライド(6)
                            ステージ.Show()

                            キーワード.Visible = False
                            m_キーワード検索 = True
                            m_検索プロバイダー = "グーグル"
                            m_サジェスション機能 = False
                        End If
                    Case Else
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Enter runs the same search as 検索実行 on the current slide, with the same Like check, target
    ''' slide and recorded provider. Other keys and slides are ignored.
    ''' </summary>
    Private Sub キーワード_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles キーワード.KeyDown

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 1
                If e.KeyValue = Keys.Enter Then
                    If キーワード.Text Like m_キーワード Then
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show()

                        キーワード.Visible = False
                        m_キーワード検索 = True
                        m_検索プロバイダー = "ヤフー"
                        m_サジェスション機能 = False
                    End If
                End If
            Case 2
                If e.KeyValue = Keys.Enter Then
                    If キーワード.Text Like m_キーワード Then
                        ステージ.スライドc.SetCurrentスライド(6)
                        ステージ.Show()

                        キーワード.Visible = False
                        m_キーワード検索 = True
                        m_検索プロバイダー = "グーグル"
                        m_サジェスション機能 = False
                    End If
                End If
            Case 3
                If e.KeyValue = Keys.Enter Then
                    If キーワード.Text Like m_キーワード Then
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show()

                        キーワード.Visible = False
                        m_キーワード検索 = True
                        m_検索プロバイダー = "ヤフー"
                        m_サジェスション機能 = False
                    End If
                End If
            Case 4
                If e.KeyValue = Keys.Enter Then
                    If キーワード.Text Like m_キーワード Then
                        ステージ.スライドc.SetCurrentスライド(6)
                        ステージ.Show()

                        キーワード.Visible = False
                        m_キーワード検索 = True
                        m_検索プロバイダー = "グーグル"
                        m_サジェスション機能 = False
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Matching text on slide 1 or 2 advances to slide 3 or 4, which add the suggestion area. For
    ''' instance, with a keyword pattern of 天気*, typing 天気 on slide 2 moves to slide 4. On slides 3
    ''' and 4 further edits do nothing, so text that no longer matches does not return to 1 or 2.
    ''' </summary>
    Private Sub キーワード_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles キーワード.TextChanged

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 1
                If キーワード.Text Like m_キーワード Then
                    ステージ.スライドc.SetCurrentスライド(3)
                    ステージ.Show()
                End If
            Case 2
                If キーワード.Text Like m_キーワード Then
                    ステージ.スライドc.SetCurrentスライド(4)
                    ステージ.Show()
                End If
            Case 3

            Case 4

        End Select

    End Sub

End Class
End Namespace
