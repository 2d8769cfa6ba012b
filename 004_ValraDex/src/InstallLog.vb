''' <summary>
''' Holds one install log record; IsUpdate, fixed at construction, decides whether SeihinID and
''' SeihinName return the stored values or the fixed update values.
''' </summary>
Public Class InstallLog
    ''' <summary>
    ''' Private so every caller must choose IsUpdate.
    ''' </summary>
    Private Sub New()
    End Sub
    Public Sub New(ByVal _IsUpdate As Boolean)
        Me.IsUpdate = _IsUpdate
    End Sub
    'Installログとして表示する値
    'IsUpdateがTrueの場合、Logに表示すべき値は固定
    '◇製品ID=-1
    '◇製品名=アップデート
    Public Property IsUpdate As Boolean
    Public Property InstallDateTime As Date
    Private m_SeihinID As Object
    Private m_SeihinName As Object
    Public Property SeihinID As Integer
        Get
            If IsUpdate = True Then
                Return -1
            Else
                ' Values are kept in Object fields; an ID never set converts with CInt(Nothing) to
                ' 0.
                Return CInt(m_SeihinID)
            End If
        End Get
        Set(ByVal value As Integer)
            ' Setters store values even when IsUpdate is True; they are simply not returned then.
            m_SeihinID = value
        End Set
    End Property
    Public Property SeihinName As String
        Get
            If IsUpdate = True Then
                Return "アップデート（同期）"
            Else
                Return CStr(m_SeihinName)
            End If
        End Get
        Set(ByVal value As String)
            m_SeihinName = value
        End Set
    End Property
    Public Property SubjectString As String
    Public Property Version As String
    Public Property ProductID As String
End Class
