' Checks that the user has moved a file from the Personal folder to the Desktop. Setup deletes any
' copy of the named file in both places, then copies the file of the same name from the resource
' path into Personal. 判定 succeeds only when the file is gone from Personal and present on the
' Desktop. Like the folder exercises, it also asks for CabinetWClass windows to be closed. Remove
' deletes both copies again.
Namespace Windows7
	Public Class ファイルの移動
		Inherits Simulation基準
		Public Sub New()
			InitializeComponent()
		End Sub
		Protected Overrides Sub 初期設定()
			m_Simulation基準ID = "Windows7.ファイルの移動"
			m_ArgmentsPattern判定 = "ByVal ファイル名 As String"
			m_ArgmentsPatternSetup = "ByVal ファイル名 As String"
			m_ArgmentsPatternRemove = "ByVal ファイル名 As String"

			ステージ.スライドc.Add(New スライド(0))

			ステージ.スライドc.SetCurrentスライド(0)
		End Sub
		Public Overrides Sub Setup(Argments As String)
			Dim Args = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
			Dim FileName As String = Args(0)
			Dim MoveFile As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\" + FileName
			Dim OriginalFile As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) + "\" + FileName
			' Both targets are cleared before the copy, so a Desktop copy left from an earlier run
			' cannot make 判定 pass at once.
			If Dir(MoveFile, FileAttribute.Normal) <> "" Then
				Kill(MoveFile)
			End If
			If Dir(OriginalFile, FileAttribute.Normal) <> "" Then
				Kill(OriginalFile)
			End If
			' The source is <resource path>\FileName, so the resource folder must contain a file
			' with exactly the argument's name.
			FileCopy(Dalrorio.GetPath(DalrorioPath.Resource, "") + "\" + FileName, MoveFile)
		End Sub
		Public Overrides Sub Remove(Argments As String)
			Dim Args = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
			Dim FileName As String = Args(0)
			Dim MoveFile As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\" + FileName
			Dim OriginalFile As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) + "\" + FileName
			If Dir(MoveFile, FileAttribute.Normal) <> "" Then
				Kill(MoveFile)
			End If
			If Dir(OriginalFile, FileAttribute.Normal) <> "" Then
				Kill(OriginalFile)
			End If
		End Sub
		Public Overrides Function 判定(Argments As String) As String
			Dim Args = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
			Dim FileName As String = Args(0)
			Dim MoveFile As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\" + FileName
			Dim OriginalFile As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) + "\" + FileName
			判定 = ""
			'Windowsには、フォルダ名の変更、ファイル名の変更の制限があり、その一派として開かれているウィンドウを閉じないと「ファイルが開けない」とエラーが出る
			If Dir(MoveFile, FileAttribute.Normal) = "" AndAlso Dir(OriginalFile, FileAttribute.Normal) <> "" Then
			Else
				判定 &= "ファイルの移動"
			End If
			' Checked even after a correct move, so an open folder window alone keeps the result
			' non-empty.
			If API.指定したウィンドウクラスが起動しているか判定("CabinetWClass") Then
				If 判定 <> "" Then
					判定 &= vbCrLf
				End If
				判定 &= "フォルダウィンドウを閉じてください"
			End If
		End Function
	End Class
End Namespace
