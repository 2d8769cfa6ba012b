' Runs an eight-slide click-through for clearing browsing data, with two routes to the clear
' dialog on slide 6. One route goes 1→2→3 via 履歴, and the other goes 1→4→5 via 設定. The combo box
' cmb時間の範囲 is shown only while slide 6 is displayed. 判定 requires both the completed clear and the
' combo text "すべての期間", listing each missing item on its own line.
Imports IxleTia.Windows11
Namespace Windows11

Public Class 閲覧データのクリア
    Inherits Simulation基準

    Private m_閲覧データのクリア As Boolean
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows11.閲覧データのクリア"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(8)
        ステージ.スライドc(0).エリアc.Add("設定")
        ステージ.スライドc(1).エリアc.Add({"履歴", "設定"})
        ステージ.スライドc(2).エリアc.Add("その他のオプション")
        ステージ.スライドc(3).エリアc.Add("閲覧データをクリア")
        ステージ.スライドc(4).エリアc.Add("プライバシー検索サービス")
        ステージ.スライドc(5).エリアc.Add("クリアするデータの選択")
        ステージ.スライドc(6).エリアc.Add({"今すぐクリア", "キャンセル"})

        ' Set only by 今すぐクリア on slide 6.
        m_閲覧データのクリア = False

        '初期スライド設定
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    '初期設定を行う
    Private Sub アプリの検索_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        位置とサイズを自動調整するコントロール = {cmb時間の範囲}

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
        Return
    End Sub
    ''' <summary>
    ''' Checks two things independently. With the flag False and another range selected, the result
    ''' is "閲覧データのクリア", a CRLF, then "時間の範囲". The combo text is read when 判定 is called, not when the
    ''' clear happens.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim 出力 As String = ""
        If m_閲覧データのクリア = False Then
            出力 += "閲覧データのクリア"
        End If
        If cmb時間の範囲.Text <> "すべての期間" Then
            If 出力 <> "" Then
                出力 += vbCrLf
            End If
            出力 += "時間の範囲"
        End If

        Return 出力
    End Function
    ''' <summary>
    ''' Alternates on each call, so only every second mouse-down after the base handler reaches the
    ''' slide logic.
    ''' </summary>
    Private flag As Boolean
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseDown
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
                    Case "設定"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select
            Case 1
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case area.Name
                    Case "履歴"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case "設定"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                End Select
            Case 2
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case area.Name
                    Case "その他のオプション"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                End Select
            Case 3
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case area.Name
                    Case "閲覧データをクリア"
                        ステージ.スライドc.SetCurrentスライド(6)
                        ステージ.Show()
                        ' Both routes into slide 6 make the combo box visible, and both exits from
                        ' slide 6 hide it again.
                        cmb時間の範囲.Visible = True
                End Select
            Case 4
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case area.Name
                    Case "プライバシー検索サービス"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show()
                End Select
            Case 5
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case area.Name
                    Case "クリアするデータの選択"
                        ステージ.スライドc.SetCurrentスライド(6)
                        ステージ.Show()
                        cmb時間の範囲.Visible = True
                End Select
            Case 6
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case area.Name
                    Case "今すぐクリア"
                        ステージ.スライドc.SetCurrentスライド(7)
                        ステージ.Show()
                        m_閲覧データのクリア = True
                        cmb時間の範囲.Visible = False
                    ' Cancel returns to slide 5, where クリアするデータの選択 reopens the dialog. The flag is
                    ' left unchanged.
                    Case "キャンセル"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show()
                        cmb時間の範囲.Visible = False
                End Select

        End Select


    End Sub

End Class
End Namespace
