''' <summary>
''' インストールログのレコードを表すクラス
''' </summary>
Public Class InstallLog

    ''' <summary>
    ''' 更新を意味するかどうか
    ''' </summary>
    Public Property IsUpdate As Boolean

    ''' <summary>
    ''' インストール日時
    ''' </summary>
    Public Property InstallDateTime As Date

    ''' <summary>
    ''' 製品ID
    ''' </summary>
    Public Property SeihinID As Integer
        Get
            ' Update records always report -1. The setter still stores the value, and it reads
            ' back once IsUpdate becomes False.
            If IsUpdate = True Then
                Return -1
            Else
                Return m_SeihinID
            End If
        End Get
        Set(value As Integer)
            m_SeihinID = value
        End Set
    End Property
    ''' <summary>
    ''' These fields are declared without a type, so they hold Object. An unset ID reads back as
    ''' 0 and an unset name as Nothing.
    ''' </summary>
    Dim m_SeihinID
    ''' <summary>
    ''' 製品名
    ''' </summary>
    Public Property SeihinName As String
        Get
            ' Update records show a fixed label in place of the stored name.
            If IsUpdate = True Then
                Return "アップデート（同期）"
            Else
                Return m_SeihinName
            End If
        End Get
        Set(value As String)
            m_SeihinName = value
        End Set
    End Property
    Dim m_SeihinName

    ''' <summary>
    ''' SubjectString
    ''' </summary>
    Public Property SubjectString As String

    ''' <summary>
    ''' バージョン
    ''' </summary>
    Public Property Version As String

    ''' <summary>
    ''' プロダクトID
    ''' </summary>
    Public Property ProductID As String


    ''' <summary>
    ''' プライベートコンストラクタ
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="_IsUpdate">更新を意味するかどうか</param>
    Public Sub New(_IsUpdate As Boolean)
        ' The parameterless constructor is private, so every record must state whether it is
        ' an update.
        Me.IsUpdate = _IsUpdate
    End Sub

End Class
