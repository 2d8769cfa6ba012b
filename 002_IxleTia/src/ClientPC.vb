Public Class ClientPC
    ''' <summary>
    ''' Each installed flag is set once in the constructor and never changed afterward. It comes
    ''' either from the fake-mode registry value or from finding the product's COM class in the
    ''' machine registry.
    ''' </summary>
    Private m_Word As Boolean
    Private m_Excel As Boolean
    Private m_PowerPoint As Boolean
    Private m_Access As Boolean
    ''' <summary>
    ''' Each version is left Unknown when its product is absent or when the detected major number is
    ''' below 10. In fake mode all four versions receive the same value.
    ''' </summary>
    Private m_WordVersion As OfficeVersion
    Private m_ExcelVersion As OfficeVersion
    Private m_PowerPointVersion As OfficeVersion
    Private m_AccessVersion As OfficeVersion
    ''' <summary>
    ''' This comes either from the fake registry value or from GetWindowsVersion. Unlike the Office
    ''' fields, it is not affected by the install-check override in the properties below.
    ''' </summary>
    Private m_WindowsVersion As WindowsVersion
    Public Sub New()
        ' All four fake-mode settings are read from the current user's hive before the branch, so
        ' they are read even when fake mode is off. CBool requires the stored value to be
        ' convertible to a Boolean.
        Dim fake As Boolean = CBool(レジストリ読み込み("SOFTWARE\Dalrorio\Dalrorio12Staff", "FakeClientPC", False, レジストリ種別.CurrentUser))
        Dim FakeOfficeInstalled As Boolean = CBool(レジストリ読み込み("SOFTWARE\Dalrorio\Dalrorio12Staff", "FakeClientPCOfficeInstalled", True, レジストリ種別.CurrentUser))
        ' The stored text is turned into the enum by name through 文字列をEnumに変換. The Windows10 and
        ' Office2016 names are passed as the third argument of the read, alongside True for the
        ' installed flag.
        Dim FakeWindowsVersion = 文字列をEnumに変換(Of WindowsVersion)(CStr(レジストリ読み込み("SOFTWARE\Dalrorio\Dalrorio12Staff", "FakeClientPCWindowsVersion", WindowsVersion.Windows10.ToString, レジストリ種別.CurrentUser)))
        Dim FakeOfficeVersion = 文字列をEnumに変換(Of OfficeVersion)(CStr(レジストリ読み込み("SOFTWARE\Dalrorio\Dalrorio12Staff", "FakeClientPCOfficeVersion", OfficeVersion.Office2016.ToString, レジストリ種別.CurrentUser)))
        ' In fake mode no detection runs at all. Every Office flag gets the same installed value
        ' and every product the same version, so one machine can report a chosen configuration.
        If fake = True Then
            m_Word = FakeOfficeInstalled
            m_Excel = FakeOfficeInstalled
            m_PowerPoint = FakeOfficeInstalled
            m_Access = FakeOfficeInstalled
            m_WordVersion = FakeOfficeVersion
            m_ExcelVersion = FakeOfficeVersion
            m_PowerPointVersion = FakeOfficeVersion
            m_AccessVersion = FakeOfficeVersion
            m_WindowsVersion = FakeWindowsVersion
        Else
            ' Each product is detected the same way, by reading the default value of the CurVer
            ' key under its .Application class in the machine hive. The four blocks differ only in
            ' the product name and the target fields, so a change to the version mapping has to be
            ' repeated in all four.
            Dim OfficeName = "Word"
            ' A CurVer value such as "Word.Application.16" splits on the dots into "Word",
            ' "Application" and "16".
            Dim ver() = Split(CStr(レジストリ読み込み("SOFTWARE\\Classes\\" & OfficeName & ".Application\\CurVer", "", "Not Found", レジストリ種別.LocalMachine)), ".")
            ' The first piece must equal the product name. If the read yields the "Not Found"
            ' string passed as its third argument, ver(0) is "Not Found" and the product is
            ' recorded as absent.
            If ver(0) = OfficeName Then
                ' The third piece is the major version number. Text that Decimal.Parse cannot read
                ' makes it throw, and that exception leaves New since nothing here catches it.
                Dim num As Decimal = Decimal.Parse(ver(2))
                m_Word = True
                ' The tests run from highest to lowest, so the first match wins. A number without
                ' its own band falls to the next lower one; for example, 13 fails the 16, 15 and
                ' 14 tests and becomes Office2007. Anything above 16, such as 17, becomes
                ' UnknownLatestVersion, and anything below 10 becomes Unknown.
                If (num > 16) Then
                    m_WordVersion = OfficeVersion.UnknownLatestVersion 'あるわけねー
                ElseIf (num >= 16) Then
                    m_WordVersion = OfficeVersion.Office2016
                ElseIf (num >= 15) Then
                    m_WordVersion = OfficeVersion.Office2013
                ElseIf (num >= 14) Then
                    m_WordVersion = OfficeVersion.Office2010
                ElseIf (num >= 12) Then
                    m_WordVersion = OfficeVersion.Office2007
                ElseIf (num >= 11) Then
                    m_WordVersion = OfficeVersion.Office2003
                ElseIf (num >= 10) Then
                    m_WordVersion = OfficeVersion.OfficeXP
                Else
                    m_WordVersion = OfficeVersion.Unknown
                End If
            Else
                m_Word = False
                m_WordVersion = OfficeVersion.Unknown
            End If


            ' Same detection and banding as Word, written to the Excel fields.
            OfficeName = "Excel"
            ver = Split(CStr(レジストリ読み込み("SOFTWARE\\Classes\\" & OfficeName & ".Application\\CurVer", "", "Not Found", レジストリ種別.LocalMachine)), ".")
            If ver(0) = OfficeName Then
                Dim num As Decimal = Decimal.Parse(ver(2))
                m_Excel = True
                If (num > 16) Then
                    m_ExcelVersion = OfficeVersion.UnknownLatestVersion 'あるわけねー
                ElseIf (num >= 16) Then
                    m_ExcelVersion = OfficeVersion.Office2016
                ElseIf (num >= 15) Then
                    m_ExcelVersion = OfficeVersion.Office2013
                ElseIf (num >= 14) Then
                    m_ExcelVersion = OfficeVersion.Office2010
                ElseIf (num >= 12) Then
                    m_ExcelVersion = OfficeVersion.Office2007
                ElseIf (num >= 11) Then
                    m_ExcelVersion = OfficeVersion.Office2003
                ElseIf (num >= 10) Then
                    m_ExcelVersion = OfficeVersion.OfficeXP
                Else
                    m_ExcelVersion = OfficeVersion.Unknown
                End If
            Else
                m_Excel = False
                m_ExcelVersion = OfficeVersion.Unknown
            End If

            ' Same detection and banding as Word, written to the PowerPoint fields.
            OfficeName = "PowerPoint"
            ver = Split(CStr(レジストリ読み込み("SOFTWARE\\Classes\\" & OfficeName & ".Application\\CurVer", "", "Not Found", レジストリ種別.LocalMachine)), ".")
            If ver(0) = OfficeName Then
                Dim num As Decimal = Decimal.Parse(ver(2))
                m_PowerPoint = True
                If (num > 16) Then
                    m_PowerPointVersion = OfficeVersion.UnknownLatestVersion 'あるわけねー
                ElseIf (num >= 16) Then
                    m_PowerPointVersion = OfficeVersion.Office2016
                ElseIf (num >= 15) Then
                    m_PowerPointVersion = OfficeVersion.Office2013
                ElseIf (num >= 14) Then
                    m_PowerPointVersion = OfficeVersion.Office2010
                ElseIf (num >= 12) Then
                    m_PowerPointVersion = OfficeVersion.Office2007
                ElseIf (num >= 11) Then
                    m_PowerPointVersion = OfficeVersion.Office2003
                ElseIf (num >= 10) Then
                    m_PowerPointVersion = OfficeVersion.OfficeXP
                Else
                    m_PowerPointVersion = OfficeVersion.Unknown
                End If
            Else
                m_PowerPoint = False
                m_PowerPointVersion = OfficeVersion.Unknown
            End If

            ' Same detection and banding as Word, written to the Access fields.
            OfficeName = "Access"
            ver = Split(CStr(レジストリ読み込み("SOFTWARE\\Classes\\" & OfficeName & ".Application\\CurVer", "", "Not Found", レジストリ種別.LocalMachine)), ".")
            If ver(0) = OfficeName Then
                Dim num As Decimal = Decimal.Parse(ver(2))
                m_Access = True
                If (num > 16) Then
                    m_AccessVersion = OfficeVersion.UnknownLatestVersion 'あるわけねー
                ElseIf (num >= 16) Then
                    m_AccessVersion = OfficeVersion.Office2016
                ElseIf (num >= 15) Then
                    m_AccessVersion = OfficeVersion.Office2013
                ElseIf (num >= 14) Then
                    m_AccessVersion = OfficeVersion.Office2010
                ElseIf (num >= 12) Then
                    m_AccessVersion = OfficeVersion.Office2007
                ElseIf (num >= 11) Then
                    m_AccessVersion = OfficeVersion.Office2003
                ElseIf (num >= 10) Then
                    m_AccessVersion = OfficeVersion.OfficeXP
                Else
                    m_AccessVersion = OfficeVersion.Unknown
                End If
            Else
                m_Access = False
                m_AccessVersion = OfficeVersion.Unknown
            End If

            ' The running Windows version is detected only here, outside fake mode.
            m_WindowsVersion = GetWindowsVersion()
        End If
    End Sub

    ''' <summary>
    ''' Maps Environment.OSVersion to the enum using the platform first, then the major and minor
    ''' numbers. Being Shared, it can be called without building a ClientPC, which would otherwise
    ''' trigger the registry reads.
    ''' </summary>
    Public Shared Function GetWindowsVersion() As WindowsVersion
        Dim osInfo As OperatingSystem = Environment.OSVersion
        '実行しているプラットフォーム(Win32Windows、Win32NT、WinCEのいずれか)
        Select Case osInfo.Platform
            Case PlatformID.Win32Windows
                'Windows95、98、Me
                Return WindowsVersion.Unknown
            ' Within the NT platform the major number picks the band: above 10 is
            ' UnknownLatestVersion, 10 is Windows10, 6 is decided by the minor number, and 5 only
            ' by minor 1.
            Case PlatformID.Win32NT
                'WindowsNT4.0、2000、XP、Vista、Server2003など
                If osInfo.Version.Major > 10 Then
                    Return WindowsVersion.UnknownLatestVersion 'さすがにない
                ElseIf osInfo.Version.Major >= 10 Then
                    'Windows10
                    Return WindowsVersion.Windows10
                ElseIf osInfo.Version.Major >= 6 Then
                    'Windows Vista 以降
                    If osInfo.Version.Minor > 3 Then
                        Return WindowsVersion.UnknownLatestVersion 'さすがにない
                    ElseIf osInfo.Version.Minor = 3 Then
                        ' For major 6 the minor number decides: 6.0 gives WindowsVista, 6.1
                        ' Windows7, 6.2 Windows8 and 6.3 Windows81. A minor number above 3, such
                        ' as 6.4, gives UnknownLatestVersion.
                        Return WindowsVersion.Windows81
                    ElseIf osInfo.Version.Minor = 2 Then
                        Return WindowsVersion.Windows8
                    ElseIf osInfo.Version.Minor >= 1 Then
                        Return WindowsVersion.Windows7
                    ElseIf osInfo.Version.Minor >= 0 Then
                        Return WindowsVersion.WindowsVista
                    Else
                        Return WindowsVersion.Unknown
                    End If
                ElseIf osInfo.Version.Major >= 5 Then
                    'Windows XP、2000 など
                    Select Case osInfo.Version.Minor
                        ' Only 5.1 is recognised, as WindowsXP; 5.0 and any other 5.x return
                        ' Unknown.
                        Case 0
                            Return WindowsVersion.Unknown
                        Case 1
                            Return WindowsVersion.WindowsXP
                        Case Else
                            Return WindowsVersion.Unknown
                    End Select
                Else
                    ' Major numbers below 5 on NT, and every non-NT platform below, return
                    ' Unknown.
                    Return WindowsVersion.Unknown
                End If
            Case PlatformID.Win32S
                'win32s
                Return WindowsVersion.Unknown
            Case Else
                'その他
                Return WindowsVersion.Unknown
        End Select
    End Function

    Public ReadOnly Property Word As Boolean
        Get
            ' When the shared flag Dalrorio.Officeインストールチェックを無効にする is True, every Office product
            ' reports installed, whatever detection or fake mode produced. This applies to all
            ' four products.
            If Dalrorio.Officeインストールチェックを無効にする = True Then
                Return True
            End If
            Return m_Word
        End Get
    End Property
    Public ReadOnly Property Excel As Boolean
        Get
            If Dalrorio.Officeインストールチェックを無効にする = True Then
                Return True
            End If
            Return m_Excel
        End Get
    End Property
    Public ReadOnly Property PowerPoint As Boolean
        Get
            If Dalrorio.Officeインストールチェックを無効にする = True Then
                Return True
            End If
            Return m_PowerPoint
        End Get
    End Property
    Public ReadOnly Property Access As Boolean
        Get
            If Dalrorio.Officeインストールチェックを無効にする = True Then
                Return True
            End If
            Return m_Access
        End Get
    End Property
    Public ReadOnly Property WordVersion As OfficeVersion
        Get
            ' Under the same override the version reports UnknownLatestVersion instead of the
            ' stored one. This applies to all four products.
            If Dalrorio.Officeインストールチェックを無効にする = True Then
                Return OfficeVersion.UnknownLatestVersion
            End If
            Return m_WordVersion
        End Get
    End Property
    Public ReadOnly Property ExcelVersion As OfficeVersion
        Get
            If Dalrorio.Officeインストールチェックを無効にする = True Then
                Return OfficeVersion.UnknownLatestVersion
            End If
            Return m_ExcelVersion
        End Get
    End Property
    Public ReadOnly Property PowerPointVersion As OfficeVersion
        Get
            If Dalrorio.Officeインストールチェックを無効にする = True Then
                Return OfficeVersion.UnknownLatestVersion
            End If
            Return m_PowerPointVersion
        End Get
    End Property
    Public ReadOnly Property AccessVersion As OfficeVersion
        Get
            If Dalrorio.Officeインストールチェックを無効にする = True Then
                Return OfficeVersion.UnknownLatestVersion
            End If
            Return m_AccessVersion
        End Get
    End Property
    ''' <summary>
    ''' Not covered by the Office install-check override.
    ''' </summary>
    Public ReadOnly Property WindowsVersion As WindowsVersion
        Get
            Return m_WindowsVersion
        End Get
    End Property

    ''' <summary>
    ''' Turns the version into a "major.0" string, for example Office2013 becomes "15.0". It reads
    ''' through the public Word and WordVersion properties, so the override applies: with the
    ''' override on, Word is True but the version is UnknownLatestVersion, so the result is "". An
    ''' absent product also returns "".
    ''' </summary>
    Public ReadOnly Property WordVersionName As String
        Get
            If Word Then
                Select Case WordVersion
                    Case OfficeVersion.Office2016
                        Return "16.0"
                    Case OfficeVersion.Office2013
                        Return "15.0"
                    Case OfficeVersion.Office2010
                        Return "14.0"
                    Case OfficeVersion.Office2007
                        Return "12.0"
                    Case OfficeVersion.Office2003
                        Return "11.0"
                    Case OfficeVersion.OfficeXP
                        Return "10.0"
                    Case OfficeVersion.Unknown, OfficeVersion.UnknownLatestVersion
                        Return ""
                    Case Else
                        Return ""
                End Select
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same mapping as WordVersionName, through the public Excel properties.
    ''' </summary>
    Public ReadOnly Property ExcelVersionName As String
        Get
            If Excel Then
                Select Case ExcelVersion
                    Case OfficeVersion.Office2016
                        Return "16.0"
                    Case OfficeVersion.Office2013
                        Return "15.0"
                    Case OfficeVersion.Office2010
                        Return "14.0"
                    Case OfficeVersion.Office2007
                        Return "12.0"
                    Case OfficeVersion.Office2003
                        Return "11.0"
                    Case OfficeVersion.OfficeXP
                        Return "10.0"
                    Case OfficeVersion.Unknown, OfficeVersion.UnknownLatestVersion
                        Return ""
                    Case Else
                        Return ""
                End Select
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same mapping as WordVersionName, through the public PowerPoint properties.
    ''' </summary>
    Public ReadOnly Property PowerPointVersionName As String
        Get
            If PowerPoint Then
                Select Case PowerPointVersion
                    Case OfficeVersion.Office2016
                        Return "16.0"
                    Case OfficeVersion.Office2013
                        Return "15.0"
                    Case OfficeVersion.Office2010
                        Return "14.0"
                    Case OfficeVersion.Office2007
                        Return "12.0"
                    Case OfficeVersion.Office2003
                        Return "11.0"
                    Case OfficeVersion.OfficeXP
                        Return "10.0"
                    Case OfficeVersion.Unknown, OfficeVersion.UnknownLatestVersion
                        Return ""
                    Case Else
                        Return ""
                End Select
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same mapping as WordVersionName, through the public Access properties.
    ''' </summary>
    Public ReadOnly Property AccessVersionName As String
        Get
            If Access Then
                Select Case AccessVersion
                    Case OfficeVersion.Office2016
                        Return "16.0"
                    Case OfficeVersion.Office2013
                        Return "15.0"
                    Case OfficeVersion.Office2010
                        Return "14.0"
                    Case OfficeVersion.Office2007
                        Return "12.0"
                    Case OfficeVersion.Office2003
                        Return "11.0"
                    Case OfficeVersion.OfficeXP
                        Return "10.0"
                    Case OfficeVersion.Unknown, OfficeVersion.UnknownLatestVersion
                        Return ""
                    Case Else
                        Return ""
                End Select
            Else
                Return ""
            End If
        End Get
    End Property
