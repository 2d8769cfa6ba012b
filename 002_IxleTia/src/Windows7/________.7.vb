' Prepares and checks a file-copy exercise between the user's Documents and Desktop folders. Setup
' clears the named file from both places and copies it from the resource folder into Documents
' only, so the learner must produce the Desktop copy. Remove clears both locations. 判定 returns an
' empty string only when the file exists in both folders and no folder window is open.
Namespace Windows7
Public Class ファイルのコピー

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows7.ファイルのコピー"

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
        Dim 出力ファイル2 As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\" & ファイル名
        ' Both targets are cleared so that a Desktop copy left from an earlier run cannot make 判定
        ' pass before the learner acts.
        If Dir(出力ファイル, FileAttribute.Normal) <> "" Then
            Kill(出力ファイル)
        End If
        If Dir(出力ファイル2, FileAttribute.Normal) <> "" Then
            Kill(出力ファイル2)
        End If
        FileCopy(Dalrorio.GetPath(DalrorioPath.Resource, "") & "\" & ファイル名, 出力ファイル)

    End Sub

    Public Overrides Sub Remove(ByVal Argments As String)
        Dim listArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)

        Dim ファイル名 As String = listArgments(0)

        Dim 出力ファイル As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & ファイル名
        Dim 出力ファイル2 As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\" & ファイル名
        If Dir(出力ファイル, FileAttribute.Normal) <> "" Then
            Kill(出力ファイル)
        End If
        If Dir(出力ファイル2, FileAttribute.Normal) <> "" Then
            Kill(出力ファイル2)
        End If

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        '引数を取得する
        Dim listArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)

        Dim ファイル名 As String = listArgments(0)

        Dim 出力ファイル As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & ファイル名
        Dim 出力ファイル2 As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\" & ファイル名

        Dim メッセージ As String = ""
        ' Success needs both copies: if either Dir call returns an empty string, the message
        ' ファイルのコピー is added.
        If Dir(出力ファイル, FileAttribute.Normal) <> "" AndAlso Dir(出力ファイル2, FileAttribute.Normal) <> "" Then
        Else
            メッセージ &= "ファイルのコピー"
        End If

        ' An open window of class CabinetWClass adds a second line, separated by vbCrLf when the
        ' first message is present.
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
