' Checks that a given sheet of the active workbook is protected with an expected password by
' reading that sheet's part from the saved package. 判定 saves the workbook and copies it to a .zip
' in the default folder. It then extracts the package to a folder named after the workbook, finds
' the sheetProtection element and hands it to パスワードが一致するか. 判定検査 follows the same path using
' SaveCopyAs, and it reports the sheet's XML text instead of a verdict. Both methods remove the
' .zip and the folder in Finally, whatever the outcome.
Imports Microsoft.Office.Interop

Namespace Excel基準

    ''' <summary>
    ''' Decides protection from the saved file, not the live workbook. The workbook is treated as a
    ''' zip package, and its sheet XML is searched for protection markup and the password's hash.
    ''' </summary>
    Public Class シートの保護_パスワード
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "シートの保護_パスワード"
            ' Argment(0) is the password, and Argment(1) is the number placed in the part name
            ' sheetN.xml inside xl\worksheets.
            m_ArgmentsPattern判定 = "ByVal パスワード As String,シート番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            ' The paths assume the active workbook lives in the default folder from GetPath. For
            ' "Book1.xlsx", the copy is "Book1.xlsx.zip" and it is extracted into the folder
            ' "Book1".
            Dim FileName As String = App.ActiveWorkbook.Name
            Dim FolderName As String = System.IO.Path.GetFileNameWithoutExtension(GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName)
            ' The check reads the file on disk rather than the live workbook, so saving before
            ' copying makes that file carry the current protection.
            Try
                'アーギュメント取得
                Dim Argment As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

                'Excel形式だと上手くいかなかった物が、zip圧縮と共に解決

                App.ActiveWorkbook.Save()
                '一旦zipでコピー
                FileCopy(GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName, GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName + ".zip")
                'フォルダに解凍する
                Zipファイル展開(GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName + ".zip", GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FolderName, True)
                'シートの情報を取得
                Dim 保護 As XElement = XDocument.Load(GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FolderName + "\xl\worksheets\sheet" & CStr(Argment(1)) & ".xml").Descendants().FirstOrDefault(Function(x) x.Name.LocalName = "sheetProtection")
                ' The sheet must be protected with the expected password. A sheet protected
                ' without a password, or with another one, does not match.
                If 保護 IsNot Nothing AndAlso パスワードが一致するか(保護, Argment(0)) Then
                    Return True
                Else
                    Return False
                End If

            Catch Exception As Exception
                ' A missing sheet part, a bad sheet number or missing hash attributes all end here
                ' as False.
                Return False
            Finally
                'zipファイル
                If Dir(GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName + ".zip") <> "" Then
                    ' This cleanup runs after either return. A failed delete is only written to
                    ' debug output, so it never changes the result.
                    Try
                        Kill(GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName + ".zip")
                    Catch Exception As Exception
                        Diagnostics.Debug.Print(Exception.Message)
                    End Try
                End If
                'フォルダを削除
                If Dir(GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FolderName, FileAttribute.Directory) <> "" Then
                    Try
                        CommonCode.フォルダを根こそぎ削除(New System.IO.DirectoryInfo(GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FolderName))
                    Catch Exception As Exception
                        Diagnostics.Debug.Print(Exception.Message)
                    End Try
                End If
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Dim FileName As String = App.ActiveWorkbook.Name
            Dim FolderName As String = System.IO.Path.GetFileNameWithoutExtension(GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName)
            ' SaveCopyAs writes straight to the .zip path. Unlike in 判定, the workbook itself is
            ' not saved and no separate copy step is needed.
            Try
                'アーギュメント取得
                Dim Argment As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

                'Excel形式だと上手くいかなかった物が、zip圧縮と共に解決

                '速度を急いだ結果がこれ！　起動しているブック固定！
                App.ActiveWorkbook.SaveCopyAs(GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName + ".zip")
                'フォルダに解凍する
                Zipファイル展開(GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName + ".zip", GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FolderName, True)
                'シートの情報を取得
                Dim Data As String = XML読み込み(GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FolderName + "\xl\worksheets\sheet" & Argment(1) & ".xml")
                ' The report carries the sheet XML rather than a match result, so the
                ' sheetProtection attributes can be inspected.
                Return Get判定検査(Argments, Data)

            Catch Exception As Exception
                Return Get判定検査(Argments, Exception.Message)
            Finally
                'zipファイル
                If Dir(GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName + ".zip") <> "" Then
                    Try
                        Kill(GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName + ".zip")
                    Catch Exception As Exception
                        Diagnostics.Debug.Print(Exception.Message)
                    End Try
                End If
                'フォルダを削除
                If Dir(GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FolderName, FileAttribute.Directory) <> "" Then
                    Try
                        CommonCode.フォルダを根こそぎ削除(New System.IO.DirectoryInfo(GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FolderName))
                    Catch Exception As Exception
                        Diagnostics.Debug.Print(Exception.Message)
                    End Try
                End If
            End Try
        End Function

        ''' <summary>
        ''' The sheet keeps only a hash of its password: with hashValue, the hash named by algorithmName
        ''' (SHA-512) over the salt and the password (UTF-16), then spinCount rounds over the hash and the
        ''' round number; else Excel's 16-bit hash in password (hex). Neither is there without a password.
        ''' </summary>
        Private Shared Function パスワードが一致するか(ByVal 保護 As XElement, ByVal パスワード As String) As Boolean
            If 保護.Attribute("hashValue") IsNot Nothing Then
                ' algorithmName is used as the hash name, for example "SHA-512". If the name is
                ' unknown or an attribute is missing, the exception reaches the caller's Catch,
                ' which gives False in 判定.
                Using 関数 As Security.Cryptography.HashAlgorithm = Security.Cryptography.HashAlgorithm.Create(保護.Attribute("algorithmName").Value)
                    ' Salt bytes come first, then the password as UTF-16 little-endian bytes.
                    ' Base64 decoding of the salt fails on malformed text.
                    Dim ハッシュ As Byte() = 関数.ComputeHash(Convert.FromBase64String(保護.Attribute("saltValue").Value).Concat(Text.Encoding.Unicode.GetBytes(パスワード)).ToArray())
                    ' With a spinCount of 100000, the loop runs for i from 0 to 99999. Each round
                    ' appends i, as four bytes in machine order, to the previous hash.
                    For i As Integer = 0 To CInt(保護.Attribute("spinCount").Value) - 1
                        ハッシュ = 関数.ComputeHash(ハッシュ.Concat(BitConverter.GetBytes(i)).ToArray())
                    Next
                    ' Both sides are Base64 text, so the match is an exact, case-sensitive string
                    ' comparison.
                    Return Convert.ToBase64String(ハッシュ) = 保護.Attribute("hashValue").Value
                End Using
            End If
            If 保護.Attribute("password") Is Nothing Then Return False
            Dim 値 As Integer = 0
            For i As Integer = 1 To パスワード.Length
                ' Each character code is shifted left by its 1-based position, and the bits pushed
                ' past bit 14 are folded back in. For "a", code 97 gives c = 194, which stays 194
                ' after masking, with nothing shifted down.
                Dim c As Integer = AscW(パスワード(i - 1)) << i
                値 = 値 Xor (c And &H7FFF) Xor (c >> 15)
            Next
            ' Continuing "a": 194 Xor length 1 Xor &HCE4B gives &HCE88. The attribute is parsed as
            ' hex, so it must read "CE88" in any letter case.
            Return (値 Xor パスワード.Length Xor &HCE4B) = Convert.ToInt32(保護.Attribute("password").Value, 16)
        End Function

        Protected ReadOnly Property App As Excel.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

    End Class

End Namespace