#If Not VALRADEX Then
    ''' <summary>
    ''' Builds one comma-separated line of "label：value" pairs. It covers the OS, baseboard and BIOS
    ''' from WMI queries, followed by each installed Office product with its version enum name. This
    ''' property and the next exist only when VALRADEX is not defined.
    ''' </summary>
    Public ReadOnly Property PC情報 As String
        Get
            Dim result = ""
            Dim [cObj] As WbemScripting.SWbemObject
            Dim cObjSet As WbemScripting.SWbemObjectSet
            Dim cLoc As WbemScripting.SWbemLocator
            Dim cServ As WbemScripting.SWbemServices
            Try

                cLoc = New WbemScripting.SWbemLocator
                ' ConnectServer called with no arguments connects to the local computer's default
                ' WMI namespace.
                cServ = cLoc.ConnectServer

                'OSの情報取得
                cObjSet = cServ.ExecQuery("Select * From Win32_OperatingSystem")
                ' One pair is appended for each returned instance, so several instances simply
                ' follow one another in the text.
                For Each [cObj] In cObjSet
                    result &= "OS：" & CStr([cObj].Caption) & ",バージョン：" & CStr([cObj].Version)
                Next
                'マザーボードの型番
                cObjSet = cServ.ExecQuery("Select * From Win32_BaseBoard")
                For Each [cObj] In cObjSet
                    ' The properties on cObj are reached by late binding, so a name that the WMI
                    ' class lacks fails only at run time and lands in the Catch.
                    result &= ",マザーボードの製造元：" & [cObj].Manufacturer & ",マザーボードの製品名：" & [cObj].Product & ",マザーボードのバージョン：" & [cObj].Version
                Next
                'BIOSのバージョン
                cObjSet = cServ.ExecQuery("Select * From Win32_BIOS")
                For Each [cObj] In cObjSet
                    result &= ",BIOSの種類：" & [cObj].Description & ",BIOSの製造元：" & [cObj].Manufacturer & ",BIOSのシリアルナンバー：" & [cObj].SerialNumber & ",BIOSのバージョン：" & [cObj].SMBIOSBIOSVersion
                Next
                ' The Office entries use the public properties, so with the override on all four
                ' are listed as UnknownLatestVersion.
                If Word Then
                    result &= ",Word：" & WordVersion.ToString
                End If
                If Excel Then
                    result &= ",Excel：" & ExcelVersion.ToString
                End If
                If PowerPoint Then
                    result &= ",PowerPoint：" & PowerPointVersion.ToString
                End If
                If Access Then
                    result &= ",Access：" & AccessVersion.ToString
                End If
            Catch ex As Exception
                ' Any failure throws away everything gathered so far; callers get an empty string
                ' rather than a partial list.
                result = ""
            Finally
                ' The references are dropped whether the queries succeeded or failed.
                cObjSet = Nothing
                [cObj] = Nothing
                cLoc = Nothing
                cServ = Nothing
            End Try
            Return result
        End Get
    End Property
    ''' <summary>
    ''' Rewrites the PC情報 text with one pair per line.
    ''' </summary>
    Public ReadOnly Property PC情報ToString As String
        Get
            Dim result = ""
            ' Each access runs the WMI queries again through PC情報. The split happens at every
            ' comma, including commas inside a value. For example, "OS：X,バージョン：Y" becomes a line
            ' break, "OS：X", another line break, and "バージョン：Y".
            For Each str As String In PC情報.Split(","c)
                ' Empty pieces add nothing. When PC情報 is "", the split yields a single empty
                ' piece, so the result is also "".
                If str = "" Then
                    result &= (str)
                Else
                    ' Every non-empty piece is prefixed with a line break, so non-empty output
                    ' always starts with a blank first line.
                    result &= ("" & vbCrLf & str)
                End If
            Next
            Return result
        End Get
    End Property
#End If
    Public ReadOnly Property PC名 As String
        Get
            ' Read from the environment on every access rather than stored in a field.
            Return Environment.MachineName
        End Get
    End Property
End Class
