' Compares two files from inside the active Word document's package byte by byte over a
' hexadecimal address range. As in the other XML checks, each entry point saves the document,
' extracts a .zip copy into a folder beside it, and deletes both in Finally. BinComp does the
' comparison: it returns an empty string for a match or a message otherwise, and in inspection
' mode it lists every byte in the range instead. 判定 treats only an empty result as success. 判定検査
' also copies the extracted folder to the desktop before listing the bytes.
Imports Dalrorio
Imports Microsoft.Office.Interop

Namespace Word基準
Public Class XML判定_バイナリ比較 : Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "XML判定_バイナリ比較"
        ' Both file names are appended to the extraction folder path, so they need a leading
        ' backslash. The addresses are hex strings such as "10" and "1F", which give the inclusive
        ' offset range 16 to 31.
        m_ArgmentsPattern判定 = "ByVal XMLFileName1 As String, ByVal XMLFileName2 As String, ByVal 開始アドレス As String, ByVal 終了アドレス As String"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Dim FileName = App.ActiveDocument.Name
        Dim FolderName = System.IO.Path.GetFileNameWithoutExtension(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName)

        Try
            Dim As1 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            App.ActiveDocument.Save()
            FileCopy(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName, Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName + ".zip")
            CommonCode.Zipファイル展開(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName + ".zip", Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FolderName, True)

            ' Any non-empty result from BinComp makes the check fail, whether it is a missing-file
            ' message, a size mismatch or "Bad".
            Return BinComp(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FolderName & As1(0), Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FolderName & As1(1), CType(As1(2), String), CType(As1(3), String), False) = ""
        Catch ex As Exception
            Return False
        Finally
            If Dir(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName + ".zip") <> "" Then
                Try
                    Kill(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName + ".zip")
                Catch ex As Exception
                End Try
            End If
            If Dir(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FolderName, vbDirectory) <> "" Then
                Try
                    CommonCode.フォルダを根こそぎ削除(New System.IO.DirectoryInfo(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FolderName))
                Catch ex As Exception
                End Try
            End If
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Dim FileName = App.ActiveDocument.Name
        Dim FolderName = System.IO.Path.GetFileNameWithoutExtension(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName)

        Try
            Dim As1 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            App.ActiveDocument.Save()
            FileCopy(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName, Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName + ".zip")
            CommonCode.Zipファイル展開(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName + ".zip", Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FolderName, True)

            ' The desktop copy is made before Finally removes the extracted folder, so it is what
            ' remains for examining the parts afterwards.
            CommonCode.フォルダをコピー(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FolderName, Environment.GetFolderPath(Environment.SpecialFolder.Desktop) + "\" + FolderName, False)

            ' Passing True makes BinComp produce the full byte listing instead of stopping at the
            ' first difference.
            Return Get判定検査(Argments, BinComp(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FolderName & As1(0), Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FolderName & As1(1), CType(As1(2), String), CType(As1(3), String), True))

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        Finally
            If Dir(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName + ".zip") <> "" Then
                Try
                    Kill(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName + ".zip")
                Catch ex As Exception
                End Try
            End If
            If Dir(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FolderName, vbDirectory) <> "" Then
                Try
                    CommonCode.フォルダを根こそぎ削除(New System.IO.DirectoryInfo(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FolderName))
                Catch ex As Exception
                End Try
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns "" when the two files have the same length and agree at every offset from 開始アドレス to
    ''' 終了アドレス inclusive. Missing files and differing sizes are reported before any stream is
    ''' opened. Bad hex text in the addresses throws from Convert.ToInt32 and reaches the caller's
    ''' Catch. Zero-length files skip the loop and count as equal.
    ''' </summary>
    Private Function BinComp(ByVal f1 As String, ByVal f2 As String, ByVal 開始アドレス As String, ByVal 終了アドレス As String, Optional ByVal 判定検査 As Boolean = False) As String

        Dim RetStr As String = ""
        Dim fi1 As New System.IO.FileInfo(f1)
        Dim fi2 As New System.IO.FileInfo(f2)

        If fi1.Exists = False Then
            Return fi1.Name & "が存在しません"

        End If

        If fi2.Exists = False Then
            Return fi2.Name & "が存在しません"

        End If

        If fi1.Length <> fi2.Length Then
            Return "ファイルサイズが異なります"
        End If

        Dim fs1 As System.IO.Stream = Nothing
        Dim fs2 As System.IO.Stream = Nothing
        Try
            fs1 = System.IO.File.Open(f1, System.IO.FileMode.Open,
                                      System.IO.FileAccess.Read)
            fs2 = System.IO.File.Open(f2, System.IO.FileMode.Open,
                                      System.IO.FileAccess.Read)

            Dim i As Long
            Dim b1 As Integer = -1
            Dim b2 As Integer = -1
            Dim 開始位置 As Integer = Convert.ToInt32(開始アドレス, 16)
            Dim 終了位置 As Integer = Convert.ToInt32(終了アドレス, 16)
            ' Both bytes are read before the range test so that both streams stay at offset i.
            ' Bytes outside the range are read and discarded.
            For i = 0 To CInt(fs1.Length) - 1
                b1 = fs1.ReadByte()
                b2 = fs2.ReadByte()

                If i < 開始位置 Then Continue For
                If i > 終了位置 Then Continue For

                ' In normal mode the first differing byte inside the range ends the comparison
                ' with "Bad".
                If 判定検査 = False Then
                    If b1 <> b2 Then
                        Return "Bad"
                    End If
                Else
                    If RetStr <> "" Then
                        RetStr &= vbNewLine
                    End If
                    ' Each line holds the offset, the byte from f1 and the byte from f2, all in
                    ' uppercase hex, with the bytes padded to two digits. Offset 0x1A holding 05
                    ' and FF gives "1A 05 FF*", where the asterisk marks a difference.
                    RetStr &= UCase(Convert.ToString(i, 16)) & " " & myFormat(UCase(Convert.ToString(b1, 16)), 2) & " " & myFormat(UCase(Convert.ToString(b2, 16)), 2)
                    If b1 <> b2 Then RetStr = RetStr & "*"

                End If

            Next
        Catch ex As Exception
            Throw ex

        Finally
            ' The streams are closed on every path, including the early "Bad" return.
            If fs1 IsNot Nothing Then fs1.Close()
            If fs2 IsNot Nothing Then fs2.Close()
        End Try

        Return RetStr

    End Function

    ''' <summary>
    ''' Left-pads Str with zeros to n characters, e.g. ("5", 2) gives "05". When Str already has n
    ''' or more characters, AddLength is zero or negative, the loop does not run, and Str comes back
    ''' unchanged.
    ''' </summary>
    Private Function myFormat(ByVal Str As String, ByVal n As Integer)
        Dim FirstLength As Integer
        Dim AddLength As Integer
        Dim StringNull As String

        FirstLength = Str.Length
        AddLength = n - FirstLength

        StringNull = ""
        For i = 1 To AddLength
            StringNull = StringNull + "0"
        Next i
        StringNull = StringNull + Str
        myFormat = StringNull

    End Function


    Protected ReadOnly Property App As Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

End Class
End Namespace
