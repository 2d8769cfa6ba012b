Option Explicit On

Partial Public Class CommonCode

#Region "レジストリ操作"

    '<param name="レジストリ種別">レジストリの種類</param>

    Public Shared Function レジストリ読み込み(ByVal フォルダのパス As String, ByVal レジストリ名 As String, Optional ByVal 既定値 As Object = "Not Found", Optional ByVal レジストリ種別 As レジストリ種別 = レジストリ種別.LocalMachine) As Object

        ' Any レジストリ種別 other than CurrentUser reads from LocalMachine. OpenSubKey returns Nothing
        ' for a missing path, so GetValue then throws and the catch returns 既定値. A missing value
        ' returns 既定値 through GetValue itself.
        Try
            Dim key As Microsoft.Win32.RegistryKey
            Select Case レジストリ種別
                Case レジストリ種別.LocalMachine
                    key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(フォルダのパス)
                Case レジストリ種別.CurrentUser
                    key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(フォルダのパス)
                Case Else
                    key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(フォルダのパス)
            End Select
            Return key.GetValue(レジストリ名, 既定値)
        Catch ex As Exception
            Return 既定値
        End Try

    End Function


    ''' <summary>
    ''' Unlike the read and delete methods there is no Try here, so a failure such as lacking write
    ''' access to LocalMachine reaches the caller.
    ''' </summary>
    Public Shared Sub レジストリ書き込み(ByVal フォルダのパス As String, ByVal レジストリ名 As String, ByVal 値 As Object, Optional ByVal レジストリ種別 As レジストリ種別 = レジストリ種別.LocalMachine)

        Dim key As Microsoft.Win32.RegistryKey
        Select Case レジストリ種別
            Case レジストリ種別.LocalMachine
                key = Microsoft.Win32.Registry.LocalMachine
            Case レジストリ種別.CurrentUser
                key = Microsoft.Win32.Registry.CurrentUser
            Case Else
                key = Microsoft.Win32.Registry.LocalMachine
        End Select
        ' CreateSubKey opens the path if it exists and otherwise creates every missing level.
        ' SetValue picks the registry type from the value's .NET type, for example Integer as
        ' DWORD and String as a string value.
        Dim sbkey As Microsoft.Win32.RegistryKey = key.CreateSubKey(フォルダのパス)
        sbkey.SetValue(レジストリ名, 値)

    End Sub

    Public Shared Sub レジストリ削除(ByVal フォルダのパス As String, ByVal レジストリ名 As String, Optional ByVal レジストリ種別 As レジストリ種別 = レジストリ種別.LocalMachine)

        Try
            Dim key As Microsoft.Win32.RegistryKey
            Select Case レジストリ種別
                Case レジストリ種別.LocalMachine
                    key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(フォルダのパス, True)
                Case レジストリ種別.CurrentUser
                    key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(フォルダのパス, True)
                Case Else
                    key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(フォルダのパス, True)
            End Select
            ' Passing False makes an absent value no error. A missing key still fails on Nothing,
            ' and the empty catch swallows that.
            key.DeleteValue(レジストリ名, False)
        Catch ex As Exception
        End Try

    End Sub

    Public Shared Sub レジストリキー削除(ByVal フォルダのパス As String, ByVal キー As String, Optional ByVal レジストリ種別 As レジストリ種別 = レジストリ種別.LocalMachine)

        Try
            Select Case レジストリ種別
                Case レジストリ種別.LocalMachine
                    ' DeleteSubKeyTree removes キー together with every subkey and value below it. A
                    ' missing path or key, or lack of access, is silently ignored.
                    Microsoft.Win32.Registry.LocalMachine.OpenSubKey(フォルダのパス, True).DeleteSubKeyTree(キー)
                Case レジストリ種別.CurrentUser
                    Microsoft.Win32.Registry.CurrentUser.OpenSubKey(フォルダのパス, True).DeleteSubKeyTree(キー)
                Case Else
                    Microsoft.Win32.Registry.LocalMachine.OpenSubKey(フォルダのパス, True).DeleteSubKeyTree(キー)
            End Select
        Catch ex As Exception
        End Try

    End Sub

#End Region

End Class
