' Keeps the product's Subjects.ini in step with install actions. The file is an XML list of
' subject rows, read into and written from DataSetSubjects. Install records the version and then
' either restamps every row or adds and updates the listed subjects. Uninstall deletes the listed
' rows, and UninstallAll removes the registry value and the file. Each method loads the file
' fresh, edits the rows in memory and writes the whole file back.
Imports System.Data.SqlClient
Public Class Install
    Public Shared Sub Install(SubjectString As String, _
                              Version As String, _
                              LimitterValid As Boolean, _
                              LimitDate As String, _
                              IsCloud As Boolean)

        CommonCode.レジストリ書き込み("SOFTWARE\\Dalrorio\\" & CommonCode.ProductName, "ExecuteVersion", Version, CommonCode.レジストリ種別.LocalMachine)

        Dim strPath As String
        strPath = CommonCode.GetPath(CommonCode.Path.ProductFolder) & "\Subjects.ini"

        Dim dtSubject As New DataSetSubjects
        Dim dt As DataTable
        dt = dtSubject.Tables(0)

        ' Dir returns an empty string when no normal file matches, so a first install starts from
        ' the empty schema table.
        If Dir(strPath, FileAttribute.Normal) <> "" Then
            dtSubject.ReadXml(strPath, XmlReadMode.IgnoreSchema)
        End If

        Dim drSubject As DataRow

        ' The literal "Update" is a keyword, not a subject ID: it restamps the version on rows
        ' already in the file and adds none.
        If SubjectString = "Update" Then

            For Each drSubject In dt.Rows

                drSubject("Version") = Version
            Next

        Else

            Dim arraySubject As String() = SubjectString.Split(",")
            Dim strSubjectAdd As String


            For Each strSubjectAdd In arraySubject

                ' Find matches on the table's primary key, so a subject already listed is updated
                ' in place and an unknown ID gets a new row.
                drSubject = dt.Rows.Find(strSubjectAdd)
                If drSubject Is Nothing Then
                    drSubject = dt.NewRow
                    drSubject("科目ID") = strSubjectAdd
                    dt.Rows.Add(drSubject)

                End If

                drSubject("Version") = Version
                If LimitterValid = True Then

                    drSubject("利用期限有効") = True
                    ' LimitDate arrives as text and must parse with CDate; if it fails, the
                    ' exception leaves before WriteXml and the file stays unchanged.
                    drSubject("利用期限") = CDate(LimitDate)
                Else

                    drSubject("利用期限有効") = False
                    drSubject("利用期限") = Today()
                End If

                drSubject("クラウド") = IsCloud
            Next

        End If

        ' The product folder may not exist yet on a first install, and WriteXml needs it to create
        ' the file.
        If Dir(System.IO.Path.GetDirectoryName(strPath), FileAttribute.Directory) = "" Then

            MkDir(System.IO.Path.GetDirectoryName(strPath))

        End If

        dtSubject.WriteXml(strPath, XmlWriteMode.IgnoreSchema)


    End Sub

    Public Shared Sub Uninstall(SubjectString As String)

        Dim strPath As String
        strPath = CommonCode.GetPath(CommonCode.Path.ProductFolder) & "\Subjects.ini"

        Dim dtSubject As New DataSetSubjects
        Dim dt As DataTable
        dt = dtSubject.Tables(0)

        If Dir(strPath, FileAttribute.Normal) <> "" Then
            dtSubject.ReadXml(strPath, XmlReadMode.IgnoreSchema)
        Else
            ' With no file there are no rows to remove, so nothing is written.
            Exit Sub
        End If

        Dim drSubject As DataRow

        Dim arraySubject As String() = SubjectString.Split(",")
        Dim strSubject As String


        For Each strSubject In arraySubject

            drSubject = dt.Rows.Find(strSubject)

            If Not drSubject Is Nothing Then
                ' Delete only marks the row, and WriteXml leaves deleted rows out of the file. IDs
                ' that are not present are ignored.
                drSubject.Delete()
            End If

        Next

        dtSubject.WriteXml(strPath, XmlWriteMode.IgnoreSchema)

    End Sub

    Public Shared Sub UninstallAll()

        '新制カルテアプリケーション情報
        CommonCode.レジストリ削除("SOFTWARE\\Dalrorio\\" & CommonCode.ProductName, "ExecuteVersion", CommonCode.レジストリ種別.LocalMachine)

        '科目ファイル削除
        Dim strPath As String
        strPath = CommonCode.GetPath(CommonCode.Path.ProductFolder) & "\Subjects.ini"

        If Dir(strPath, FileAttribute.Normal) <> "" Then
            Kill(strPath)

        End If

    End Sub

End Class
