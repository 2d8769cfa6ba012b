' Tracks a mastery level for each question of one subject as rows of the "MasterLevel" table in an
' XML-backed dataset. 習熟度c loads that table from an XML file and keeps one 習熟度 wrapper per row.
' Each wrapper holds only its key and reads or writes its row through the parent's table. Level C
' is never stored as a row: setting C removes the row, and lookups for a question with no row fall
' back to C values. Every change is saved with XML更新 and then passed on to psApp, and データバインド must
' run first because the list starts empty.
Imports System    '<-[Version 12.0.0.0]
Imports System.Data

'習熟度クラス
Public Class 習熟度
    ''' <summary>
    ''' m_Parent owns the table this wrapper reads. m_Keys is the one-element primary key array used
    ''' with Rows.Find, and its first element is the question ID.
    ''' </summary>
    Private m_Parent As 習熟度c
    Private m_Keys() As Object

    Private Sub New()
    End Sub
    ''' <summary>
    ''' Makes sure a row exists for the key. If Find returns Nothing, a row is added with only its
    ''' ID set, so its MasterLevel stays unset until a caller assigns it.
    ''' </summary>
    Public Sub New(ByVal Keys() As Object, ByVal Parent As 習熟度c)
        m_Keys = Keys
        m_Parent = Parent

        'データがなければ作る
        If m_Parent.DataTable_習熟度データ.Rows.Find(m_Keys) Is Nothing Then
            Dim DataRow_習熟度データ As DataRow
            DataRow_習熟度データ = m_Parent.DataTable_習熟度データ.NewRow
            DataRow_習熟度データ("ID") = m_Keys(0)
            m_Parent.DataTable_習熟度データ.Rows.Add(DataRow_習熟度データ)
        End If
    End Sub
    Public ReadOnly Property PS10_Keys() As Object()
        Get
            ' Built from global application state on each call, and unrelated to m_Keys.
            Return New Object() {psApp.スクール.スクールID, psApp.利用者.利用者ID, Dalrorio.科目.科目ID}
        End Get
    End Property

    '関連するデータを返す、ちょっと安易すぎるかな
    Private ReadOnly Property DataRow_習熟度データ() As DataRow
        Get
            ' Finds the row by key on every access instead of caching it, so any change to the
            ' table is seen at once.
            Return m_Parent.DataTable_習熟度データ.Rows.Find(m_Keys)
        End Get
    End Property

#Region "Properties"
    Private Readonly Property DataRow_習熟度データ(ByVal columnName As String) As Object
        Get
            ' DBNullToNothing turns an unset column into Nothing. An unset MasterLevel therefore
            ' compares equal to "" and falls to Case Else in the selectors below.
            Return DBNullToNothing(DataRow_習熟度データ()(columnName))
        End Get
    End Property

    '親インスタンス
    Public ReadOnly Property Parent() As 習熟度c
        Get
            Return m_Parent
        End Get
    End Property

    '主キー
    Public Property 問題ID() As Integer
        Get
            Return DataRow_習熟度データ("ID")
        End Get
        Set(ByVal Value As Integer)
            DataRow_習熟度データ()("ID") = Value
        End Set
    End Property

    '属性
    Public Property 習熟度() As String
        Get
            Return DataRow_習熟度データ("MasterLevel")
        End Get
        Set(ByVal Value As String)
            DataRow_習熟度データ()("MasterLevel") = Value
        End Set
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' A, B and C map to the colours in DalrorioSettings. Any other value, including an unset
    ''' level, gives White.
    ''' </summary>
    Public Readonly Property 習熟度カラー_BackColor() As System.Drawing.Color
        Get
            Select Case 習熟度
                Case "A"
                    Return DalrorioSettings.MasterLevelA_BackColor
                Case "B"
                    Return DalrorioSettings.MasterLevelB_BackColor
                Case "C"
                    Return DalrorioSettings.MasterLevelC_BackColor
                Case Else
                    Return System.Drawing.Color.White
            End Select
        End Get
    End Property

    Public Readonly Property 習熟度カラー_ForeColor() As System.Drawing.Color
        Get
            Select Case 習熟度
                Case "A"
                    Return DalrorioSettings.MasterLevelA_ForeColor
                Case "B"
                    Return DalrorioSettings.MasterLevelB_ForeColor
                Case "C"
                    Return DalrorioSettings.MasterLevelC_ForeColor
                Case Else
                    Return System.Drawing.Color.White
            End Select
        End Get
    End Property

    ''' <summary>
    ''' A and B share the _W bitmap, while C and every other value share the _B bitmap. The three
    ''' image properties below use the same split.
    ''' </summary>
    Public Readonly Property 習熟度イメージ_Maru() As System.Drawing.Bitmap
        Get
            Select Case 習熟度
                Case "A"
                    Return My.Resources.Maru_W
                Case "B"
                    Return My.Resources.Maru_W
                Case "C"
                    Return My.Resources.Maru_B
                Case Else
                    Return My.Resources.Maru_B
            End Select
        End Get
    End Property

    Public Readonly Property 習熟度イメージ_Bastu() As System.Drawing.Bitmap
        Get
            Select Case 習熟度
                Case "A"
                    Return My.Resources.Batsu_W
                Case "B"
                    Return My.Resources.Batsu_W
                Case "C"
                    Return My.Resources.Batsu_B
                Case Else
                    Return My.Resources.Batsu_B
            End Select
        End Get
    End Property

    Public Readonly Property 習熟度イメージ_Ue() As System.Drawing.Bitmap
        Get
            Select Case 習熟度
                Case "A"
                    Return My.Resources.Ue_W
                Case "B"
                    Return My.Resources.Ue_W
                Case "C"
                    Return My.Resources.Ue_B
                Case Else
                    Return My.Resources.Ue_B
            End Select
        End Get
    End Property

    Public Readonly Property 習熟度イメージ_Shita() As System.Drawing.Bitmap
        Get
            Select Case 習熟度
                Case "A"
                    Return My.Resources.Shita_W
                Case "B"
                    Return My.Resources.Shita_W
                Case "C"
                    Return My.Resources.Shita_B
                Case Else
                    Return My.Resources.Shita_B
            End Select
        End Get
    End Property


