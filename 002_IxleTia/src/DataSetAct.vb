''' <summary>
''' Act.ini (暗号化前の XML、SubjectID が主キー)。
''' </summary>
Public Class DataSetAct
    Inherits System.Data.DataSet

    Public Sub New()
        DataSetName = "DataSetAct"
        Dim t As System.Data.DataTable = Tables.Add("Acttbl")
        t.Columns.Add("SubjectID", GetType(String))
        t.Columns.Add("SerialNO", GetType(String))
        t.Columns.Add("ActivateDate", GetType(Date))
        ' As the primary key, SubjectID must be unique and non-null; a duplicate throws
        ' ConstraintException, and Rows.Find(id) locates one row.
        t.PrimaryKey = {t.Columns("SubjectID")}
    End Sub

End Class
