' Simulates opening a collection through a series of clicks. 初期設定 builds slides with named
' clickable areas, MouseDown moves between slides according to the area that was hit, and 判定
' reports whether the goal was reached. The field m_コレクションを開く links these methods: it starts
' False, the "ページ" click on slide 3 sets it, and 判定 reads it.
Namespace Windows11
Public Class コレクションを開く
    Inherits Simulation基準

    Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Dim m_コレクションを開く As Boolean

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "Windows11.コレクションを開く"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(5)

        ステージ.スライドc(0).エリアc.Add({"コレクション", "設定"})
        ステージ.スライドc(1).エリアc.Add("コレクション")
        ステージ.スライドc(2).エリアc.Add("コレクション名")
        ステージ.スライドc(3).エリアc.Add("ページ")

        ' Cleared so that 判定 reports the task as unfinished until the click sequence reaches slide
        ' 4.
        m_コレクションを開く = False

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    ''' <summary>
    ''' Returns an empty string once the collection has been opened, otherwise the display name
    ''' "コレクションを開く".
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String

        Const Tag表示名 As String = "コレクションを開く"

        判定 = ""

        If Not m_コレクションを開く Then
            判定 = Tag表示名
        End If

    End Function

    Dim flag As Boolean

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)

        ' Every second press is dropped. One press sets flag and navigates, and the next press
        ' only clears flag and returns, so navigation runs on alternate presses.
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
                    Case "コレクション名"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                    Case Else

                End Select
            ' This is the only step that marks success. Slide 4 has no areas and no Case of its
            ' own, so further clicks after reaching it change nothing.
            Case 3
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case area
                    Case "ページ"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                        m_コレクションを開く = True
                    Case Else

                End Select
           
        End Select

    End Sub

End Class
End Namespace