#End Region

End Class

''' <summary>
''' Collection of 習熟度 wrappers for one subject. All of them share the MasterLevel table of m_習熟度データ
''' as their storage.
''' </summary>
Public Class 習熟度c
    Inherits System.Collections.CollectionBase
    Public Property 科目 As 科目
    Private m_習熟度データ As XMLDataSet
    Private m_CurrentObjectKeys() As Object

    Private Sub New()
    End Sub
    Public Sub New(ByVal subject As 科目)
        Me.科目 = subject
        ' The dataset is created with the DataSetMasterLevel schema here, so the table exists
        ' before データバインド loads any rows.
        m_習熟度データ = New XMLDataSet
        m_習熟度データ.DataSet = New DataSetMasterLevel
    End Sub
    ''' <summary>
    ''' Points the dataset at the given file, loads it, and rebuilds the list with one wrapper per
    ''' row. It also counts the A and B rows. The counts are not reset before counting, and the
    ''' setting methods below never update them.
    ''' </summary>
    Public Sub データバインド(ByVal XMLDirectoryName As String, ByVal XMLFileName As String)
        m_習熟度データ.XMLDirectoryName = XMLDirectoryName
        m_習熟度データ.XMLFileName = XMLFileName
        m_習熟度データ.XMLDataバインド()
        Dim DataRow_習熟度データ As DataRow
        Me.List.Clear()
        For Each DataRow_習熟度データ In DataTable_習熟度データ.Rows
            Dim ObjectKeys() As Object = New Object() {DataRow_習熟度データ("ID")}
            Me.List.Add(New 習熟度(ObjectKeys, Me))

            ' Only A and B are counted, so C rows and any other values are ignored.
            Select Case DataRow_習熟度データ("MasterLevel")
                Case "A"
                    m_A += 1
                Case "B"
                    m_B += 1
                Case Else

            End Select

        Next

    End Sub
    Public ReadOnly Property 習熟度データ() As XMLDataSet
        Get
            Return m_習熟度データ
        End Get
    End Property

    '非排他的にA/Bの数を表す
    Private m_A As Integer
    Private m_B As Integer
    Public ReadOnly Property A() As Integer
        Get
            Return m_A
        End Get
    End Property
    Public ReadOnly Property B() As Integer
        Get
            Return m_B
        End Get
    End Property

    ''' <summary>
    ''' Reads the subject's file again into a separate dataset, so the in-memory list plays no part.
    ''' C is derived rather than counted. For example, with 問題数 = 100, 30 A rows and 20 B rows, C =
    ''' 100 − 30 − 20 = 50. The sticky-note and comment counts are copied through unchanged.
    ''' </summary>
    Public Function 習熟度構成取得(Optional ByVal ふせん数 As Integer = 0, Optional ByVal コメント数 As Integer = 0) As 習熟度構成
        Dim 問題数 As Integer = 科目.問題数
        Dim 習熟度データ As New XMLDataSet
        Dim DataRow_習熟度データ As DataRow
        習熟度データ.DataSet = New DataSetMasterLevel
        習熟度データ.XMLDirectoryName = Dalrorio.GetPersonalSubjectDataDirectory(科目.科目ID)
        習熟度データ.XMLFileName = psApp.GetLocalFileName(科目.科目ID, psDataType.MasterLevel)
        習熟度データ.XMLDataバインド()
        Dim 習熟度構成 As New 習熟度構成
        For Each DataRow_習熟度データ In 習熟度データ.DataSet.Tables("MasterLevel").Rows
            Select Case DataRow_習熟度データ("MasterLevel")
                Case "A"
                    習熟度構成.習熟度A += 1
                Case "B"
                    習熟度構成.習熟度B += 1
                Case Else
            End Select
        Next
        習熟度構成.習熟度C = 問題数 - 習熟度構成.習熟度A - 習熟度構成.習熟度B
        習熟度構成.ふせん数 = ふせん数
        習熟度構成.コメント数 = コメント数
        Return 習熟度構成
    End Function

    '関連するデータを返す
    Public ReadOnly Property DataTable_習熟度データ() As DataTable
        Get
            Return m_習熟度データ.DataSet.Tables("MasterLevel")
        End Get
    End Property

    '習熟度を返す
    Public Function FindBy問題ID(ByVal 問題ID As Integer) As 習熟度
        Dim Counter As Integer
        ' Linear scan that returns the first wrapper with a matching ID, or Nothing when there is
        ' none.
        For Counter = 0 To Me.List.Count - 1
            If DirectCast(Me.List(Counter), 習熟度).問題ID.Equals(問題ID) Then
                Return DirectCast(Me.List(Counter), 習熟度)
            End If
        Next

        Return Nothing
    End Function

    'このコレクションの終わりに習熟度インスタンスを追加します。
    Private Function Add(ByVal 問題ID As Integer) As 習熟度
        Dim DataRow As DataRow
        DataRow = DataTable_習熟度データ.NewRow
        DataRow("ID") = 問題ID
        DataTable_習熟度データ.Rows.Add(DataRow)
        Dim NewObject As 習熟度 = New 習熟度(New Object() {問題ID}, Me)
        Me.List.Add(NewObject)
        Return NewObject
    End Function
    ''' <summary>
    ''' Takes a list index, not a question ID. An index outside 0 to Count−1 throws
    ''' ArgumentException.
    ''' </summary>
    Private Sub Remove(ByVal ID As Integer)
        If ID > (Me.Count - 1) Or ID < 0 Then
            Throw New ArgumentException("このIDは習熟度cにありません")
        End If
        Me.List.RemoveAt(ID)
    End Sub
    ''' <summary>
    ''' Matches on the first key element only. It removes the wrapper from the list and then deletes
    ''' the table row. If no wrapper matches, nothing happens.
    ''' </summary>
    Private Sub Remove(ByVal Keys() As Object)
        Dim counter As Integer
        For counter = 0 To Me.List.Count - 1
            If DirectCast(Me.List(counter), 習熟度).問題ID = Keys(0) Then
                Remove(counter)
                DataTable_習熟度データ.Rows.Find(Keys).Delete()
                Exit For
            End If
        Next
    End Sub

