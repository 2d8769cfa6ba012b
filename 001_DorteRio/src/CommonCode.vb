''' <summary>
''' DorteRio の CommonCode。レジストリ操作とファイル暗号化は Dalrorio の CommonCode から
''' リンクしている (002_IxleTia/src/CommonCode.Registry.vb, CommonCode.Crypto.vb)。
''' </summary>
Partial Public Class CommonCode

    Public Shared ReadOnly Property ProductName As String
        Get
            Return My.Application.Info.ProductName
        End Get
    End Property

    Public Enum Path
        ProductFolder
        Encrypt_PW
    End Enum

    Public Enum レジストリ種別
        LocalMachine
        CurrentUser
    End Enum

    ''' <summary>Dalrorio.GetPath と同じ場所を返す (DorteRio.exe は Dalrorio.exe と同じフォルダに置かれる)。</summary>
    Public Shared Function GetPath(ByVal DorteRioPath As Path) As String
        Select Case DorteRioPath
            Case Path.ProductFolder
                Return Application.StartupPath
            Case Path.Encrypt_PW
                Return "ENCRYPT_PASSWORD_PLACEHOLDER"
        End Select
        Return ""
    End Function

End Class
