' Prepares and checks a file-deletion exercise: Setup copies the named resource file into the
' user's Documents folder, the learner is expected to delete it, and 判定 reports what is still
' undone. Setup, Remove and 判定 each rebuild the same Documents path from the single file-name
' argument, so they agree on which file is meant. An empty result from 判定 means the exercise is
' complete.
Namespace WindowsVista
Public Class ファイルの削除
    Inherits Simulation基準

    ''' <summary>
    ''' Registers only slide 0 with no click areas, so this exercise has no on-screen click
    ''' sequence.
    ''' </summary>
    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "WindowsVista.ファイルの削除"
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

        ' Dir returns an empty string when nothing matches, so an earlier copy is deleted only
        ' when one is present, before the fresh copy is made.
        If Dir(btargetPath) <> "" Then
            Kill(btargetPath)
        End If

        FileCopy(Dalrorio.GetPath(DalrorioPath.Resource, "") & "\" & filename, btargetPath)
    End Sub


    Public Overrides Sub Remove(ByVal Argments As String)
        Dim Args As ArrayList = IxleTia.CommonCode.GetArgments(Argments, Me.m_ArgmentsPatternSetup)

        Dim filename As String = Args(0)

        Dim btargetPath As String = _
            System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & filename


        If Dir(btargetPath) <> "" Then
            Kill(btargetPath)
        End If

    End Sub


    Public Overrides Function 判定(ByVal Argments As String) As String

        Dim Args As ArrayList = IxleTia.CommonCode.GetArgments(Argments, Me.m_ArgmentsPatternSetup)

        Dim filename As String = Args(0)

        Dim btargetPath As String = _
            System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & filename

        Dim result As String = ""

        ' The empty Then branch is the passing case; the task name is added only while the file
        ' still exists.
        If Dir(btargetPath) = "" Then
        Else
            result &= "ファイルの削除"
        End If

        ' Each failing condition appends one message line; for example, with the file still
        ' present and a folder window open, the result is two lines joined by vbNewLine.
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
