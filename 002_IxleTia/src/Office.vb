''' <summary>
''' Two abstract bases for Office operations that are identified by an ID: Office基準 for checks (判定)
''' and Office設定 for setting actions. Each is built only through a constructor that takes an
''' Office構造, and each exposes that structure's App to derived classes. Derived classes fill in the
''' protected ID, argument-pattern and remark fields, which read-only properties then publish.
''' Office基準 requires 判定 to be implemented, while Setup, Remove and SetupRemove do nothing unless
''' they are overridden. toString returns the ID, so instances display by it.
''' </summary>
Public MustInherit Class Office基準
    ''' <summary>
    ''' Nothing until a derived class assigns it. It drives both the Office基準ID and toString output
    ''' and the prefix of each Get判定検査 report.
    ''' </summary>
    Protected m_Office基準ID As String
    Protected m_Office構造 As Office構造
    Protected m_ArgmentsPatternSetup As String = ""                    '必須項目
    Protected m_ArgmentsPatternRemove As String = ""                   '必須項目
    Protected m_ArgmentsPattern判定 As String = ""                     '任意項目
    Protected m_備考 As String = ""                                    '任意項目
    ''' <summary>
    ''' False unless a derived class changes it. Callers read it through Xml判定かどうか.
    ''' </summary>
    Protected m_Xml判定かどうか As Boolean = False

    Public MustOverride Function 判定(ByVal Argments As String) As Boolean
    ''' <summary>
    ''' The default report carries no result text. Overrides can pass their own result to Get判定検査.
    ''' </summary>
    Public Overridable Function 判定検査(ByVal Argments As String) As String
        Return Get判定検査(Argments, "")
    End Function
    ''' <summary>
    ''' Builds a report as ID(arguments)：result. For example, ID "A1", Argments "x,y" and result
    ''' "OK" give A1(x,y)：OK.
    ''' </summary>
    Protected Function Get判定検査(ByVal Argments As String, ByVal 検査結果 As String) As String
        Return m_Office基準ID & "(" & Argments & ")：" & 検査結果
    End Function

    ''' <summary>
    ''' Private, so every derived instance has to be built with an Office構造.
    ''' </summary>
    Private Sub New()
    End Sub

    Public Sub New(ByVal Office構造 As Office構造)
        m_Office構造 = Office構造
    End Sub
    Protected ReadOnly Property Office構造 As Office構造
        Get
            Return m_Office構造
        End Get
    End Property
    ''' <summary>
    ''' Declared without a type, so callers get Object and make late-bound calls to the application.
    ''' </summary>
    Protected ReadOnly Property App
        Get
            Return m_Office構造.App
        End Get
    End Property
    Public ReadOnly Property Office基準ID As String
        Get
            Return m_Office基準ID
        End Get
    End Property
    Public ReadOnly Property ArgmentsPattern判定 As String
        Get
            Return m_ArgmentsPattern判定
        End Get
    End Property
    Public ReadOnly Property ArgmentsPatternSetup As String
        Get
            Return m_ArgmentsPatternSetup
        End Get
    End Property
    Public ReadOnly Property ArgmentsPatternRemove As String
        Get
            Return m_ArgmentsPatternRemove
        End Get
    End Property
    Public ReadOnly Property 備考 As String
        Get
            Return m_備考
        End Get
    End Property
    Public ReadOnly Property Xml判定かどうか() As Boolean
        Get
            Return m_Xml判定かどうか
        End Get
    End Property
    ''' <summary>
    ''' Empty defaults, so a derived class overrides only the actions it supports.
    ''' </summary>
    Public Overridable Sub Setup(ByVal Argments As String)
    End Sub
    Public Overridable Sub Remove(ByVal Argments As String)
    End Sub

    Public Overrides Function toString() As String
        Return Office基準ID
    End Function
End Class
Public MustInherit Class Office設定
    Protected m_Office設定ID As String
    Protected m_Office構造 As Office構造
    Protected m_ArgmentsPatternSetup As String = ""                    '必須項目
    Protected m_ArgmentsPatternRemove As String = ""                   '必須項目
    ''' <summary>
    ''' Argument pattern for the combined SetupRemove action. There is no counterpart for this field
    ''' in Office基準.
    ''' </summary>
    Protected m_ArgmentsPatternSetupRemove As String = ""              '必須項目
    Protected m_備考 As String = ""                                    '任意項目

    ''' <summary>
    ''' Private, for the same reason as in Office基準: an Office構造 is always required.
    ''' </summary>
    Private Sub New()
    End Sub

    Public Sub New(ByVal Office構造 As Office構造)
        m_Office構造 = Office構造
    End Sub

    Protected ReadOnly Property Office構造 As Office構造
        Get
            Return m_Office構造
        End Get
    End Property
    Protected ReadOnly Property App
        Get
            Return m_Office構造.App
        End Get
    End Property
    Public ReadOnly Property Office設定ID As String
        Get
            Return m_Office設定ID
        End Get
    End Property
    Public ReadOnly Property ArgmentsPatternSetup As String
        Get
            Return m_ArgmentsPatternSetup
        End Get
    End Property
    Public ReadOnly Property ArgmentsPatternRemove As String
        Get
            Return m_ArgmentsPatternRemove
        End Get
    End Property
    Public ReadOnly Property ArgmentsPatternSetupRemove As String
        Get
            Return m_ArgmentsPatternSetupRemove
        End Get
    End Property
    Public ReadOnly Property 備考 As String
        Get
            Return m_備考
        End Get
    End Property
    Public Overridable Sub Setup(ByVal Argments As String)
    End Sub
    Public Overridable Sub Remove(ByVal Argments As String)
    End Sub
    ''' <summary>
    ''' Does nothing by default. SetteiModel assigns a pattern for this action but does not override
    ''' this method.
    ''' </summary>
    Public Overridable Sub SetupRemove(ByVal Argments As String)
    End Sub


    ''' <summary>
    ''' Returns Nothing when the ID has not been assigned.
    ''' </summary>
    Public Overrides Function toString() As String
        Return Office設定ID
    End Function
End Class
