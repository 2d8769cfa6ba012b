''' <summary>
''' Subjects.ini (科目tbl, 科目ID が主キー)。Dalrorio・DorteRio・ValraDex が同じ XML を読み書きする。
''' </summary>
Public Class DataSetSubjects
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Builds the single table 科目tbl, keyed on the string column 科目ID; because it is the primary
    ''' key, adding a second row with an existing 科目ID raises a constraint error.
    ''' </summary>
    Public Sub New()
        DataSetName = "DataSetSubjects"
        Dim t As System.Data.DataTable = Tables.Add("科目tbl")
        t.Columns.Add("科目ID", GetType(String))
        t.Columns.Add("Version", GetType(String))
        t.Columns.Add("利用期限有効", GetType(Boolean))
        t.Columns.Add("利用期限", GetType(Date))
        t.Columns.Add("クラウド", GetType(Boolean))
        t.PrimaryKey = {t.Columns("科目ID")}
    End Sub

End Class
