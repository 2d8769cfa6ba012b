' Simulates starting a new collection and naming it. 初期設定 defines slides with clickable areas,
' MouseDown advances through them by the area that was hit, and 判定 checks the outcome. Besides the
' m_コレクションの開始 flag, 判定 reads the txtコレクション名 text box. The slide 2 click reveals the box for
' typing, and the slide 4 "解除" click hides it again.
Namespace Windows11
Public Class コレクションの開始
    Inherits Simulation基準

    Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Dim m_コレクションの開始 As Boolean

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "Windows11.コレクションの開始"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(6)

        ステージ.スライドc(0).エリアc.Add({"コレクション", "設定"})
        ステージ.スライドc(1).エリアc.Add("コレクション")
        ステージ.スライドc(2).エリアc.Add({"コレクション開始1", "コレクション開始2"})
        ステージ.スライドc(3).エリアc.Add({"現在のページ追加1", "現在のページ追加2"})
        ステージ.スライドc(4).エリアc.Add("解除")

        ' Starts unfinished. Only a "現在のページ追加" click on slide 3 sets it.
        m_コレクションの開始 = False

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Private Sub アプリの検索_Load(sender As Object, e As EventArgs) Handles Me.Load
        位置とサイズを自動調整するコントロール = New Control() {txtコレクション名}
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    ''' <summary>
    ''' Builds a CrLf-separated list of unmet goals, where an empty result means success. For
    ''' example, with the flag still False and the box holding "abc", it returns "コレクションの開始" +
    ''' vbCrLf + "コレクション名". With the flag True and the text exactly "情報収集", it returns "".
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String

        Const Tag表示名 As String = "コレクションの開始"
        判定 = ""

        If Not m_コレクションの開始 Then
            判定 = Tag表示名
        End If

        If txtコレクション名.Text <> "情報収集" Then
            ' The separator is added only when an earlier entry exists, so a lone name failure
            ' returns just "コレクション名" with no leading line break.
            If 判定 <> "" Then 判定 += vbCrLf
            判定 += "コレクション名"
        End If

    End Function
    Dim flag As Boolean

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)

        ' Alternate presses are ignored. One press sets flag and navigates, and the following
        ' press clears it and returns early.
        If flag Then
            flag = False
            Return
        End If

        flag = True

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim area=ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case area
                    Case "コレクション"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case "設定"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case Else

                End Select
            Case 1
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case area
                    Case "コレクション"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case Else

                End Select
            Case 2
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case area
                    Case "コレクション開始1","コレクション開始2"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                        ' Selects the existing text first so that typing replaces it, then shows
                        ' the box, raises it above the picture and focuses it.
                        txtコレクション名.SelectAll()
                        txtコレクション名.Visible = True
                        txtコレクション名.BringToFront()
                        txtコレクション名.Focus()
                    Case Else

                End Select
            Case 3
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case area
                    Case "現在のページ追加1","現在のページ追加2"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                        m_コレクションの開始 = True
                    Case Else

                End Select
            Case 4
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case area
                    Case "解除"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show()
                        ' The box is hidden but its text is kept, so 判定 still checks the name that
                        ' was entered earlier.
                        txtコレクション名.Visible = False
                    Case Else

                End Select

        End Select

    End Sub

End Class
End Namespace
