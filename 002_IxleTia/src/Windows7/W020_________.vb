' Checks that the user has renamed a folder inside the Personal folder from the first argument's
' name to the second's. Setup creates the Before folder if it is missing and deletes any existing
' After folder with its contents. Remove deletes both folders. 判定 succeeds only when Before is
' gone and After exists. It also asks for CabinetWClass windows to be closed, putting a line break
' between the messages.
Namespace Windows7
	Public Class フォルダ名の変更
		Inherits Simulation基準
		Private m_フォルダ名の変更 As Boolean
		Public Sub New()
			InitializeComponent()
		End Sub
		Protected Overrides Sub 初期設定()
			m_Simulation基準ID = "Windows7.フォルダ名の変更"
			m_ArgmentsPattern判定 = "ByVal Beforeフォルダ名 As String ,ByVal Afterフォルダ名 As String"
			m_ArgmentsPatternSetup = "ByVal Beforeフォルダ名 As String ,ByVal Afterフォルダ名 As String"
			m_ArgmentsPatternRemove = "ByVal Beforeフォルダ名 As String ,ByVal Afterフォルダ名 As String"


			ステージ.スライドc.Add(New スライド(0))

			m_フォルダ名の変更 = False

			ステージ.スライドc.SetCurrentスライド(0)
		End Sub
		Public Overrides Sub Setup(Argments As String)
			Dim Args = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
			' Both paths are built the same way: Args(0) is the name before the rename and Args(1)
			' the name after, each under Personal.
			Dim Beforeフォルダ名 As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\" & Args(0)
			Dim Afterフォルダ名 As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\" & Args(1)
			' Creating Before here and clearing After below gives the exact starting state that 判定
			' requires the user to reverse.
			If Dir(Beforeフォルダ名, FileAttribute.Directory) = "" Then
				'フォルダがなければ、
				MkDir(Beforeフォルダ名)
			End If
			If Dir(Afterフォルダ名, FileAttribute.Directory) <> "" Then
				'フォルダがあれば、ファイル毎削除してからフォルダを削除する。
				CommonCode.フォルダを根こそぎ削除(New System.IO.DirectoryInfo(Afterフォルダ名))
			End If
		End Sub
		Public Overrides Sub Remove(Argments As String)
			Dim Args = CommonCode.GetArgments(Argments, m_ArgmentsPatternRemove)
			Dim Beforeフォルダ名 As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\" & Args(0)
			Dim Afterフォルダ名 As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\" & Args(1)
			If Dir(Beforeフォルダ名, FileAttribute.Directory) <> "" Then
				'フォルダがあれば、ファイル毎削除してからフォルダを削除する。
				CommonCode.フォルダを根こそぎ削除(New System.IO.DirectoryInfo(Beforeフォルダ名))
			End If
			If Dir(Afterフォルダ名, FileAttribute.Directory) <> "" Then
				'フォルダがあれば、ファイル毎削除してからフォルダを削除する。
				CommonCode.フォルダを根こそぎ削除(New System.IO.DirectoryInfo(Afterフォルダ名))
			End If
		End Sub
		Public Overrides Function 判定(Argments As String) As String
			Dim Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
			Dim Beforeフォルダ名 As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\" & Args(0)
			Dim Afterフォルダ名 As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\" & Args(1)
			判定 = ""
			'Windowsには、フォルダ名の変更、ファイル名の変更の制限があり、その一派として開かれているウィンドウを閉じないと「ファイルが開けない」とエラーが出る
			If Dir(Beforeフォルダ名, FileAttribute.Directory) = "" AndAlso Dir(Afterフォルダ名, FileAttribute.Directory) <> "" Then
			Else
				判定 &= "フォルダ名の変更"
			End If
			' Added even when the rename succeeded, so the exercise passes only with no folder
			' window open.
			If API.指定したウィンドウクラスが起動しているか判定("CabinetWClass") Then
				If 判定 <> "" Then
					判定 &= vbCrLf
				End If
				判定 &= "フォルダウィンドウを閉じてください"
			End If
		End Function
	End Class
End Namespace
