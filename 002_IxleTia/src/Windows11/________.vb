' Runs a six-slide click-through for adding a favourite. Slide 0 opens a dialog on slide 1. There,
' フォルダ goes to folder choice on slide 3, 完了 goes to slide 2, and 削除 returns to slide 0. On slide
' 3, お気に入りバー goes back to slide 1, and その他のお気に入り goes to slide 4. On slide 4, 完了 reaches slide 5
' and sets the flag that 判定 reads, while 削除 returns to slide 0.
Namespace Windows11
Public Class お気に入りに追加
    Inherits Simulation基準
    Private m_お気に入りに追加 As Boolean
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows11.お気に入りに追加"

        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(6)

        ステージ.スライドc(0).エリアc.Add("お気に入りに追加")
        ステージ.スライドc(1).エリアc.Add({"フォルダ", "完了", "削除"})
        ステージ.スライドc(3).エリアc.Add({"お気に入りバー", "その他のお気に入り"})
        ステージ.スライドc(4).エリアc.Add({"完了", "削除"})

        m_お気に入りに追加 = False

        '初期スライド設定
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub


    Public Overrides Sub Setup(ByVal Argments As String)
        Return
    End Sub
    ''' <summary>
    ''' An empty result means the flag was set. Otherwise it returns the task name.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_お気に入りに追加 = True Then
            Return ""
        Else
            Return "お気に入りに追加"
        End If
    End Function
    ''' <summary>
    ''' Flips on every mouse-down. Only calls that find it False are acted on, so of calls 1, 2, 3,
    ''' 4, only 1 and 3 change slides.
    ''' </summary>
    Private flag As Boolean
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseDown
        ' The base handler still runs on every call, because it comes before the flag check.
        MyBase.MainPictureBox_MouseDown(sender, e)
        If flag Then
            flag = False
            Exit Sub
        Else
            flag = True
        End If
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case area.Name
                    Case "お気に入りに追加"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select
            Case 1
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case area.Name
                    Case "フォルダ"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                    Case "完了"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case "削除"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select

            ' Slide 2, reached by 完了 on slide 1, has no handling. Clicks there change nothing, and
            ' the flag stays False.
            Case 2

            Case 3
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case area.Name
                    Case "お気に入りバー"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case "その他のお気に入り"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                End Select
            Case 4
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case area.Name
                    Case "完了"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show()
                        ' This is the only place the completion flag becomes True.
                        m_お気に入りに追加 = True
                    Case "削除"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select

        End Select


    End Sub
End Class
End Namespace
