' Checks document protection by reading the saved file's settings.xml and, when protection is
' found, calling Unprotect with the given password. Both methods save the active document, copy it
' with a ".zip" suffix, extract that copy into a folder named after the document without its
' extension, and read word\settings.xml from it. The Finally blocks delete the copy and the folder
' whatever the outcome. 判定 returns True after a successful Unprotect; 判定検査 reports the raw XML
' text.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Word
Imports System.Drawing.Drawing2D


Namespace Word基準
''' <summary>
'''  0と1の基準
''' </summary>
Public Class 文書の保護_パスワード
    Inherits Office基準
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "文書の保護_パスワード"
        m_ArgmentsPattern判定 = "ByVal パスワード As String"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Dim docName As String = App.ActiveDocument.Name
        ' The extraction folder drops the extension; e.g. "課題.docx" gives a folder named "課題" next
        ' to "課題.docx.zip".
        Dim zipDocName As String = System.IO.Path.GetFileNameWithoutExtension(GetPath(DalrorioPath.既定のフォルダ, "") & "\" & docName)

        Try
            Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' Saving first makes the file on disk match the current protection state before it is
            ' copied. FileCopy reads docName from the folder returned by GetPath, so the save must
            ' have written the document there.
            App.ActiveDocument.Save()
            ' A .docx file is a ZIP package, so the copy with a ".zip" extension can be unpacked
            ' by Zipファイル展開 to reach its XML parts.
            FileSystem.FileCopy(GetPath(DalrorioPath.既定のフォルダ, "") & "\" & docName, GetPath(DalrorioPath.既定のフォルダ, "") & "\" & docName & ".zip")
            Zipファイル展開(GetPath(DalrorioPath.既定のフォルダ, "") & "\" & docName & ".zip", GetPath(DalrorioPath.既定のフォルダ, "") & "\" & zipDocName, True)

            Dim data As String = XML読み込み(GetPath(DalrorioPath.既定のフォルダ, "") & "\" & zipDocName & "\word\settings.xml")
            ' Like with "*" on both sides matches when either text appears anywhere in
            ' settings.xml, such as a documentProtection element.
            If data Like "*cryptProviderType=rsaFull*" OrElse data Like "*documentProtection*" Then
                ' If Unprotect throws, for example for a wrong password, the Catch returns False.
                ' On success the document is left unprotected when True is returned.
                App.ActiveDocument.Unprotect(Arg(0))
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Return False
        Finally
            ' Cleanup runs on every path, including the Return statements. Dir returns "" when
            ' nothing matches, and each delete swallows its own error, so a failed delete does not
            ' replace the result.
            If FileSystem.Dir(GetPath(DalrorioPath.既定のフォルダ, "") & "\" & docName & ".zip", vbNormal) <> "" Then
                Try
                    FileSystem.Kill(GetPath(DalrorioPath.既定のフォルダ, "") & "\" & docName & ".zip")
                Catch ex2 As Exception
                End Try
            End If
            If FileSystem.Dir(GetPath(DalrorioPath.既定のフォルダ, "") & "\" & zipDocName, vbDirectory) <> "" Then
                Try
                    CommonCode.フォルダを根こそぎ削除(New System.IO.DirectoryInfo(GetPath(DalrorioPath.既定のフォルダ, "") & "\" & zipDocName))
                Catch ex3 As Exception
                End Try
            End If
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Dim docName As String = App.ActiveDocument.Name
        Dim zipDocName As String = System.IO.Path.GetFileNameWithoutExtension(GetPath(DalrorioPath.既定のフォルダ, "") & "\" & docName)

        Try
            Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            App.ActiveDocument.Save()
            FileSystem.FileCopy(GetPath(DalrorioPath.既定のフォルダ, "") & "\" & docName, GetPath(DalrorioPath.既定のフォルダ, "") & "\" & docName & ".zip")
            Zipファイル展開(GetPath(DalrorioPath.既定のフォルダ, "") & "\" & docName & ".zip", GetPath(DalrorioPath.既定のフォルダ, "") & "\" & zipDocName, True)

            Dim data As String = XML読み込み(GetPath(DalrorioPath.既定のフォルダ, "") & "\" & zipDocName & "\word\settings.xml")
            ' The whole settings.xml text is reported, not a Boolean.
            Return Get判定検査(Argments, data)
        Catch ex As Exception
            ' On failure this reports False rather than the exception message.
            Return Get判定検査(Argments, False)
        Finally
            If FileSystem.Dir(GetPath(DalrorioPath.既定のフォルダ, "") & "\" & docName & ".zip", vbNormal) <> "" Then
                Try
                    FileSystem.Kill(GetPath(DalrorioPath.既定のフォルダ, "") & "\" & docName & ".zip")
                Catch ex2 As Exception
                End Try
            End If
            If FileSystem.Dir(GetPath(DalrorioPath.既定のフォルダ, "") & "\" & zipDocName, vbDirectory) <> "" Then
                Try
                    CommonCode.フォルダを根こそぎ削除(New System.IO.DirectoryInfo(GetPath(DalrorioPath.既定のフォルダ, "") & "\" & zipDocName))
                Catch ex3 As Exception
                End Try
            End If
        End Try
    End Function

    Protected ReadOnly Property App As Microsoft.Office.Interop.Word.Application
        Get
            Return DirectCast(m_Office構造.App, Microsoft.Office.Interop.Word.Application)
        End Get
    End Property
End Class
End Namespace
