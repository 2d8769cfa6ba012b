''' <summary>
''' Act.ini (DataSetAct を暗号化したもの) に科目ごとのシリアル番号と認証日を記録する。
''' Dalrorio の AdminActionManager.Activate / Unactivate と同じ形式。
''' </summary>
Public Class Activate

    ''' <summary>
    ''' Each subject ID in the comma-separated SubjectString gets SerialNO and today's date. Rows
    ''' for other subjects survive because the whole file is read, changed and written back.
    ''' </summary>
    Public Shared Sub Activate(SubjectString As String, SerialNO As String)

        Dim strPath As String = CommonCode.GetPath(CommonCode.Path.ProductFolder) & "\Act.ini"
        Dim strPW As String = CommonCode.GetPath(CommonCode.Path.Encrypt_PW)

        Dim dsAct As New DataSetAct
        Dim dt As DataTable = dsAct.Tables(0)

        ' The file is passed through ファイル復号化 so ReadXml can parse it at the same path, and it is
        ' then deleted so the rewrite below starts from nothing.
        If Dir(strPath, FileAttribute.Normal) <> "" Then
            CommonCode.ファイル復号化(strPath, strPW)
        End If

        ' If no file remains after decrypting, the table starts empty and only the given subjects
        ' are written.
        If Dir(strPath, FileAttribute.Normal) <> "" Then
            dsAct.ReadXml(strPath, XmlReadMode.IgnoreSchema)
            Kill(strPath)
        End If

        For Each strSubject As String In SubjectString.Split(",")
            ' Rows.Find searches the table's primary key, so a subject that is already activated
            ' is overwritten rather than added twice.
            Dim drAct As DataRow = dt.Rows.Find(strSubject)
            If drAct Is Nothing Then
                drAct = dt.NewRow
                drAct("SubjectID") = strSubject
                dt.Rows.Add(drAct)
            End If
            drAct("SerialNO") = SerialNO
            drAct("ActivateDate") = Today()
        Next

        ' On a first activation the product folder may not exist yet, and WriteXml needs it.
        If Dir(System.IO.Path.GetDirectoryName(strPath), FileAttribute.Directory) = "" Then
            MkDir(System.IO.Path.GetDirectoryName(strPath))
        End If

        dsAct.WriteXml(strPath, XmlWriteMode.IgnoreSchema)
        CommonCode.ファイル暗号化(strPath, strPW)

    End Sub

    Public Shared Sub Unactivate(SubjectString As String)

        Dim strPath As String = CommonCode.GetPath(CommonCode.Path.ProductFolder) & "\Act.ini"
        Dim strPW As String = CommonCode.GetPath(CommonCode.Path.Encrypt_PW)

        ' With no file there is nothing to remove, and no file is created.
        If Dir(strPath, FileAttribute.Normal) = "" Then Exit Sub

        Dim dsAct As New DataSetAct
        Dim dt As DataTable = dsAct.Tables(0)

        CommonCode.ファイル復号化(strPath, strPW)
        ' If no file is left after decrypting, exit without writing anything back.
        If Dir(strPath, FileAttribute.Normal) = "" Then Exit Sub
        dsAct.ReadXml(strPath, XmlReadMode.IgnoreSchema)
        Kill(strPath)

        ' Subjects with no row are ignored. A deleted row is left out of WriteXml's output, so it
        ' drops out of the re-encrypted file.
        For Each strSubject As String In SubjectString.Split(",")
            Dim drAct As DataRow = dt.Rows.Find(strSubject)
            If Not drAct Is Nothing Then
                drAct.Delete()
            End If
        Next

        dsAct.WriteXml(strPath, XmlWriteMode.IgnoreSchema)
        CommonCode.ファイル暗号化(strPath, strPW)

    End Sub

End Class
