''' <summary>
''' Holds the subject, subject-master, category and product models along with their typed
''' CollectionBase lists. 科目c loads subject IDs from Subjects.ini into a DataSetSubjects and saves
''' that dataset back, while each 科目 reads its sync time from its own XML file. 科目マスター finds its
''' 科目カテゴリ through Dalrorio.科目カテゴリc, takes the Office-application flags and WindowsOrOffice from
''' that category when one exists, and checks them against Dalrorio.ClientPC. A category lazily
''' chooses which of its variants to install, so Dalrorio.科目マスターc and Dalrorio.科目カテゴリc must be
''' filled before those properties are read.
''' </summary>
Public Class 科目
    Public Property 科目ID As String
    Public Property IsTryingToInstall As Boolean

    Public ReadOnly Property SubjectSyncTime As DateTime?
        Get
            ' Each subject has its own file named after its 科目ID plus .SyncTime.xml in the
            ' SyncTime_Target folder, and it is re-read on every access with no caching.
            Dim filePath As String = GetTargetPath(Path.SyncTime_Target) & "\" & Me.科目ID & ".SyncTime.xml"

            Dim result As DateTime? = Nothing
            ' A missing file yields Nothing rather than an error, so callers must check HasValue.
            If IO.File.Exists(filePath) Then
                result = DataContract非シリアル化(Of Date?)(filePath)
            End If
            Return result

        End Get
    End Property

    Public ReadOnly Property SubjectSyncTimeLocal As DateTime?
        Get
            Dim t As DateTime? = Nothing
            ' Each reference to SubjectSyncTime reads the file again, so this getter reads it
            ' twice when a time exists.
            If SubjectSyncTime.HasValue Then
                t = Date.Parse(SubjectSyncTime.Value).ToLocalTime
            End If
            Return t
        End Get
    End Property

    Public ReadOnly Property SubjectVersion As String
        Get
            ' A subject with no sync file passes Nothing to the conversion.
            Return 日付をバージョンに変換(SubjectSyncTimeLocal).ToString

        End Get
    End Property
End Class

''' <summary>
''' Collection of subjects built from the 科目tbl rows of Subjects.ini, keeping the same
''' DataSetSubjects instance for later edits and saving.
''' </summary>
Public Class 科目c
    Inherits CollectionBase

    Private m_DataSetSubjects As DataSetSubjects

    Public Sub New()
        '初期化 データセットを読み込む
        Dim filePath As String = GetTargetPath(Path.Target) & "\Subjects.ini"

        ' t is taken from the dataset before ReadXml fills it. If Subjects.ini is absent the table
        ' stays empty and the collection starts with no subjects.
        Dim d As New DataSetSubjects
        Dim t As DataTable = d.Tables("科目tbl")
        If System.IO.File.Exists(filePath) Then
            ' IgnoreSchema loads data only into the typed dataset's existing tables, without
            ' reading an inline schema.
            d.ReadXml(filePath, XmlReadMode.IgnoreSchema)
        End If

        For Each r In t.Rows
            Dim s As New 科目
            s.科目ID = r("科目ID")
            s.IsTryingToInstall = False
            ' Adding through Add means that when a 科目ID appears twice in the file, only its first
            ' row becomes a subject.
            Me.Add(s)
        Next

        m_DataSetSubjects = d
    End Sub
    Public ReadOnly Property DataSetSubjects As DataSetSubjects
        Get
            Return m_DataSetSubjects
        End Get
    End Property

    ''' <summary>
    ''' Saves the dataset in the same schema-less form the constructor reads. Subjects added only to
    ''' this collection are not part of the dataset and are not written.
    ''' </summary>
    Public Sub DataSetSubjects更新()
        Dim filePath As String = GetTargetPath(Path.Target) & "\Subjects.ini"
        Me.DataSetSubjects.WriteXml(filePath, XmlWriteMode.IgnoreSchema)
    End Sub

    ''' <summary>
    ''' ID is a list position, not a 科目ID. Use FindBy科目ID to look up by ID string.
    ''' </summary>
    Default Public Property Item(ByVal ID As Integer) As 科目

        Get
            Item = CType(Me.List.Item(ID), 科目)
        End Get
        Set(ByVal Value As 科目)
            Me.List.Item(ID) = Value
        End Set
    End Property

    Public Sub Add(ByVal 科目 As 科目)
        ' Duplicates are skipped silently, so subjects added through Add carry distinct 科目IDs.
        If Me.FindBy科目ID(科目.科目ID) IsNot Nothing Then
            Exit Sub
        End If
        Me.List.Add(科目)

    End Sub


    Public Function FindBy科目ID(ByVal 科目ID As String) As 科目
        Dim i As Integer
        For i = 0 To Me.List.Count - 1
            ' String.Equals makes this a linear, ordinal, case-sensitive match.
            If CType(Me.List(i), 科目).科目ID.Equals(科目ID) Then
                Return CType(Me.List(i), 科目)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds a fresh array on every read, in list order.
    ''' </summary>
    Public ReadOnly Property SubjectID As String()
        Get
            Dim r As New List(Of String)
            For Each s As 科目 In Me.List
                r.Add(s.科目ID)
            Next
            Return r.ToArray
        End Get
    End Property

    Public ReadOnly Property Subject As 科目()
        Get
            Dim r As New List(Of 科目)
            For Each s As 科目 In Me.List
                r.Add(s)
            Next
            Return r.ToArray
        End Get
    End Property

    ''' <summary>
    ''' Every loaded subject starts with IsTryingToInstall False, so this is empty until callers set
    ''' the flag.
    ''' </summary>
    Public ReadOnly Property TryingToInstallSubjectID As String()
        Get
            Dim r As New List(Of String)
            For Each s As 科目 In Me.List
                If s.IsTryingToInstall Then
                    r.Add(s.科目ID)
                End If
            Next
            Return r.ToArray
        End Get
    End Property

    Public ReadOnly Property TryingToInstallSubject As 科目()
        Get
            Dim r As New List(Of 科目)
            For Each s As 科目 In Me.List
                If s.IsTryingToInstall Then
                    r.Add(s)
                End If
            Next
            Return r.ToArray
        End Get
    End Property

End Class

''' <summary>
''' Groups the subject-master variants of one category and picks which of them to install on this
''' PC.
''' </summary>
Public Class 科目カテゴリ

    Private m_科目カテゴリ区分 As 科目カテゴリ区分
    Private m_科目ID() As String
    ''' <summary>
    ''' True compares the variants by Windows version and False by Office version, which decides the
    ''' branch インストールする科目の設定 takes.
    ''' </summary>
    Private m_WindowsOrOffice As Boolean
    ''' <summary>
    ''' These four flags state which Office applications the category needs. A 科目マスター in this
    ''' category returns them in place of its own flags.
    ''' </summary>
    Public Property Word As Boolean

    Public Property Excel As Boolean

    Public Property PowerPoint As Boolean

    Public Property Access As Boolean

    Private m_インストールする科目 As 科目マスター
    ''' <summary>
    ''' Being private, this constructor forces callers to supply the category, IDs and
    ''' Windows/Office mode.
    ''' </summary>
    Private Sub New()

    End Sub

    Public Sub New(ByVal 科目カテゴリ区分 As 科目カテゴリ区分, ByVal 科目ID() As String, ByVal WindowsOrOffice As Boolean)
        m_科目カテゴリ区分 = 科目カテゴリ区分
        m_科目ID = 科目ID
        m_WindowsOrOffice = WindowsOrOffice
    End Sub

    Public ReadOnly Property 科目カテゴリ区分 As 科目カテゴリ区分
        Get
            Return m_科目カテゴリ区分
        End Get
    End Property

    Public ReadOnly Property 科目カテゴリ名 As String
        Get
            Return m_科目カテゴリ区分.ToString
        End Get
    End Property

    Public ReadOnly Property 科目ID As String()
        Get
            Return m_科目ID
        End Get
    End Property

    Public ReadOnly Property WindowsOrOffice As Boolean
        Get
            Return m_WindowsOrOffice
        End Get
    End Property

    Public ReadOnly Property インストールする科目 As 科目マスター
        Get
            ' The choice is made on first read and cached, so later changes to ClientPC or
            ' Dalrorio.科目マスターc leave it unchanged.
            If m_インストールする科目 Is Nothing Then
                m_インストールする科目 = インストールする科目の設定()
            End If
            Return m_インストールする科目
        End Get
    End Property

    ''' <summary>
    ''' Picks the first ID, in m_科目ID order, whose version matches the PC exactly. Failing that, it
    ''' takes the highest version listed and the first ID carrying it. Example: variants Windows7,
    ''' Windows10, Windows10 on a Windows81 PC give the first Windows10 one. The ID list must be
    ''' non-empty and every ID must exist in Dalrorio.科目マスターc, or this throws.
    ''' </summary>
    Private Function インストールする科目の設定() As 科目マスター
        If m_WindowsOrOffice Then

            'Windowsのインストールの場合
            Dim ローカルの不適合Windowsバージョン As WindowsVersion
            Dim 科目マスターlist As New List(Of 科目マスター)

            'Windows入門編 で登録されたWindowsに適合する科目があれば返す
            For Each g As String In m_科目ID
                Dim a = Dalrorio.科目マスターc.FindBy科目ID(g)
                If a.WindowsVersionCompatibility Then
                    Return a
                End If
                科目マスターlist.Add(a)
            Next

            'Windows入門編 で登録されたWindowsに適合する科目がなかった場合
            'ローカルの適合しないWindowsVersionで、もっとも新しいWindowsを獲得する
            'そのWindowsVersionで、製品マスターの上から優先的に科目を探して返す
            ローカルの不適合Windowsバージョン = 科目マスターlist.Select(Function(x) x.WindowsVersion).Max

            Return 科目マスターlist.Where(Function(x) x.WindowsVersion = ローカルの不適合Windowsバージョン).First

        Else

            'Officeのインストールの場合
            Dim ローカルの不適合Officeバージョン As OfficeVersion
            Dim 科目マスターlist As New List(Of 科目マスター)

            'Windows入門編 で登録されたOfficeに適合する科目があれば返す
            For Each g As String In m_科目ID
                Dim a = Dalrorio.科目マスターc.FindBy科目ID(g)
                If a.OfficeVersionCompatibility Then
                    Return a
                End If
                科目マスターlist.Add(a)
            Next

            'Windows入門編 で登録されたOfficeに適合する科目がなかった場合
            '同様にそのOfficeVersionで、製品マスターの上から優先的に科目を探して返す
            ローカルの不適合Officeバージョン = 科目マスターlist.Select(Function(x) x.OfficeVersion).Max

            ' Office variants are matched per application, so a variant needing Word and Excel
            ' fits only when both report its OfficeVersion.
            Return 科目マスターlist.Where(Function(x) x.OfficeVersion = ローカルの不適合Officeバージョン).First

        End If

    End Function

End Class

''' <summary>
''' Position-indexed list of categories, searched either by category value or by a member 科目ID.
''' </summary>
Public Class 科目カテゴリc
    Inherits CollectionBase

    Default Public Property Item(ByVal ID As Integer) As 科目カテゴリ

        Get
            Item = CType(Me.List.Item(ID), 科目カテゴリ)
        End Get
        Set(ByVal Value As 科目カテゴリ)
            Me.List.Item(ID) = Value
        End Set
    End Property

    Public Sub Add(ByVal 科目カテゴリ As 科目カテゴリ)
        Me.List.Add(科目カテゴリ)
    End Sub

    Public Sub Remove(ByVal ID As Integer)
        ' The non-short-circuit Or still checks both bounds. An index outside 0 to Count-1 raises
        ' ArgumentException.
        If ID > Me.Count - 1 Or ID < 0 Then
            Throw New System.ArgumentException("このIDは科目カテゴリcにありません")
        Else
            Me.List.RemoveAt(ID)
        End If
    End Sub

    ''' <summary>
    ''' Takes an Integer, so callers may pass a 科目カテゴリ区分 value or its number. The first matching
    ''' category wins.
    ''' </summary>
    Public Function FindBy科目カテゴリ区分(ByVal 科目カテゴリ区分 As Integer) As 科目カテゴリ
        Dim i As Integer
        For i = 0 To Me.List.Count - 1
            If CType(Me.List(i), 科目カテゴリ).科目カテゴリ区分 = 科目カテゴリ区分 Then
                Return CType(Me.List(i), 科目カテゴリ)
            End If
        Next
        Return Nothing
    End Function

    Public Function FindBy科目ID(ByVal 科目ID As String) As 科目カテゴリ
        For Each s As 科目カテゴリ In Me.List
            ' Contains is the LINQ array extension. A subject listed in two categories resolves to
            ' the one added earlier.
            If s.科目ID.Contains(科目ID) Then
                Return s
            End If
        Next
        Return Nothing
    End Function
