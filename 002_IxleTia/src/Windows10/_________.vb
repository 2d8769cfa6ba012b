' Simulates renaming a start menu group. Clicks open the start menu and then the group name;
' typing the expected name "ツール" into txtアプリ名 and pressing Enter completes the task, and one more
' click on slide 3 moves to the final slide. The mouse handler drives slides 0, 1 and 3, while the
' KeyDown handler alone drives slide 2. 判定 returns "グループ名を付ける" until the Enter step succeeds.
Imports System.Windows.Forms
Namespace Windows10
Public Class グループ名を付ける
	Inherits IxleTia.Simulation基準

	Private m_グループ名を付ける As Boolean 'ディクラレーション
	Private m_グループ名 As String
	Protected Overrides Sub 初期設定()
		Me.m_Simulation基準ID = "Windows10.グループ名を付ける"
		Me.m_ArgmentsPattern判定 = ""
		Me.m_ArgmentsPatternSetup = ""
		'スライドの設定
		Me.ステージ.スライドc.Add(5) '要素数を指定(スライドの数)
		Me.ステージ.スライドc(0).エリアc.Add("スタートボタン") 'エリアの設定(デフォルトの「エリア外」を使う)
		Me.ステージ.スライドc(1).エリアc.Add("グループ名")
		' Slide 3 gets an エリア外 area and a 対象外 area; 対象外 is flagged with エリア判定対象外 and listed in
		' エリア外's エリア判定対象外エリア array, and a click that resolves to エリア外 there leads to slide 4.
		Me.ステージ.スライドc(3).エリアc.Add(New String() {"エリア外", "対象外"})
		Me.ステージ.スライドc(3).エリアc.FindByName("対象外").エリア判定対象外 = True
		Me.ステージ.スライドc(3).エリアc.FindByName("エリア外").エリア判定対象外エリア = New エリア() {Me.ステージ.スライドc(3).エリアc.FindByName("対象外")}
		'初期化
		Me.m_グループ名を付ける = False
		' The text in txtアプリ名 is compared with this value when Enter is pressed on slide 2.
		Me.m_グループ名 = "ツール"
		Me.ステージ.スライドc.SetCurrentスライド(0)
	End Sub

	Public Overrides Sub Setup(ByVal Argments As String)

	End Sub

	Public Overrides Function 判定(ByVal Argments As String) As String
		Dim i_ユーザー操作 As String = ""
		If Me.m_グループ名を付ける = False Then
			i_ユーザー操作 = "グループ名を付ける"
		End If
		Return i_ユーザー操作
	End Function

	''' <summary>
	''' This is the same alternating gate as in the other simulations: only odd-numbered MouseDowns
	''' run the Select, while KeyDown is not gated.
	''' </summary>
	Private flag As Boolean
	Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MainPictureBox.MouseDown
		Call MyBase.MainPictureBox_MouseDown(sender, e)
		If Me.flag = True Then
			Me.flag = False
		Else
			Me.flag = True
			Select Case Me.ステージ.スライドc.Currentスライド.スライドID
				Case 0
					Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
						Case "スタートボタン"
							Me.ステージ.スライドc.SetCurrentスライド(1)
							Me.ステージ.Show()
						Case Else
					End Select
				Case 1
					Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
						Case "グループ名"
							Me.ステージ.スライドc.SetCurrentスライド(2)
							Me.ステージ.Show()
							' The text box is shown and focused so that key presses on slide 2
							' reach アプリの検索_KeyDown.
							Me.txtアプリ名.Visible = True
							Me.txtアプリ名.Focus()
						Case Else
					End Select
				' Mouse clicks on slide 2 do nothing; only Enter in the text box moves on.
				Case 2
				Case 3
					Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
						Case "エリア外"
							Me.ステージ.スライドc.SetCurrentスライド(4)
							Me.ステージ.Show()
						Case Else
					End Select
			End Select
		End If
	End Sub

	Private Sub txtアプリ名_TextChanged(sender As Object, e As EventArgs) Handles txtアプリ名.TextChanged
	End Sub
	Private Sub アプリの検索_KeyDown(sender As Object, e As KeyEventArgs) Handles txtアプリ名.KeyDown
		Select Case Me.ステージ.スライドc.Currentスライド.スライドID
			Case 2
				' KeyData includes modifier keys, so Shift+Enter or Ctrl+Enter does not match.
				If e.KeyData = Keys.Enter Then                      'エンターキー入力
					' An empty expected name never matches. Any other wrong text leaves the slide
					' and the text box unchanged, so the user can retype.
					If Me.m_グループ名 <> "" AndAlso Me.txtアプリ名.Text = Me.m_グループ名 Then '指定されたアプリ名を入力した
						Me.ステージ.スライドc.SetCurrentスライド(3)
						Me.ステージ.Show()
						Me.m_グループ名を付ける = True
						Me.txtアプリ名.Visible = False
					End If
				End If
		End Select
	End Sub
End Class
End Namespace
