''' <summary>
''' パッケージの SetupSettings.ini のデータセット（スキーマなしXML。製品マスター、科目マスター、科目カテゴリ）
''' </summary>
Public Class DataSetSetupSettings
    Inherits System.Data.DataSet

    ''' <summary>
    ''' The tables and typed columns are declared in code because the package's XML carries no
    ''' schema; the names must match the file's elements so that its values fill these columns.
    ''' </summary>
    Public Sub New()
        Me.DataSetName = "DataSetSetupSettings"
        Dim t As New DataTable("製品マスター")
        t.Columns.Add("製品ID", GetType(Integer))
        t.Columns.Add("製品名", GetType(String))
        t.Columns.Add("科目ID", GetType(String))
        Me.Tables.Add(t)

        t = New DataTable("科目マスター")
        t.Columns.Add("科目ID", GetType(String))
        t.Columns.Add("科目名", GetType(String))
        t.Columns.Add("WindowsVersion", GetType(Integer))
        t.Columns.Add("OfficeVersion", GetType(Integer))
        Me.Tables.Add(t)

        t = New DataTable("科目カテゴリ")
        t.Columns.Add("科目カテゴリ区分", GetType(Integer))
        t.Columns.Add("科目ID", GetType(String))
        ' Each subject category row has one Boolean per application.
        For Each c In {"WindowsOrOffice", "Word", "Excel", "PowerPoint", "Access"}
            t.Columns.Add(c, GetType(Boolean))
        Next
        Me.Tables.Add(t)
    End Sub

End Class
