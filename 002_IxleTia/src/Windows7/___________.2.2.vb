' Drives a six-slide click simulation whose 判定 passes once 既定の設定 has been clicked on slide 3.
' Clicks on named areas step the stage forward from slide 0 to slide 4 and then to slide 5. On
' slides 2 and 3, キャンセル or 閉じる go back to slide 0 without setting the flag, so the flow restarts.
' 判定 ignores its argument.
Imports System.Xml.Serialization

Namespace Windows7
''' <summary>
''' Windows7
''' </summary> 
Public Class 既定の検索プロバイダー
	Inherits Simulation基準

	''' <summary>
	''' Becomes True when 既定の設定 is clicked on slide 3 and stays True, since only 初期設定 resets it.
	''' </summary>
	Private m_既定の検索プロバイダー As Boolean

	Public Sub New()

		' この呼び出しはデザイナーで必要です。
		InitializeComponent()

		' InitializeComponent() 呼び出しの後で初期化を追加してください。
	End Sub

	''' <summary>
	''' 初期設定
	''' </summary>
	''' <remarks></remarks>
	Protected Overrides Sub 初期設定()
		m_Simulation基準ID = "Windows7.既定の検索プロバイダー"
		m_ArgmentsPattern判定 = ""
		m_ArgmentsPatternSetup = ""

		Me.ステージ.スライドc.Add(New スライド(0))
		Me.ステージ.スライドc.Add(New スライド(1))
		Me.ステージ.スライドc.Add(New スライド(2))
		Me.ステージ.スライドc.Add(New スライド(3))
		Me.ステージ.スライドc.Add(New スライド(4))
		' Slide 5 gets no areas and has no Case in MainPictureBox_MouseDown, so once it is
		' reached, further clicks change no slide.
		Me.ステージ.スライドc.Add(New スライド(5))

		Me.ステージ.スライドc(0).エリアc.Add(New エリア("検索", エリア.エリアState.オフ))

		Me.ステージ.スライドc(1).エリアc.Add(New エリア("既定の設定", エリア.エリアState.オフ))

		Me.ステージ.スライドc(2).エリアc.Add(New エリア("プロバイダ", エリア.エリアState.オフ))
		Me.ステージ.スライドc(2).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
		Me.ステージ.スライドc(2).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

		' Slide 3 reuses the area name 既定の設定 from slide 1. The click handler tells them apart by
		' slide ID, and only this one sets the flag.
		Me.ステージ.スライドc(3).エリアc.Add(New エリア("既定の設定", エリア.エリアState.オフ))
		Me.ステージ.スライドc(3).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
		Me.ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

		Me.ステージ.スライドc(4).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
		Me.ステージ.スライドc(4).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

		m_既定の検索プロバイダー = False

		Me.ステージ.スライドc.SetCurrentスライド(0)
	End Sub

	Public Overrides Sub Setup(Argments As String)
	End Sub

	Public Overrides Function 判定(Argments As String) As String
		' An empty string is the passing result; any other text names the unfinished task.
		If m_既定の検索プロバイダー Then
			Return ""
		Else
			Return "既定の検索プロバイダー"
		End If

	End Function

	''' <summary>
	''' MainPictureBox MouseDown時の処理
	''' </summary>
	''' <param name="sender"></param>
	''' <param name="e"></param>
	''' <remarks>エリアを判定して、その結果により次の処理を行う</remarks>
	Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
		MyBase.MainPictureBox_MouseDown(sender, e)

		Select Case Me.ステージ.スライドc.Currentスライド.スライドID
			Case 0
				Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
					Case "検索"
						Me.ステージ.スライドc.SetCurrentスライド(1)
						Me.ステージ.Show()
					Case Else
						'なにもしない
				End Select
			Case 1
				Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
					Case "既定の設定"
						Me.ステージ.スライドc.SetCurrentスライド(2)
						Me.ステージ.Show()
					Case Else
						'なにもしない
				End Select
			Case 2
				Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
					Case "プロバイダ"
						Me.ステージ.スライドc.SetCurrentスライド(3)
						Me.ステージ.Show()
					Case "キャンセル"
						Me.ステージ.スライドc.SetCurrentスライド(0)
						Me.ステージ.Show()
					Case "閉じる"
						Me.ステージ.スライドc.SetCurrentスライド(0)
						Me.ステージ.Show()
					Case Else
						'なにもしない
				End Select
			Case 3
				Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
					Case "既定の設定"
						Me.ステージ.スライドc.SetCurrentスライド(4)
						Me.ステージ.Show()
						m_既定の検索プロバイダー = True
					Case "キャンセル"
						Me.ステージ.スライドc.SetCurrentスライド(0)
						Me.ステージ.Show()
					Case "閉じる"
						Me.ステージ.スライドc.SetCurrentスライド(0)
						Me.ステージ.Show()
					Case Else
						'なにもしない
				End Select
			' Both areas on slide 4 lead to slide 5. The flag was already set on the way in, so
			' how slide 4 is left does not change the grade.
			Case 4
				Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
					Case "キャンセル"
						Me.ステージ.スライドc.SetCurrentスライド(5)
						Me.ステージ.Show()
					Case "閉じる"
						Me.ステージ.スライドc.SetCurrentスライド(5)
						Me.ステージ.Show()
					Case Else
						'なにもしない
				End Select
		End Select
	End Sub

End Class
End Namespace
