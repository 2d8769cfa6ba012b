' Checks that a named file exists in the folder returned by Dalrorio.GetPath for
' DalrorioPath.既定のフォルダ. Setup and Remove both delete that file when it is present. The check
' therefore starts from an absent file, and the exercise leaves nothing behind. 判定 returns the
' existence result, and 判定検査 passes that result, or the exception message, to Get判定検査.
Namespace Word基準
    ''' <summary>ファイル判定処理</summary>
    Public Class ファイルが存在するか
        Inherits Office基準

        Public Sub New(Office構造 As IxleTia.Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "ファイルが存在するか"
            m_ArgmentsPattern判定 = "ByVal vファイル名 As String"
            m_ArgmentsPatternSetup = "ByVal vファイル名 As String"
            m_ArgmentsPatternRemove = "ByVal vファイル名 As String"
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Parts As ArrayList = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' File.Exists returns False rather than throwing for a directory or an invalid
                ' path, so those cases fail the check just like a missing file.
                Return System.IO.File.Exists(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") & "\" & Parts.Item(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Parts As ArrayList = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, System.IO.File.Exists(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") & "\" & Parts.Item(0)))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Public Overrides Sub Setup(ByVal Argments As String)
            Try
                Dim Parts As ArrayList = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
                Dim srcFileFullPath As String = Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") & "\" & Parts.Item(0)
                ' Dir returns an empty string when no matching file exists, so Kill runs only when
                ' there is something to delete.
                If Dir(srcFileFullPath, vbNormal) <> "" Then
                    Kill(srcFileFullPath)
                End If
            Catch ex As Exception
                ' A failed delete during Setup is shown to the user in a message box, whereas
                ' Remove below drops the error silently.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End Sub

        Public Overrides Sub Remove(ByVal Argments As String)
            Try
                Dim Parts As ArrayList = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPatternRemove)
                Dim srcFileFullPath As String = Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") & "\" & Parts.Item(0)
                If Dir(srcFileFullPath, vbNormal) <> "" Then
                    Kill(srcFileFullPath)
                End If
            Catch ex As Exception
                Dim aaa As Exception = ex
            End Try
        End Sub

    End Class

End Namespace
