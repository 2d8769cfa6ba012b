' Checks that the text of one part inside the active Word document's package matches every pattern
' in a space-separated list. The save, copy-to-.zip, extract and Finally cleanup steps follow the
' same layout as the other XML checks. Here, though, the part is read as a plain text file rather
' than through the XML reader. 判定 applies the patterns, while 判定検査 only reports the text read, or
' an exception message, through Get判定検査.
Imports Dalrorio
Imports Microsoft.Office.Interop


Namespace Word基準
Public Class XML全文判定_文字列スペース区切り_Like : Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "XML判定_文字列スペース区切り_Like"
        ' The part name is appended to the extraction folder with no separator, so it must start
        ' with a backslash. The second argument holds Like patterns separated by single spaces, so
        ' a pattern cannot itself contain a space.
        m_ArgmentsPattern判定 = "ByVal XMLFileName As String, ByVal 文字列スペース区切り As String"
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

            Dim MyResult = CommonCode.テキストファイルを読み込み(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FolderName & As1(0), False)

            ' Each pattern must match the whole text, and the first one that fails ends the check;
            ' for "*<w:b/>* *Heading*" the text must contain both fragments. An empty argument, or
            ' two spaces in a row, yields an empty pattern. An empty pattern matches only empty
            ' text, so it fails any non-empty part.
            For Each Item In As1(1).ToString.Split(" ")
                If Not MyResult Like Item Then Return False
            Next

            Return True

        Catch ex As Exception
            Return False
        Finally
            If Dir(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName + ".zip") <> "" Then
                Try
                    Kill(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FileName + ".zip")
                Catch ex As Exception
                End Try
            End If
            ' Errors while deleting the temporary copy or folder are ignored, so cleanup cannot
            ' override the result.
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

            Dim MyResult = CommonCode.テキストファイルを読み込み(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") + "\" + FolderName & As1(0), False)
            Return Get判定検査(Argments, MyResult)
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

    Protected ReadOnly Property App As Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property
End Class
End Namespace
