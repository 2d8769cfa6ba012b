' Drives a four-slide click simulation and grades it on a completion flag plus three typed values.
' Clicks on named areas move the stage from slide 0 to the list slide 1, then to the form slide 2,
' where the three text boxes are visible, and on to the final slide 3. Every exit from slide 2 or
' slide 3 hides the boxes again. Only アドレス帳に追加 with all three boxes filled sets m_新しい連絡先の登録. 判定
' then reports that flag and any box whose text fails its pattern.
Imports System.Xml.Serialization

Namespace Windows7
''' <summary>
''' Windows7
''' </summary> 
Public Class 新しい連絡先の登録
	Inherits Simulation基準

	''' <summary>
	''' Set only when slide 2's add succeeds with all three boxes filled. Only 初期設定 resets it to
	''' False, so closing afterwards leaves it True.
	''' </summary>
	Private m_新しい連絡先の登録 As Boolean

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
		m_Simulation基準ID = "Windows7.新しい連絡先の登録"
		' 判定 reads these three arguments by position 0, 1 and 2 from GetArgments, in this order.
		m_ArgmentsPattern判定 = "姓 As String,名 As String,メールアドレス As String"
		m_ArgmentsPatternSetup = ""

		Me.ステージ.スライドc.Add(New スライド(0))
		Me.ステージ.スライドc.Add(New スライド(1))
		Me.ステージ.スライドc.Add(New スライド(2))
		Me.ステージ.スライドc.Add(New スライド(3))

		Me.ステージ.スライドc(0).エリアc.Add(New エリア("アドレス帳", エリア.エリアState.オフ))

		Me.ステージ.スライドc(1).エリアc.Add(New エリア("新規作成", エリア.エリアState.オフ))
		Me.ステージ.スライドc(1).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

		Me.ステージ.スライドc(2).エリアc.Add(New エリア("アドレス帳に追加", エリア.エリアState.オフ))
		Me.ステージ.スライドc(2).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
		Me.ステージ.スライドc(2).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))

		Me.ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))


		m_新しい連絡先の登録 = False

		Me.ステージ.スライドc.SetCurrentスライド(0)
	End Sub

	Public Overrides Sub Setup(Argments As String)
		Dalrorio.App倍率変換(Me.姓.Location, Me.姓.Size)
		Dalrorio.App倍率変換(Me.名.Location, Me.名.Size)
		Dalrorio.App倍率変換(Me.メールアドレス.Location, Me.メールアドレス.Size)
	End Sub

	Public Overrides Function 判定(Argments As String) As String
		Dim StringCollection As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
		Dim arg_姓 As String = CStr(StringCollection(0))
		Dim arg_名 As String = CStr(StringCollection(1))
		Dim arg_メールアドレス As String = CStr(StringCollection(2))

		Dim res As String = ""

		If Not m_新しい連絡先の登録 Then
			res = "新しい連絡先の登録"
		End If

		' Like treats each argument as a pattern (* for any text, ? for one character, # for one
		' digit), so an argument of "A*" accepts "Abc", while an empty argument accepts only an
		' empty box. Each failed check adds its name on a new line. With the flag unset and only
		' the email wrong, the result is "新しい連絡先の登録" & vbCrLf & "メールアドレス". An empty result means
		' every check passed.
		If Not 姓.Text Like arg_姓 Then
			If res <> "" Then
				res = res & vbCrLf
			End If
			res = res & "姓"
		End If

		If Not 名.Text Like arg_名 Then
			If res <> "" Then
				res = res & vbCrLf
			End If
			res = res & "名"
		End If

		If Not メールアドレス.Text Like arg_メールアドレス Then
			If res <> "" Then
				res = res & vbCrLf
			End If
			res = res & "メールアドレス"
		End If

		Return res
	End Function

	''' <summary>
	''' MainPictureBox MouseDown時の処理
	''' </summary>
	''' <param name="sender"></param>
	''' <param name="e"></param>
	''' <remarks>エリアを判定して、その結果により次の処理を行う</remarks>
	Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
		' The base handler runs first, while the slide that was clicked is still current.
		MyBase.MainPictureBox_MouseDown(sender, e)

		Select Case Me.ステージ.スライドc.Currentスライド.スライドID
			Case 0
				Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
					Case "アドレス帳"
						Me.ステージ.スライドc.SetCurrentスライド(1)
						Me.ステージ.Show()
					Case Else
						'なにもしない
				End Select
			Case 1
				Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
					Case "新規作成"
						Me.ステージ.スライドc.SetCurrentスライド(2)
						Me.ステージ.Show()
						Me.姓.Visible = True
						Me.名.Visible = True
						Me.メールアドレス.Visible = True
					Case "閉じる"
						Me.ステージ.スライドc.SetCurrentスライド(0)
						Me.ステージ.Show()
					Case Else
						'なにもしない
				End Select
			Case 2
				Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
					Case "アドレス帳に追加"
						' The add is refused while any box is empty; the click is then ignored and
						' the form stays on slide 2.
						If Me.姓.Text <> "" AndAlso Me.名.Text <> "" AndAlso Me.メールアドレス.Text <> "" Then
							Me.ステージ.スライドc.SetCurrentスライド(3)
							Me.ステージ.Show()
							m_新しい連絡先の登録 = True
							Me.姓.Visible = False
							Me.名.Visible = False
							Me.メールアドレス.Visible = False
						End If
					Case "閉じる", "キャンセル"
						Me.ステージ.スライドc.SetCurrentスライド(1)
						Me.ステージ.Show()
						Me.姓.Visible = False
						Me.名.Visible = False
						Me.メールアドレス.Visible = False
					Case Else
						'なにもしない
				End Select
			Case 3
				Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
					Case "閉じる"
						Me.ステージ.スライドc.SetCurrentスライド(0)
						Me.ステージ.Show()
						Me.姓.Visible = False
						Me.名.Visible = False
						Me.メールアドレス.Visible = False
				End Select
		End Select
	End Sub

End Class
End Namespace
