' Prepares and checks a file-copy exercise: Setup clears any copy of the named file from both
' Documents and the Desktop, then places a fresh copy in Documents only. The learner is expected
' to copy it to the Desktop, and 判定 passes only when the file is present in both folders. Remove
' clears both locations, and every method derives the two paths from the same single file-name
' argument.
Namespace WindowsVista
Public Class ファイルのコピー
    Inherits Simulation基準

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "WindowsVista.ファイルのコピー"
        Me.m_ArgmentsPattern判定 = "ByVal ファイル名 As String"
        Me.m_ArgmentsPatternSetup = "ByVal ファイル名 As String"
        Me.m_ArgmentsPatternRemove = "ByVal ファイル名 As String"

        'スライドの作成
        ステージ.スライドc.Add(New スライド(0))

        '初期スライドの設定
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
        Dim Args As ArrayList = IxleTia.CommonCode.GetArgments(Argments, Me.m_ArgmentsPatternSetup)

        Dim filename As String = Args(0)

        Dim btargetPath As String = _
            System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & filename
        ' The Desktop path is the copy the learner must produce; Setup deletes it so that a copy
        ' left from an earlier run cannot count as done.
        Dim btargetPath2 As String = _
                System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\" & filename

        If Dir(btargetPath) <> "" Then
            Kill(btargetPath)
        End If
        If Dir(btargetPath2) <> "" Then
            Kill(btargetPath2)
        End If

        FileCopy(Dalrorio.GetPath(DalrorioPath.Resource, "") & "\" & filename, btargetPath)
    End Sub

    Public Overrides Sub Remove(ByVal Argments As String)
        Dim Args As ArrayList = IxleTia.CommonCode.GetArgments(Argments, Me.m_ArgmentsPatternSetup)

        Dim filename As String = Args(0)

        Dim btargetPath As String = _
            System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & filename
        Dim btargetPath2 As String = _
            System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\" & filename

        If Dir(btargetPath) <> "" Then
            Kill(btargetPath)
        End If
        If Dir(btargetPath2) <> "" Then
            Kill(btargetPath2)
        End If
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String

        Dim Args As ArrayList = IxleTia.CommonCode.GetArgments(Argments, Me.m_ArgmentsPatternSetup)

        Dim filename As String = Args(0)

        Dim btargetPath As String = _
            System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & filename
        Dim btargetPath2 As String = _
            System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\" & filename

        Dim result As String = ""

        ' The empty Then branch means success; the message is added when either copy is missing,
        ' for example Documents present but Desktop absent gives "ファイルのコピー".
        If Dir(btargetPath) <> "" AndAlso Dir(btargetPath2) <> "" Then
        Else
            result &= "ファイルのコピー"
        End If

        ' An open folder window adds a second line, so the empty string is returned only when both
        ' copies exist and no such window is detected.
        If API.指定したウィンドウクラスが起動しているか判定("CabinetWClass") Then
            If result <> "" Then
                result &= vbNewLine
            End If
            result &= "フォルダウィンドウを閉じてください"
        End If

        Return result
    End Function
End Class
End Namespace
