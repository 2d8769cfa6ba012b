' A small working replacement of the WMI scripting COM library (WbemScripting, wbemdisp.dll):
' only the members Dalrorio.exe calls, doing their work with System.Management (no COM here).
Imports System.Management

Namespace WbemScripting

    Public Enum WbemFlagEnum
        wbemFlagReturnImmediately = 16
        wbemFlagForwardOnly = 32
    End Enum

    Public Enum WbemPrivilegeEnum
        wbemPrivilegeShutdown = 18
    End Enum

    Public Class SWbemPrivilegeSet
        Friend ReadOnly Privileges As New List(Of WbemPrivilegeEnum)
        Public Sub Add(ByVal iPrivilege As WbemPrivilegeEnum, Optional ByVal bIsEnabled As Boolean = True)
            If bIsEnabled Then Privileges.Add(iPrivilege)
        End Sub
    End Class

    Public Class SWbemSecurity
        Public ReadOnly Property Privileges As New SWbemPrivilegeSet
    End Class

    Public Class SWbemLocator
        Public ReadOnly Property Security_ As New SWbemSecurity

        Public Function ConnectServer(Optional ByVal strServer As String = ".", Optional ByVal strNamespace As String = "",
                                      Optional ByVal strUser As String = "", Optional ByVal strPassword As String = "",
                                      Optional ByVal strLocale As String = "", Optional ByVal strAuthority As String = "",
                                      Optional ByVal iSecurityFlags As Integer = 0, Optional ByVal objWbemNamedValueSet As Object = Nothing) As SWbemServices
            ' strLocale, strAuthority, iSecurityFlags and objWbemNamedValueSet are ignored here,
            ' whereas the COM library passes them on to the connection.
            Dim options As New ConnectionOptions
            If strUser <> "" Then
                options.Username = strUser
                options.Password = strPassword
            End If
            ' Only whether some privilege was added reaches the connection, as EnablePrivileges,
            ' and not which privilege it was. A privilege added with bIsEnabled False is dropped
            ' here rather than held disabled as in the COM library.
            options.EnablePrivileges = Security_.Privileges.Privileges.Count <> 0
            Dim scope As New ManagementScope("\\" & If(strServer = "", ".", strServer) & "\" & If(strNamespace = "", "root\cimv2", strNamespace), options)
            Return New SWbemServices(scope)
        End Function
    End Class

    Public Class SWbemServices
        Private ReadOnly m_Scope As ManagementScope
        Friend Sub New(ByVal scope As ManagementScope)
            m_Scope = scope
        End Sub

        Public Function ExecQuery(ByVal strQuery As String, Optional ByVal strQueryLanguage As String = "WQL",
                                  Optional ByVal iFlags As Integer = WbemFlagEnum.wbemFlagReturnImmediately,
                                  Optional ByVal objWbemNamedValueSet As Object = Nothing) As SWbemObjectSet
            ' strQueryLanguage, iFlags and objWbemNamedValueSet are ignored, and every result is
            ' read into the set before this returns. The COM library, given
            ' wbemFlagReturnImmediately, returns at once and fetches results as they are
            ' enumerated.
            Dim searcher As New ManagementObjectSearcher(m_Scope, New ObjectQuery(strQuery))
            Return New SWbemObjectSet(searcher.Get())
        End Function
    End Class

    Public Class SWbemObjectSet
        Implements IEnumerable
        Private ReadOnly m_Items As New List(Of SWbemObject)
        Friend Sub New(ByVal c As ManagementObjectCollection)
            For Each o As ManagementObject In c
                m_Items.Add(New SWbemObject(o))
            Next
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return m_Items.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Items.GetEnumerator()
        End Function
    End Class

    ''' <summary>One WMI instance; the properties are the WMI properties the program reads.</summary>
    Public Class SWbemObject
        Private ReadOnly m_Object As ManagementObject
        Friend Sub New(ByVal o As ManagementObject)
            m_Object = o
        End Sub
        Private ReadOnly Property P(ByVal name As String) As Object
            Get
                Return m_Object(name)
            End Get
        End Property
        Public ReadOnly Property BootDevice As Object
            Get
                Return P("BootDevice")
            End Get
        End Property
        Public ReadOnly Property Caption As Object
            Get
                Return P("Caption")
            End Get
        End Property
        Public ReadOnly Property CurrentClockSpeed As Object
            Get
                Return P("CurrentClockSpeed")
            End Get
        End Property
        Public ReadOnly Property Description As Object
            Get
                Return P("Description")
            End Get
        End Property
        Public ReadOnly Property L2CacheSize As Object
            Get
                Return P("L2CacheSize")
            End Get
        End Property
        Public ReadOnly Property LastBootUpTime As Object
            Get
                Return P("LastBootUpTime")
            End Get
        End Property
        Public ReadOnly Property Manufacturer As Object
            Get
                Return P("Manufacturer")
            End Get
        End Property
        Public ReadOnly Property MaxClockSpeed As Object
            Get
                Return P("MaxClockSpeed")
            End Get
        End Property
        Public ReadOnly Property Name As Object
            Get
                Return P("Name")
            End Get
        End Property
        Public ReadOnly Property Product As Object
            Get
                Return P("Product")
            End Get
        End Property
        Public ReadOnly Property SerialNumber As Object
            Get
                Return P("SerialNumber")
            End Get
        End Property
        Public ReadOnly Property SMBIOSBIOSVersion As Object
            Get
                Return P("SMBIOSBIOSVersion")
            End Get
        End Property
        Public ReadOnly Property Version As Object
            Get
                Return P("Version")
            End Get
        End Property
        ''' <summary>Win32_OperatingSystem.Shutdown.</summary>
        Public Function Shutdown() As Object
            Return m_Object.InvokeMethod("Shutdown", Nothing)
        End Function
    End Class

End Namespace