#Region "習熟度を取得する関数/プロパティ"
    Public Function Get習熟度(ByVal 問題ID As Integer) As String
        Dim 習熟度 As 習熟度 = FindBy問題ID(問題ID)
        If 習熟度 Is Nothing Then
            ' A question with no row is level C.
            Return "C"
        Else
            Return 習熟度.習熟度
        End If
    End Function
    Public Function Get習熟度カラー_BackColor(ByVal 問題ID As Integer) As System.Drawing.Color
        Dim 習熟度 As 習熟度 = FindBy問題ID(問題ID)
        If 習熟度 Is Nothing Then
            ' A missing question gives the configured C colour. An existing row with an
            ' unrecognised level gives White from the wrapper instead.
            Return DalrorioSettings.MasterLevelC_BackColor
        Else
            Return 習熟度.習熟度カラー_BackColor
        End If
    End Function
    Public Function Get習熟度カラー_ForeColor(ByVal 問題ID As Integer) As System.Drawing.Color
        Dim 習熟度 As 習熟度 = FindBy問題ID(問題ID)
        If 習熟度 Is Nothing Then
            Return DalrorioSettings.MasterLevelC_ForeColor
        Else
            Return 習熟度.習熟度カラー_ForeColor
        End If
    End Function
    Public Function Get習熟度イメージ_Maru(ByVal 問題ID As Integer) As System.Drawing.Bitmap
        Dim 習熟度 As 習熟度 = FindBy問題ID(問題ID)
        If 習熟度 Is Nothing Then
            Return My.Resources.Maru_B
        Else
            Return 習熟度.習熟度イメージ_Maru
        End If
    End Function
    Public Function Get習熟度イメージ_Batsu(ByVal 問題ID As Integer) As System.Drawing.Bitmap
        Dim 習熟度 As 習熟度 = FindBy問題ID(問題ID)
        If 習熟度 Is Nothing Then
            Return My.Resources.Batsu_B
        Else
            Return 習熟度.習熟度イメージ_Bastu
        End If
    End Function
