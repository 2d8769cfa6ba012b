Imports Microsoft.Office.Interop

''' <summary>
''' The Office program of the current question (made by App構造.App構造Factory): its Application
''' object App (set by the 操作 class when it starts or attaches Office), the 操作 class, and the checks
''' (Office基準) and settings (Office設定) made by ID. An ID is the class name in IxleTia.&lt;X&gt;基準 /
''' IxleTia.&lt;X&gt;設定 (as PowerPoint基準リスト says); the class gets this 構造 in its constructor.
''' </summary>
Public MustInherit Class Office構造
    Public Property App As Object

    Private m_Office操作 As IApp操作
    Public ReadOnly Property Office操作 As IApp操作
        Get
            If m_Office操作 Is Nothing Then m_Office操作 = Office操作作成()
            Return m_Office操作
        End Get
    End Property
    Protected MustOverride Function Office操作作成() As IApp操作
    ''' <summary>Word, Excel, PowerPoint or Access: the namespaces are &lt;X&gt;基準 and &lt;X&gt;設定.</summary>
    Protected MustOverride ReadOnly Property アプリ名 As String

    ''' <summary>
    ''' The names of the program's list class (&lt;X&gt;基準リスト) that a class stands for, else the check
    ''' classes present; the builders make each one with the factory.
    ''' </summary>
    Public ReadOnly Property Office基準リスト As IEnumerable
        Get
            Return リスト(アプリ名 & "基準", GetType(Office基準))
        End Get
    End Property
    Public ReadOnly Property Office設定リスト As IEnumerable
        Get
            Return リスト(アプリ名 & "設定", GetType(Office設定))
        End Get
    End Property

    Public Function Office基準Factory(ByVal ID As String) As Office基準
        Return CType(作成(アプリ名 & "基準", GetType(Office基準), ID), Office基準)
    End Function
    Public Function Office設定Factory(ByVal ID As String) As Office設定
        Return CType(作成(アプリ名 & "設定", GetType(Office設定), ID), Office設定)
    End Function

    Private Shared ReadOnly m_型 As Type() = GetType(Office構造).Assembly.GetTypes()
    Private Function 型一覧(ByVal 名前空間 As String, ByVal 基底 As Type) As IEnumerable(Of Type)
        Return m_型.Where(Function(t) t.Namespace = "IxleTia." & 名前空間 AndAlso Not t.IsAbstract AndAlso t.IsSubclassOf(基底) AndAlso t.GetConstructor({Me.GetType}) IsNot Nothing)
    End Function

    Private Function リスト(ByVal 名前空間 As String, ByVal 基底 As Type) As IEnumerable
        Dim t = GetType(Office構造).Assembly.GetType("IxleTia." & 名前空間 & "." & 名前空間 & "リスト")
        If t IsNot Nothing Then Return CType(Activator.CreateInstance(t), IEnumerable).Cast(Of String).Where(Function(ID) 作成(名前空間, 基底, ID) IsNot Nothing).ToList()
        Return 型一覧(名前空間, 基底).Select(Function(x) x.Name).OrderBy(Function(x) x).ToList()
    End Function

    ''' <summary>
    ''' Makes the class named ID; where no class has that name (an ID set apart from its class name),
    ''' the class whose instance carries the ID. Nothing for an unknown ID.
    ''' </summary>
    Private Function 作成(ByVal 名前空間 As String, ByVal 基底 As Type, ByVal ID As String) As Object
        If String.IsNullOrEmpty(ID) Then Return Nothing
        Dim t = 型一覧(名前空間, 基底).FirstOrDefault(Function(x) x.Name = ID)
        If t IsNot Nothing Then Return Activator.CreateInstance(t, Me)
        For Each t In 型一覧(名前空間, 基底)
            Dim o = Activator.CreateInstance(t, Me)
            If If(TryCast(o, Office基準)?.Office基準ID, TryCast(o, Office設定)?.Office設定ID) = ID Then Return o
        Next
        Return Nothing
    End Function
End Class

Public Class Word構造
    Inherits Office構造
    Protected Overrides ReadOnly Property アプリ名 As String = "Word"
    Protected Overrides Function Office操作作成() As IApp操作
        Return New Word操作(Me)
    End Function
End Class

Public Class Excel構造
    Inherits Office構造
    Protected Overrides ReadOnly Property アプリ名 As String = "Excel"
    Protected Overrides Function Office操作作成() As IApp操作
        Return New Excel操作(Me)
    End Function
End Class

Public Class PowerPoint構造
    Inherits Office構造
    Protected Overrides ReadOnly Property アプリ名 As String = "PowerPoint"
    Protected Overrides Function Office操作作成() As IApp操作
        Return New PowerPoint操作(Me)
    End Function
End Class

Public Class Access構造
    Inherits Office構造
    Protected Overrides ReadOnly Property アプリ名 As String = "Access"
    Protected Overrides Function Office操作作成() As IApp操作
        Return New Access操作(Me)
    End Function
End Class
