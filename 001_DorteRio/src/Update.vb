''' <summary>
''' Sets a new version. It writes Version through CommonCode.レジストリ書き込み, loads Subjects.ini into
''' DataSetSubjects when the file exists and stamps Version on every subject row. It then creates
''' the folder if missing and writes the XML back. It adds no rows, so with no file it writes one
''' holding no subjects.
''' </summary>
Public Class Update
    Public Shared Sub ChangeVersion(Version As String)

        CommonCode.レジストリ書き込み("SOFTWARE\\Dalrorio\\" & CommonCode.ProductName, "ExecuteVersion", Version, CommonCode.レジストリ種別.LocalMachine)


        Dim strPath As String
        strPath = CommonCode.GetPath(CommonCode.Path.ProductFolder) & "\Subjects.ini"

        Dim dtSubject As New DataSetSubjects
        Dim dt As DataTable
        dt = dtSubject.Tables(0)

        If Dir(strPath, FileAttribute.Normal) <> "" Then
            dtSubject.ReadXml(strPath, XmlReadMode.IgnoreSchema)
        End If

        Dim drSubject As DataRow

        For Each drSubject In dt.Rows

            drSubject("Version") = Version
        Next


        If Dir(System.IO.Path.GetDirectoryName(strPath), FileAttribute.Directory) = "" Then

            MkDir(System.IO.Path.GetDirectoryName(strPath))

        End If

        dtSubject.WriteXml(strPath, XmlWriteMode.IgnoreSchema)

    End Sub
End Class
