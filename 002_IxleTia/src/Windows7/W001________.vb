' Checks that the user has created a folder, named by the single argument, inside the Personal
' special folder. Setup and Remove both delete any existing folder of that name together with its
' contents, so the exercise starts with the folder absent. 判定 returns "フォルダの作成" while the folder
' is still missing. It also asks for windows of class CabinetWClass to be closed, putting a line
' break between the two messages. An empty result means the check passed.
Namespace Windows7
	Public Class フォルダの作成
		Inherits Simulation基準
		Private m_フォルダの作成 As Boolean
		Public Sub New()
			InitializeComponent()
		End Sub
		Protected Overrides Sub 初期設定()
			m_Simulation基準ID = "Windows7.フォルダの作成"
			m_ArgmentsPattern判定 = "ByVal フォルダ名 As String"
			m_ArgmentsPatternSetup = "ByVal フォルダ名 As String"
			m_ArgmentsPatternRemove = "ByVal フォルダ名 As String"

			ステージ.スライドc.Add(New スライド(0))

			m_フォルダの作成 = False

			ステージ.スライドc.SetCurrentスライド(0)
		End Sub
		Public Overrides Sub Setup(Argments As String)
			Dim Args = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
			' Args(0) is appended after a backslash, so an argument "Test" gives <Personal>\Test.
			Dim Directory As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\" & Args(0)
			If Dir(Directory, FileAttribute.Directory) <> "" Then
				'フォルダがあれば、ファイル毎削除してからフォルダを削除する。
				CommonCode.フォルダを根こそぎ削除(New System.IO.DirectoryInfo(Directory))
			End If
		End Sub
		Public Overrides Sub Remove(Argments As String)
			Dim Args = CommonCode.GetArgments(Argments, m_ArgmentsPatternRemove)
			Dim Directory As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\" & Args(0)
			If Dir(Directory, FileAttribute.Directory) <> "" Then
				'フォルダがあれば、ファイル毎削除してからフォルダを削除する。
				CommonCode.フォルダを根こそぎ削除(New System.IO.DirectoryInfo(Directory))
			End If
		End Sub
		Public Overrides Function 判定(Argments As String) As String
			Dim Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
			Dim Directory As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\" & Args(0)
			判定 = ""
			' Uses Directory.Exists rather than Dir, so only a directory at this path counts as
			' created.
			If Not System.IO.Directory.Exists(Directory) Then
				'フォルダがなければ、
				判定 &= "フォルダの作成"
			End If
			' This window check is independent of the folder check: even after the folder exists,
			' an open folder window keeps the result non-empty.
			If API.指定したウィンドウクラスが起動しているか判定("CabinetWClass") Then
				If 判定 <> "" Then
					判定 &= vbCrLf
				End If
				判定 &= "フォルダウィンドウを閉じてください"
			End If
		End Function
	End Class
End Namespace
