' Binds one named table of an XMLDataSet's dataset to an OLE DB source. データバインド builds an adapter
' from the connection string and SQL, fills the table using the given primary keys, and sets up
' its commands. It then keeps that adapter, which データ更新 uses to write the table's changes back, so
' データ更新 needs データバインド to have run first.
Imports System    '<-[Version 12.0.0.0]
Imports System.Data
Imports System.Data.OleDb
Imports System.ComponentModel

Public Class OleDbSetting
    Private m_Parent As XMLDataSet
    Private m_TableName As String
    Private m_PrimaryKeys() As String
    Private m_Connection As String
    Private m_SQL As String

    Private Sub New()
    End Sub
    Public Sub New(ByVal Parent As XMLDataSet, ByVal TableName As String, ByVal Connection As String, ByVal SQL As String, ByVal PrimaryKeys() As String)
        m_Parent = Parent
        m_TableName = TableName
        m_Connection = Connection
        m_SQL = SQL
        m_PrimaryKeys = PrimaryKeys
    End Sub
    '親インスタンス
    Public ReadOnly Property Parent() As XMLDataSet
        Get
            Return m_Parent
        End Get
    End Property

    Public ReadOnly Property TableName() As String
        Get
            Return m_TableName
        End Get
    End Property
    Public ReadOnly Property DataTable() As DataTable
        Get
            ' Looks the table up by name in the parent's dataset on every access.
            Return Parent.DataSet.Tables(m_TableName)
        End Get
    End Property

    Private m_DataAdapter As OleDbDataAdapter

    Public Sub データバインド()
        Dim da As OleDbDataAdapter
        da = OleDb_GetDataAdapter(m_Connection, m_SQL)
        OleDb_FillDataSet(m_TableName, Parent.DataSet, da, m_PrimaryKeys)
        OleDb_SetCommand(da)
        m_DataAdapter = da
    End Sub
    Public Sub データ更新()
        OleDb_Update(DataTable, m_DataAdapter)
    End Sub
End Class
