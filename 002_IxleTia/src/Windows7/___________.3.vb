' Drives a five-slide click simulation whose 判定 passes once プロバイダの追加 has been clicked on slide 3.
' Slides 0 to 2 each have one area that advances to the next slide. On slide 3, キャンセル or 閉じる
' return to slide 2, so that step can be repeated. 判定 ignores its argument.
Imports System.Xml.Serialization

Namespace Windows7
''' <summary>
''' Windows7
''' </summary> 
Public Class 検索プロバイダーの追加
	Inherits Simulation基準

	''' <summary>
	''' True only after プロバイダの追加 is clicked on slide 3; only 初期設定 resets it.
	''' </summary>
	Private m_検索プロバイダーの追加 As Boolean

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
		m_Simulation基準ID = "Windows7.検索プロバイダーの追加"
		m_ArgmentsPattern判定 = ""
		m_ArgmentsPatternSetup = ""

		Me.ステージ.スライドc.Add(New スライド(0))
		Me.ステージ.スライドc.Add(New スライド(1))
		Me.ステージ.スライドc.Add(New スライド(2))
		Me.ステージ.スライドc.Add(New スライド(3))
		' Slide 4 has no areas and no Case in the click handler, so reaching it ends the flow.
		Me.ステージ.スライドc.Add(New スライド(4))

		Me.ステージ.スライドc(0).エリアc.Add(New エリア("検索", エリア.エリアState.オフ))

		Me.ステージ.スライドc(1).エリアc.Add(New エリア("追加プロバイダ", エリア.エリアState.オフ))

		Me.ステージ.スライドc(2).エリアc.Add(New エリア("プロバイダ", エリア.エリアState.オフ))

		Me.ステージ.スライドc(3).エリアc.Add(New エリア("プロバイダの追加", エリア.エリアState.オフ))
		Me.ステージ.スライドc(3).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
		Me.ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

		m_検索プロバイダーの追加 = False

		Me.ステージ.スライドc.SetCurrentスライド(0)
	End Sub

	Public Overrides Sub Setup(Argments As String)
	End Sub

	Public Overrides Function 判定(Argments As String) As String
		' Returns an empty string once the add was confirmed, and otherwise returns the task name
		' as the failure text.
		If m_検索プロバイダーの追加 Then
			Return ""
		Else
			Return "検索プロバイダーの追加"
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
					Case "追加プロバイダ"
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
					Case Else
						'なにもしない
				End Select
			Case 3
				Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
					Case "プロバイダの追加"
						Me.ステージ.スライドc.SetCurrentスライド(4)
						Me.ステージ.Show()
						' The flag is set on the same click that leaves slide 3, so going back
						' later cannot undo it.
						m_検索プロバイダーの追加 = True
					Case "キャンセル", "閉じる"
						Me.ステージ.スライドc.SetCurrentスライド(2)
						Me.ステージ.Show()
					Case Else
						'なにもしない
				End Select
		End Select
	End Sub

End Class
End Namespace
