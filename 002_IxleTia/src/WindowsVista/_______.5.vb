' Checks that a file has been moved from My Documents to the desktop and that the folder window
' has been closed. Setup deletes the file from both places and copies a fresh one from the
' resource folder into Documents. Remove deletes both copies without restoring any. 判定 derives
' both paths the same way and reports what is still undone, or an empty string when nothing is.
Imports IxleTia.MSOffice
Namespace WindowsVista
Public Class ファイルの移動

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "WindowsVista.ファイルの移動"
        MyBase.m_ArgmentsPattern判定 = "ByVal ファイル名 As String"
        MyBase.m_ArgmentsPatternSetup = "ByVal ファイル名 As String"
        MyBase.m_ArgmentsPatternRemove = "ByVal ファイル名 As String"

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

        ' Args(0) is the file name. The Setup pattern is identical to the Remove and 判定 patterns,
        ' so each method parses the arguments the same way.
        Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPatternSetup)

        Dim Before As String = CStr(Args(0))

        Dim Before_P As String = Environment.GetFolderPath( _
            Environment.SpecialFolder.MyDocuments) & "\" & Before
        Dim Before_D As String = Environment.GetFolderPath( _
            Environment.SpecialFolder.Desktop) & "\" & Before

        'Before_Pが存在していたら
        If Dir(Before_P) <> "" Then
            'Before_Pを削除
            Kill(Before_P)
        End If
        ' A copy left on the desktop from an earlier run is deleted too, so it cannot make the
        ' move look done already.
        If Dir(Before_D) <> "" Then
            Kill(Before_D)
        End If

        ' The target was cleared just above, so the fresh copy always lands on an empty Documents
        ' path.
        FileCopy(Dalrorio.GetPath(DalrorioPath.Resource, "") & "\" & Before, Before_P)

    End Sub
    Public Overrides Sub Remove(ByVal Argments As String)

        Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPatternSetup)

        Dim Before As String = CStr(Args(0))

        Dim Before_P As String = Environment.GetFolderPath( _
            Environment.SpecialFolder.MyDocuments) & "\" & Before
        Dim Before_D As String = Environment.GetFolderPath( _
            Environment.SpecialFolder.Desktop) & "\" & Before

        'Before_Pが存在していたら
        If Dir(Before_P) <> "" Then
            'Before_Pを削除
            Kill(Before_P)
        End If
        If Dir(Before_D) <> "" Then
            Kill(Before_D)
        End If

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String

        Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPatternSetup)

        Dim Before As String = CStr(Args(0))

        Dim Before_P As String = Environment.GetFolderPath( _
            Environment.SpecialFolder.MyDocuments) & "\" & Before
        Dim Before_D As String = Environment.GetFolderPath( _
            Environment.SpecialFolder.Desktop) & "\" & Before

        Dim Ret As String = ""

        ' The empty Then branch is the passing case: the file is gone from Documents and present
        ' on the desktop. If it was copied instead of moved, or moved elsewhere, "ファイルの移動" is
        ' added.
        If Dir(Before_P) = "" AndAlso Dir(Before_D) <> "" Then
        Else
            Ret += "ファイルの移動"
        End If


        ' The close-window message is added after any move message, with a line break between
        ' them.
        If 指定したウィンドウクラスが起動しているか判定("CabinetWClass") = True Then
            If Ret <> "" Then
                Ret += vbCrLf
            End If
            Ret += "フォルダウィンドウを閉じてください"
        End If

        Return Ret

    End Function

End Class
End Namespace
