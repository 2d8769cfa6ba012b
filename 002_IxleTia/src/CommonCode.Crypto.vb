Imports System.IO

Partial Public Class CommonCode

    ''' <summary>
    ''' Copies the file to LocalApplicationData under the same name and deletes the original. It
    ''' then reads the copy as UTF-8 text, writes it encrypted back to the original path, and
    ''' deletes the copy. Any exception is shown in a message box and not passed to the caller.
    ''' </summary>
    Public Shared Sub ファイル暗号化(ByVal fileName As String, ByVal key As String)
        Dim rijndael As New System.Security.Cryptography.RijndaelManaged()
        Dim 一時ファイル As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\" & IO.Path.GetFileName(fileName)
        Try
            'まず一時ファイルにコピー
            FileCopy(fileName, 一時ファイル)
            Kill(fileName)

            Dim rawKey() As Byte = System.Text.Encoding.UTF8.GetBytes(key)
            ' RijndaelManaged defaults to a 32-byte key and a 16-byte IV, and both come from the
            ' same UTF-8 bytes of key. For example, an 8-byte key is zero-padded to fill each.
            rijndael.Key = ResizeBytesArray(rawKey, rijndael.Key.Length)
            rijndael.IV = ResizeBytesArray(rawKey, rijndael.IV.Length)

            Dim msEncrypt As New System.IO.FileStream(fileName, System.IO.FileMode.Create)
            Dim csDecrypt As New System.Security.Cryptography.CryptoStream(msEncrypt, rijndael.CreateEncryptor, _
                                                                           System.Security.Cryptography.CryptoStreamMode.Write)
            Dim swEncrypt As New System.IO.StreamWriter(csDecrypt, System.Text.Encoding.UTF8)
            Dim sr As New StreamReader(一時ファイル, System.Text.Encoding.UTF8)
            swEncrypt.Write(sr.ReadToEnd())
            sr.Close()
            ' Closing the writer flushes its text and closes the CryptoStream, which writes the
            ' final padded block and closes the file. The later Close calls then find the streams
            ' already closed.
            swEncrypt.Close()
            msEncrypt.Close()
            csDecrypt.Close()

            Kill(一時ファイル)
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Tells whether the file decrypts with key. Reading to the end runs the decryption, and a
    ''' wrong key or a plain-text file normally fails the final padding check and throws. That
    ''' exception, like one for a missing file, gives False.
    ''' </summary>
    Public Shared Function ファイル暗号化されているか(SourceFile As String, ByVal key As String) As Boolean
        Dim msDecrypt As IO.FileStream = Nothing
        Try
            Dim rijndael As New System.Security.Cryptography.RijndaelManaged()
            Dim rawKey() As Byte = System.Text.Encoding.UTF8.GetBytes(key)
            rijndael.Key = ResizeBytesArray(rawKey, rijndael.Key.Length)
            rijndael.IV = ResizeBytesArray(rawKey, rijndael.IV.Length)

            msDecrypt = New IO.FileStream(SourceFile, IO.FileMode.Open)
            Dim csDecrypt As New System.Security.Cryptography.CryptoStream(msDecrypt, rijndael.CreateDecryptor, System.Security.Cryptography.CryptoStreamMode.Read)
            Dim srDecrypt As New IO.StreamReader(csDecrypt, System.Text.Encoding.UTF8)
            Dim body As String = srDecrypt.ReadToEnd

            srDecrypt.Close()
            msDecrypt.Close()
            csDecrypt.Close()
            Return True
        Catch ex As Exception
            Return False
        Finally
            ' Runs on both paths, so the file is released even when decryption throws. Closing an
            ' already closed FileStream does nothing.
            If msDecrypt IsNot Nothing Then
                msDecrypt.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' With TargetFile empty, the decrypted text replaces SourceFile in place; otherwise it goes to
    ''' TargetFile and SourceFile is kept. Key and IV are derived from key exactly as in ファイル暗号化, so
    ''' only text encrypted there with the same key round-trips. Errors are shown in a message box,
    ''' not passed on.
    ''' </summary>
    Public Shared Sub ファイル復号化(ByVal SourceFile As String, ByVal key As String, Optional ByVal TargetFile As String = "")
        Try
            Dim 上書き As Boolean
            If TargetFile = "" Then
                上書き = True
            Else
                上書き = False
            End If
            Dim rijndael As New System.Security.Cryptography.RijndaelManaged()
            Dim 一時ファイル As String = ""
            一時ファイル = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\" & IO.Path.GetFileName(SourceFile)
            'まず一時ファイルにコピー
            FileCopy(SourceFile, 一時ファイル)
            If 上書き Then
                Kill(SourceFile)
            End If

            Dim rawKey() As Byte = System.Text.Encoding.UTF8.GetBytes(key)
            rijndael.Key = ResizeBytesArray(rawKey, rijndael.Key.Length)
            rijndael.IV = ResizeBytesArray(rawKey, rijndael.IV.Length)

            Dim msDecrypt As New IO.FileStream(一時ファイル, IO.FileMode.Open)
            Dim csDecrypt As New System.Security.Cryptography.CryptoStream(msDecrypt, rijndael.CreateDecryptor, System.Security.Cryptography.CryptoStreamMode.Read)
            Dim srDecrypt As New IO.StreamReader(csDecrypt, System.Text.Encoding.UTF8)

            Dim swss As StreamWriter
            If 上書き Then
                ' StreamWriter without an encoding writes UTF-8 without a byte order mark.
                swss = New StreamWriter(SourceFile)
            Else
                swss = New StreamWriter(TargetFile)
            End If
            swss.Write(srDecrypt.ReadToEnd)
            srDecrypt.Close()
            swss.Close()
            msDecrypt.Close()
            csDecrypt.Close()

            Kill(一時ファイル)
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Fits the key bytes to newSize. A shorter array is copied and zero-padded, and a longer one
    ''' is folded in with XOR, wrapping around. For example, with 20 bytes into 16, bytes 0..15 fill
    ''' the array and bytes 16..19 are XORed into positions 0..3.
    ''' </summary>
    Private Shared Function ResizeBytesArray(ByVal bytes() As Byte, ByVal newSize As Integer) As Byte()
        Dim newBytes(newSize - 1) As Byte
        If bytes.Length <= newSize Then
            'もとの配列の方が小さい時
            'そのままコピー
            Dim i As Integer
            For i = 0 To bytes.Length - 1
                newBytes(i) = bytes(i)
            Next i
        Else
            '新しい配列の方が小さい時
            'XOR演算で混ぜながらコピー
            Dim j As Integer = 0
            Dim i As Integer
            For i = 0 To bytes.Length - 1
                newBytes(j) = newBytes(j) Xor bytes(i)
                j += 1
                If j >= newBytes.Length Then
                    j = 0
                End If
            Next i
        End If
        Return newBytes
    End Function

End Class
