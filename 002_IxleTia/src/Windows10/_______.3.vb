' Walks the user through starting an app from the start menu's full list. 初期設定 defines six slides
' whose areas lead from the start button through the list and a letter index to the app. MouseDown
' moves one slide per matching click, and 判定 returns "アプリの起動" until slide 5 is reached. Setup and
' 判定 ignore their Argments.
Imports System.Windows.Forms
Namespace Windows10
Public Class すべてのアプリ
	Inherits IxleTia.Simulation基準

	Private m_アプリの起動 As Boolean 'ディクラレーション
	Protected Overrides Sub 初期設定()
		Me.m_Simulation基準ID = "Windows10.すべてのアプリ"
		Me.m_ArgmentsPattern判定 = ""
		Me.m_ArgmentsPatternSetup = ""
		'スライドの設定
		Me.ステージ.スライドc.Add(6) '要素数を指定(スライドの数)
		Me.ステージ.スライドc(0).エリアc.Add("スタートボタン") 'エリアの設定(デフォルトの「エリア外」を使う)
		Me.ステージ.スライドc(1).エリアc.Add("すべてのアプリ")
		' Slide 2 gets two areas, and a click on either one advances to slide 3, as the Case on
		' both names below shows.
		Me.ステージ.スライドc(2).エリアc.Add(New String() {"アルファベット1", "アルファベット2"})
		Me.ステージ.スライドc(3).エリアc.Add("アルファベット")
		Me.ステージ.スライドc(4).エリアc.Add("アプリ")
		'初期化
		Me.m_アプリの起動 = False
		Me.ステージ.スライドc.SetCurrentスライド(0)
	End Sub

	Public Overrides Sub Setup(ByVal Argments As String)

	End Sub

	Public Overrides Function 判定(ByVal Argments As String) As String
		Dim i_ユーザー操作 As String = ""
		If Me.m_アプリの起動 = False Then
			i_ユーザー操作 = "アプリの起動"
		End If
		Return i_ユーザー操作
	End Function

	''' <summary>
	''' Flipped by every MouseDown before anything else, so only alternate clicks are acted on:
	''' clicks 1, 3 and 5 are handled and 2, 4 and 6 are ignored, even when the handled click missed
	''' every area.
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
							Me.ステージ.スライドc.SetCurrentスライド(5)
							Me.ステージ.Show()
							' Slide 5 has no areas and no case, so this is the last state change,
							' and 判定 returns an empty string from here on.
							Me.m_アプリの起動 = True
						Case Else
					End Select
			End Select
		End If
	End Sub
End Class
End Namespace