End Class


''' <summary>
''' Master record for one subject variant, with its target Windows and Office versions and its
''' required Office applications.
''' </summary>
Public Class 科目マスター

    Public Property 科目ID As String
    Public Property 科目名 As String

    Public ReadOnly Property インストールする科目かどうか As Boolean
        Get
            ' A subject outside every category is always installable. Inside one, only the variant
            ' the category selects qualifies, and reading this may trigger that selection.
            If Me.科目カテゴリ IsNot Nothing Then
                Return Me.科目カテゴリ.インストールする科目.科目ID = Me.科目ID
            Else
                Return True
            End If
        End Get
    End Property

    Private m_WindowsOrOffice As Boolean
    ''' <summary>
    ''' When a category exists its value overrides whatever was set here. The setter, like those of
    ''' the four Office flags below, matters only for subjects outside every category.
    ''' </summary>
    Public Property WindowsOrOffice As Boolean
        Get
            If Me.科目カテゴリ IsNot Nothing Then
                Return Me.科目カテゴリ.WindowsOrOffice
            Else
                Return m_WindowsOrOffice
            End If
        End Get
        Set(ByVal value As Boolean)
            m_WindowsOrOffice = value
        End Set
    End Property

    Private m_Word As Boolean
    Public Property Word As Boolean
        Get
            If Me.科目カテゴリ IsNot Nothing Then
                Return Me.科目カテゴリ.Word
            Else
                Return m_Word
            End If
        End Get
        Set(ByVal value As Boolean)
            m_Word = value
        End Set
    End Property

    Private m_Excel As Boolean
    Public Property Excel As Boolean
        Get
            If Me.科目カテゴリ IsNot Nothing Then
                Return Me.科目カテゴリ.Excel
            Else
                Return m_Excel
            End If
        End Get
        Set(ByVal value As Boolean)
            m_Excel = value
        End Set
    End Property

    Private m_PowerPoint As Boolean
    Public Property PowerPoint As Boolean
        Get
            If Me.科目カテゴリ IsNot Nothing Then
                Return Me.科目カテゴリ.PowerPoint
            Else
                Return m_PowerPoint
            End If
        End Get
        Set(ByVal value As Boolean)
            m_PowerPoint = value
        End Set
    End Property

    Private m_Access As Boolean
    Public Property Access As Boolean
        Get
            If Me.科目カテゴリ IsNot Nothing Then
                Return Me.科目カテゴリ.Access
            Else
                Return m_Access
            End If
        End Get
        Set(ByVal value As Boolean)
            m_Access = value
        End Set
    End Property

    ''' <summary>
    ''' Both are plain stored values that are compared directly against ClientPC's detected
    ''' versions.
    ''' </summary>
    Public Property WindowsVersion As WindowsVersion
    Public Property OfficeVersion As OfficeVersion

    Public ReadOnly Property 科目カテゴリ As 科目カテゴリ
        Get
            ' Searches Dalrorio.科目カテゴリc on every read instead of caching the result.
            Return Dalrorio.科目カテゴリc.FindBy科目ID(Me.科目ID)
        End Get
    End Property

    ''' <summary>
    ''' True only on an exact match with ClientPC.WindowsVersion. A Windows7 variant on a Windows10
    ''' PC gives False.
    ''' </summary>
    Public ReadOnly Property WindowsVersionCompatibility
        Get
            If Dalrorio.ClientPC.WindowsVersion = Me.WindowsVersion Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Checks only that each required application is installed, ignoring its version, so a subject
    ''' requiring none passes. Example: with Word and Excel required and only Word present, the
    ''' result is False at the Excel check.
    ''' </summary>
    Public ReadOnly Property OfficeInstallCompatibility As Boolean
        Get
            If Me.Word Then
                If Not Dalrorio.ClientPC.Word Then
                    Return False
                End If
            End If

            If Me.Excel Then
                If Not Dalrorio.ClientPC.Excel Then
                    Return False
                End If
            End If

            If Me.PowerPoint Then
                If Not Dalrorio.ClientPC.PowerPoint Then
                    Return False
                End If
            End If

            If Me.Access Then
                If Not Dalrorio.ClientPC.Access Then
                    Return False
                End If
            End If

            Return True
        End Get
    End Property

    ''' <summary>
    ''' Each required application must report exactly this OfficeVersion, and unrequired ones are
    ''' ignored. A subject with no flags set is therefore compatible on any PC.
    ''' </summary>
    Public ReadOnly Property OfficeVersionCompatibility As Boolean
        Get
            If Me.Word Then
                If Dalrorio.ClientPC.WordVersion <> Me.OfficeVersion Then
                    Return False
                End If
            End If

            If Me.Excel Then
                If Dalrorio.ClientPC.ExcelVersion <> Me.OfficeVersion Then
                    Return False
                End If
            End If

            If Me.PowerPoint Then
                If Dalrorio.ClientPC.PowerPointVersion <> Me.OfficeVersion Then
                    Return False
                End If
            End If

            If Me.Access Then
                If Dalrorio.ClientPC.AccessVersion <> Me.OfficeVersion Then
                    Return False
                End If
            End If

            Return True
        End Get
    End Property
End Class

''' <summary>
''' Master list of subject variants, with a current item selected by key.
''' </summary>
Public Class 科目マスターc
    Inherits CollectionBase

    Private m_CurrentObjectKeys() As Object
    ''' <summary>
    ''' Only the first key is used, as a 科目ID. CurrentObject resolves it on each read and gives
    ''' Nothing when that ID is absent.
    ''' </summary>
    Public Sub SetCurrent(ByVal Keys As Object())
        m_CurrentObjectKeys = Keys
    End Sub
    Public ReadOnly Property CurrentObject As 科目マスター
        Get
            If m_CurrentObjectKeys Is Nothing Then
                Return Nothing
            Else
                Return FindBy科目ID(m_CurrentObjectKeys(0))
            End If
        End Get
    End Property
    Default Public Property Item(ByVal ID As Integer) As 科目マスター

        Get
            Item = CType(Me.List.Item(ID), 科目マスター)
        End Get
        Set(ByVal Value As 科目マスター)
            Me.List.Item(ID) = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike 科目c.Add, this keeps duplicates, and FindBy科目ID returns the first match.
    ''' </summary>
    Public Sub Add(ByVal 科目マスター As 科目マスター)
        Me.List.Add(科目マスター)
    End Sub

    Public Sub Remove(ByVal ID As Integer)
        If ID > Me.Count - 1 Or ID < 0 Then
            Throw New System.ArgumentException("このIDは科目マスターcにありません")
        Else
            Me.List.RemoveAt(ID)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same linear ordinal scan as 科目c, returning Nothing when no ID matches.
    ''' </summary>
    Public Function FindBy科目ID(ByVal 科目ID As String) As 科目マスター
        Dim i As Integer
        For i = 0 To Me.List.Count - 1
            If CType(Me.List(i), 科目マスター).科目ID.Equals(科目ID) Then
                Return CType(Me.List(i), 科目マスター)
            End If
        Next
        Return Nothing
    End Function

End Class

''' <summary>
''' Product record pairing an ID and name with the subject IDs it contains.
''' </summary>
Public Class 製品マスター

    Private m_製品ID As Integer
    Private m_製品名 As String
    Private m_科目ID As String()

    Public Property 製品ID As Integer
        Get
            Return m_製品ID
        End Get
        Set(ByVal value As Integer)
            m_製品ID = value
        End Set
    End Property

    Public Property 製品名 As String
        Get
            Return m_製品名
        End Get
        Set(ByVal value As String)
            m_製品名 = value
        End Set
    End Property

    Public Property 科目ID As String()
        Get
            Return m_科目ID
        End Get
        Set(ByVal value As String())
            m_科目ID = value
        End Set
    End Property

    ''' <summary>
    ''' Joins the IDs with commas and no spaces: {"A","B","C"} gives "A,B,C", and an empty array
    ''' gives an empty string.
    ''' </summary>
    Public ReadOnly Property 科目文字列 As String
        Get
            Dim d As String = ""
            For Each s In 科目ID
                If d <> "" Then

                    d = d & ","
                End If

                d = d & s

            Next

            Return d

        End Get
    End Property
End Class
