''' <summary>
''' Keeps a single learning-record row for a subject, stored through an XMLDataSet built on
''' DataSetLearningRecord. データバインド loads the XML and ensures a row exists. Every typed property then
''' reads or writes a column of row 0, and 更新 writes the data back. Until データバインド has run there may
''' be no row 0, so the properties depend on it being called first.
''' </summary>
Public Class LearningRecord
    Inherits System.Collections.CollectionBase
    Private m_LearningRecordデータ As XMLDataSet
    Private m_Parent As 科目

    Public Sub New(ByVal Parent As 科目)
        m_Parent = Parent
        m_LearningRecordデータ = New XMLDataSet
        m_LearningRecordデータ.DataSet = New DataSetLearningRecord
    End Sub

    Public Sub データバインド(XMLDirectoryName As String, XMLFileName As String)
        m_LearningRecordデータ.XMLDirectoryName = XMLDirectoryName
        m_LearningRecordデータ.XMLFileName = XMLFileName
        m_LearningRecordデータ.XMLDataバインド(False)
        ' An empty source gets a blank row so the row-0 accessors always have a row to use; its
        ' columns start as DBNull.
        If DataTable_LearningRecordデータ.Rows.Count = 0 Then
            Dim DR As DataRow = DataTable_LearningRecordデータ.NewRow
            DataTable_LearningRecordデータ.Rows.Add(DR)
        End If
    End Sub

    Public ReadOnly Property LearningRecordデータ As XMLDataSet
        Get
            LearningRecordデータ = m_LearningRecordデータ
        End Get
    End Property

    Public Sub 更新()
        m_LearningRecordデータ.XML更新(False)
    End Sub

    Public ReadOnly Property Parent As 科目

        Get
            Parent = m_Parent
        End Get
    End Property

    Public ReadOnly Property DataTable_LearningRecordデータ As DataTable
        Get
            Return m_LearningRecordデータ.DataSet.Tables("LearningRecord")
        End Get
    End Property

    Private ReadOnly Property dr As DataRow
        Get
            dr = DataTable_LearningRecordデータ.Rows(0)
        End Get
    End Property

    ''' <summary>
    ''' DBNull becomes Nothing, which the typed getters turn into the type's default, such as 0 for
    ''' the counts and times.
    ''' </summary>
    Private ReadOnly Property dr_GetItem(columnName As String) As Object
        Get
            Return IxleTia.CommonCode.DBNullToNothing(dr(columnName))
        End Get
    End Property

    Public Property 最終学習日 As Date
        Get
            Return dr_GetItem("最終学習日")
        End Get
        Set(value As Date)
            dr("最終学習日") = value
        End Set
    End Property

    Public Property 最終学習時間 As Integer
        Get
            Return dr_GetItem("最終学習時間")
        End Get
        Set(ByVal value As Integer)
            dr("最終学習時間") = value
        End Set
    End Property
    Public ReadOnly Property 最終学習時間_文字列表現 As String
        Get
            Return 経過時間文字列表現(最終学習時間)
        End Get
    End Property

    ''' <summary>
    ''' The value is stored in the 学習時間 column and counts seconds.
    ''' </summary>
    Public Property 学習時間_秒 As Integer
        Get
            学習時間_秒 = dr_GetItem("学習時間")
        End Get
        Set(ByVal value As Integer)
            dr("学習時間") = value
        End Set
    End Property

    Public ReadOnly Property 学習時間_文字列表現 As String
        Get
            Return 経過時間文字列表現(学習時間_秒)
        End Get
    End Property

    ''' <summary>
    ''' Splits seconds into hours, minutes and seconds without zero padding, dropping the hour part
    ''' below one hour. The default culture uses unit words; other cultures use colons with a
    ''' trailing colon. Example: 3725 gives 62 minutes and 5 seconds, so 1時間2分5秒 or 1:2:5:, while
    ''' 125 gives 2分5秒 or 2:5:.
    ''' </summary>
    Public Shared Function 経過時間文字列表現(ByVal 秒 As Integer) As String
        If 現在のカルチャ区分 = カルチャ区分.既定値 Then
            Dim 分 As Integer
            Dim 残りの秒 As Integer
            分 = 秒 \ 60
            残りの秒 = 秒 Mod 60
            Dim 時間 As Integer
            Dim 残りの分 As Integer
            If 分 < 60 Then
                経過時間文字列表現 = (分 Mod 60) & "分" & 残りの秒 & "秒"
            Else
                時間 = 分 \ 60
                残りの分 = 分 Mod 60
                経過時間文字列表現 = 時間 & "時間" & 残りの分 & "分" & 残りの秒 & "秒"
            End If
        Else
            Dim 分 As Integer
            Dim 残りの秒 As Integer
            分 = 秒 \ 60
            残りの秒 = 秒 Mod 60
            Dim 時間 As Integer
            Dim 残りの分 As Integer
            If 分 < 60 Then
                経過時間文字列表現 = (分 Mod 60) & ":" & 残りの秒 & ":"
            Else
                時間 = 分 \ 60
                残りの分 = 分 Mod 60
                経過時間文字列表現 = 時間 & ":" & 残りの分 & ":" & 残りの秒 & ":"
            End If
        End If
    End Function

    Public Property 問題数 As Integer
        Get
            Return dr_GetItem("問題数")
        End Get
        Set(ByVal value As Integer)
            dr("問題数") = value
        End Set
    End Property

    Public Property 習熟度A As Integer
        Get
            Return dr_GetItem("習熟度A")
        End Get
        Set(ByVal value As Integer)
            dr("習熟度A") = value
        End Set
    End Property

    Public Property 習熟度B As Integer
        Get
            Return dr_GetItem("習熟度B")
        End Get
        Set(ByVal value As Integer)
            dr("習熟度B") = value
        End Set
    End Property

End Class
