' Simulates pinning an app to the start screen across eight slides: start button, full app list,
' letter index, letter, a right-click on the app, the pin menu entry, then a click off the menu.
' MouseDown acts only on alternate clicks through flag and moves one slide per matching area. 判定
' returns "スタート画面にピン留め" until the pin entry is clicked, and Setup does nothing with its argument.
Imports System.Windows.Forms
Namespace Windows10
Public Class スタート画面にピン留め
	Inherits IxleTia.Simulation基準

	Private m_スタート画面にピン留め As Boolean 'ディクラレーション
	Protected Overrides Sub 初期設定()
		Me.m_Simulation基準ID = "Windows10.スタート画面にピン留め"
		Me.m_ArgmentsPattern判定 = ""
		Me.m_ArgmentsPatternSetup = ""
		'スライドの設定
		Me.ステージ.スライドc.Add(8) '要素数を指定(スライドの数)
		Me.ステージ.スライドc(0).エリアc.Add("スタートボタン") 'エリアの設定(デフォルトの「エリア外」を使う)
		Me.ステージ.スライドc(1).エリアc.Add("すべてのアプリ")
		Me.ステージ.スライドc(2).エリアc.Add(New String() {"アルファベット1", "アルファベット2"})
		Me.ステージ.スライドc(3).エリアc.Add("アルファベット")
		Me.ステージ.スライドc(4).エリアc.Add("アプリ")
		Me.ステージ.スライドc(5).エリアc.Add("スタート画面にピン留め")
		' As in the group naming simulation, 対象外 is flagged and listed in エリア外's エリア判定対象外エリア, and
		' a click that resolves to エリア外 on slide 6 moves to the final slide 7.
		Me.ステージ.スライドc(6).エリアc.Add(New String() {"エリア外", "対象外"})
		Me.ステージ.スライドc(6).エリアc.FindByName("対象外").エリア判定対象外 = True
		Me.ステージ.スライドc(6).エリアc.FindByName("エリア外").エリア判定対象外エリア = New エリア() {Me.ステージ.スライドc(6).エリアc.FindByName("対象外")}
		'初期化
		Me.m_スタート画面にピン留め = False
		Me.ステージ.スライドc.SetCurrentスライド(0)
	End Sub

	Public Overrides Sub Setup(ByVal Argments As String)

	End Sub

	Public Overrides Function 判定(ByVal Argments As String) As String
		Dim i_ユーザー操作 As String = ""
		If Me.m_スタート画面にピン留め = False Then
			i_ユーザー操作 = "スタート画面にピン留め"
		End If
		Return i_ユーザー操作
	End Function

	''' <summary>
	''' Every MouseDown flips this first, even a right-click or a miss, so a right-click on the app
	''' that falls on an ignored turn does nothing, and the next click is the one handled.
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
						Case "すべてのアプリ"
							Me.ステージ.スライドc.SetCurrentスライド(2)
							Me.ステージ.Show()
						Case Else
					End Select
				Case 2
					Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
						Case "アルファベット1", "アルファベット2"
							Me.ステージ.スライドc.SetCurrentスライド(3)
							Me.ステージ.Show()
						Case Else
					End Select
				Case 3
					Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
						Case "アルファベット"
							Me.ステージ.スライドc.SetCurrentスライド(4)
							Me.ステージ.Show()
						Case Else
					End Select
				Case 4
					Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
						Case "アプリ"
							' The mouse button matters only here: a left click on the app area
							' uses up a handled click but stays on slide 4.
							If e.Button = MouseButtons.Right Then
								Me.ステージ.スライドc.SetCurrentスライド(5)
								Me.ステージ.Show()
							End If
						Case Else
					End Select
				Case 5
					Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
						Case "スタート画面にピン留め"
							Me.ステージ.スライドc.SetCurrentスライド(6)
							Me.ステージ.Show()
							' Set when the menu entry is clicked, so 判定 already returns empty
							' while slide 6 still waits for the closing click.
							Me.m_スタート画面にピン留め = True
						Case Else
					End Select
				' Slide 7 has no case and no areas, so it is the end state.
				Case 6
					Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
						Case "エリア外"
							Me.ステージ.スライドc.SetCurrentスライド(7)
							Me.ステージ.Show()
						Case Else
					End Select
			End Select
		End If
	End Sub
End Class
End Namespace
