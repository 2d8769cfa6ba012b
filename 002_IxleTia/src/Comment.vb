''' <summary>
''' Wraps one row of the parent's comment table, found by the keys given at construction, and
''' exposes its ID and Comment columns as properties that read and write that row directly.
''' </summary>
Public Class コメント

    Private m_Parent As コメントc

    Private m_Keys() As Object

    Private Sub New()

    End Sub

    ''' <summary>
    ''' If no row matches Keys, a row is added whose ID is the first key, so Keys must line up with
    ''' the table's primary key columns, ID first.
    ''' </summary>
    Public Sub New(ByVal Keys() As Object, ByVal Parent As コメントc)
        m_Keys = Keys
        m_Parent = Parent

        If m_Parent.DataTable_コメントデータ.Rows.Find(m_Keys) Is Nothing Then
            Dim r As System.Data.DataRow = m_Parent.DataTable_コメントデータ.NewRow()
            r("ID") = m_Keys(0)
            m_Parent.DataTable_コメントデータ.Rows.Add(r)
        End If
    End Sub

    ''' <summary>
    ''' The row is looked up again on every access by the stored keys, and no row reference is kept.
    ''' </summary>
    Private ReadOnly Property DataRow_コメントデータ() As System.Data.DataRow
        Get
            Return m_Parent.DataTable_コメントデータ.Rows.Find(m_Keys)
        End Get
    End Property

    ''' <summary>
    ''' Each column value passes through CommonCode.DBNullToNothing before being returned.
    ''' </summary>
    Private ReadOnly Property DataRow_コメントデータ_GetItem(columnName As String) As Object
        Get
            Return CommonCode.DBNullToNothing(DataRow_コメントデータ(columnName))
        End Get
    End Property

    Public ReadOnly Property Parent() As コメントc
        Get
            Return m_Parent
        End Get
    End Property

    Public Property 問題ID() As Integer
        Get
            Return DataRow_コメントデータ_GetItem("ID")
        End Get
        Set(ByVal Value As Integer)
            DataRow_コメントデータ("ID") = Value
        End Set
    End Property

    Public Property pao() As String
        Get
            Return DataRow_コメントデータ_GetItem("Comment")
        End Get
        Set(ByVal Value As String)
            DataRow_コメントデータ("Comment") = Value
        End Set
    End Property

End Class