#End Region

#Region "習熟度を設定するメソッド"
    ''' <summary>
    ''' "C" deletes the row if there is one. Any other string is stored as given, and a row is added
    ''' first if needed. The file is saved before psApp receives the same level.
    ''' </summary>
    Public Sub Set習熟度(ByVal 問題ID As Integer, Optional ByVal 習熟度 As String = "C")
        Dim 対象となる習熟度 As 習熟度 = FindBy問題ID(問題ID)
        If 習熟度 = "C" Then
            If Not 対象となる習熟度 Is Nothing Then
                Remove(New Object() {問題ID})
            End If
        Else
            If 対象となる習熟度 Is Nothing Then
                対象となる習熟度 = Add(問題ID)
            End If
            対象となる習熟度.習熟度 = 習熟度
        End If

        m_習熟度データ.XML更新()
        psApp.Set習熟度(科目.科目ID, 問題ID, 習熟度)

    End Sub
    ''' <summary>
    ''' Applies the same rule as Set習熟度 to each ID. A repeated ID makes Dictionary.Add throw, and by
    ''' then the earlier table changes have been made but not saved. Otherwise one save and one
    ''' psApp call cover the whole batch.
    ''' </summary>
    Public Sub SetRange習熟度(ByVal 問題ID() As Integer, Optional ByVal 習熟度 As String = "C")
        Dim 対象となる習熟度 As 習熟度
        Dim Dictionary_習熟度 As New System.Collections.Generic.Dictionary(Of Integer, String)
        For Each 問題ID_ As Integer In 問題ID
            対象となる習熟度 = FindBy問題ID(問題ID_)
            If 習熟度 = "C" Then
                If Not 対象となる習熟度 Is Nothing Then
                    Remove(New Object() {問題ID_})
                End If
            Else
                If 対象となる習熟度 Is Nothing Then
                    対象となる習熟度 = Add(問題ID_)
                End If
                対象となる習熟度.習熟度 = 習熟度
            End If
            Dictionary_習熟度.Add(問題ID_, 習熟度)
        Next
        m_習熟度データ.XML更新()
        psApp.SetRange習熟度(科目.科目ID, Dictionary_習熟度)

    End Sub
    Public Sub 習熟度アップ(ByVal 問題ID As Integer)
        Dim 対象となる習熟度 As 習熟度 = FindBy問題ID(問題ID)
        ' Moves one step up: no row (C) becomes B, and B becomes A. A or any other value returns
        ' early, with no save and no psApp call.
        If 対象となる習熟度 Is Nothing Then
            対象となる習熟度 = Add(問題ID)
            対象となる習熟度.習熟度 = "B"
        ElseIf 対象となる習熟度.習熟度 = "B" Then
            対象となる習熟度.習熟度 = "A"
        Else
            Exit Sub
        End If
        m_習熟度データ.XML更新()
        psApp.Set習熟度(科目.科目ID, 問題ID, 対象となる習熟度.習熟度)
    End Sub
    Public Sub 習熟度ダウン(ByVal 問題ID As Integer)
        Dim 設定値 As String = ""
        Dim 対象となる習熟度 As 習熟度 = FindBy問題ID(問題ID)
        ' Moves one step down: A becomes B, and any other stored value is removed, which means C.
        ' A question with no row is already C, so the method returns without saving.
        If Not (対象となる習熟度 Is Nothing) Then
            If (対象となる習熟度.習熟度 = "A") Then
                対象となる習熟度.習熟度 = "B"
                設定値 = "B"
            Else
                Remove(New Object() {問題ID})
                設定値 = "C"
            End If
        Else
            Exit Sub
        End If
        m_習熟度データ.XML更新()
        psApp.Set習熟度(科目.科目ID, 問題ID, 設定値)
    End Sub

    Public Sub Delete習熟度()
        ' Walks backwards because each Remove shifts the indices of the items after it.
        For i = Me.List.Count - 1 To 0 Step -1
            Dim 習熟度 As 習熟度 = Me.List(i)
            Remove(New Object() {習熟度.問題ID})
        Next
        m_習熟度データ.XML更新()
        psApp.Delete習熟度(科目.科目ID)
    End Sub

    ''' <summary>
    ''' Clears locally the same way as Delete習熟度. The only difference is that the optional bonus
    ''' points are passed to psApp.クリア.
    ''' </summary>
    Public Sub クリア(ByVal ボーナスポイント As Integer?)
        For i = Me.List.Count - 1 To 0 Step -1
            Dim 習熟度 As 習熟度 = Me.List(i)
            Remove(New Object() {習熟度.問題ID})
        Next
        m_習熟度データ.XML更新()
        psApp.クリア(科目.科目ID, ボーナスポイント)
    End Sub
#End Region
End Class
