' Prepares and checks a file-deletion exercise in the user's Documents folder. Setup deletes any
' existing file of the given name there and copies a fresh one from the resource folder, and
' Remove deletes it again. 判定 reports success as an empty string only when the file is gone and no
' folder window is open.
Namespace Windows7
Public Class ファイルの削除

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows7.ファイルの削除"

        m_ArgmentsPattern判定 = "ByVal ファイル名 As String"
        m_ArgmentsPatternSetup = "ByVal ファイル名 As String"
        m_ArgmentsPatternRemove = "ByVal ファイル名 As String"

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
        Dim listArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)

        Dim ファイル名 As String = listArgments(0)

        Dim 出力ファイル As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & ファイル名
        ' Dir returns an empty string when no matching file exists, so Kill runs only on a file
        ' that is present.
        If Dir(出力ファイル, FileAttribute.Normal) <> "" Then
            Kill(出力ファイル)
        End If
        FileCopy(Dalrorio.GetPath(DalrorioPath.Resource, "") & "\" & ファイル名, 出力ファイル)

    End Sub

    Public Overrides Sub Remove(ByVal Argments As String)
        Dim listArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)

        Dim ファイル名 As String = listArgments(0)

        Dim 出力ファイル As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & ファイル名
        If Dir(出力ファイル, FileAttribute.Normal) <> "" Then
            Kill(出力ファイル)
        End If

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        '引数を取得する
        Dim listArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)

        Dim ファイル名 As String = listArgments(0)

        Dim 出力ファイル As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & ファイル名

        Dim メッセージ As String = ""
        ' Each unmet condition adds one line; for example, a file still present plus an open
        ' CabinetWClass window gives ファイルの削除 and フォルダウィンドウを閉じてください joined by vbCrLf.
        If Dir(出力ファイル, FileAttribute.Normal) = "" Then
        Else
            メッセージ &= "ファイルの削除"
        End If

        If API.指定したウィンドウクラスが起動しているか判定("CabinetWClass") Then
            If メッセージ <> "" Then
                メッセージ &= vbCrLf
            End If
            メッセージ &= "フォルダウィンドウを閉じてください"
        End If
        Return メッセージ
    End Function

End Class
End Namespace
