' Keeps process-wide state for an install or update run. It maps the command-line install type to
' an InstallType, creates shared product, subject and category collections on first use, and
' derives sync times and version strings from Program.SyncTime.xml and each subject's sync time.
' データバインド fills the shared product master, subject master and category collections from
' SetupSettings.ini, so those collections hold data only after it runs. The sync, version, cloud
' and Office-check properties read files or the registry on every access rather than caching.
Imports ValraDex.DalrorioCloudService

Public Class Dalrorio

#Region "縞パラメータ"
    Public Shared Property CmdArg_InstallType As String
    Public Shared Property CmdArg_IsFirstInstall As Boolean
    Public Shared ReadOnly Property InstallType As InstallType
        Get
            ' The twelve Update, AutoUpdate and SemiAutoUpdate spellings, with or without Program
            ' and Restart, all collapse to Update. For example, "SemiAutoUpdateProgramRestart"
            ' gives InstallType.Update. An unset or unrecognised argument throws.
            Select Case CmdArg_InstallType
                Case "MediaInstall" : Return ValraDex.InstallType.MediaInstall
                Case "ServicePack" : Return ValraDex.InstallType.ServicePack
                Case "ProgramOnly" : Return ValraDex.InstallType.ProgramOnly
                Case "Update", "UpdateRestart", "UpdateProgram", "UpdateProgramRestart", "AutoUpdate", "AutoUpdateRestart", "AutoUpdateProgram", "AutoUpdateProgramRestart", "SemiAutoUpdate", "SemiAutoUpdateRestart", "SemiAutoUpdateProgram", "SemiAutoUpdateProgramRestart" : Return ValraDex.InstallType.Update
                Case "Uninstall" : Return ValraDex.InstallType.Uninstall
                Case Else : Throw New Exception("このインストール区分は不適切です")
            End Select
        End Get
    End Property
#End Region

#Region "ナレッジマスター関連"
    Public Shared ReadOnly Property ProductName As String
        Get
            Return My.Application.Info.ProductName
        End Get
    End Property
    ''' <summary>
    ''' Created on the first read and reused afterwards; the master properties below follow the same
    ''' pattern.
    ''' </summary>
    Private Shared m_ClientPC As ClientPC
    Public Shared ReadOnly Property ClientPC As ClientPC
        Get
            If m_ClientPC Is Nothing Then
                m_ClientPC = New ClientPC
            End If
            Return m_ClientPC
        End Get
    End Property

    Public Shared ReadOnly Property Officeインストールチェックを無効にする As Boolean
        Get
            ' CBool converts whatever the registry read returns, so a stored value that can't
            ' become a Boolean makes this property throw.
            Return CBool(レジストリ読み込み("Software\Dalrorio\" & ProductName, "DisableOfficeCheck", False, レジストリ種別.CurrentUser))
        End Get
    End Property

    Private Shared m_製品マスター As 製品マスター
    Public Shared ReadOnly Property 製品マスター As 製品マスター
        Get
            If m_製品マスター Is Nothing Then
                m_製品マスター = New 製品マスター()
            End If
            Return m_製品マスター
        End Get
    End Property

    Private Shared m_科目マスターc As 科目マスターc
    Public Shared ReadOnly Property 科目マスターc As 科目マスターc
        Get
            If (m_科目マスターc Is Nothing) Then
                m_科目マスターc = New 科目マスターc()
            End If
            Return m_科目マスターc
        End Get
    End Property

    Private Shared m_科目カテゴリc As 科目カテゴリc
    Public Shared ReadOnly Property 科目カテゴリc As 科目カテゴリc
        Get
            If (m_科目カテゴリc Is Nothing) Then
                m_科目カテゴリc = New 科目カテゴリc()
            End If
            Return m_科目カテゴリc
        End Get
    End Property

    Private Shared m_科目c As 科目c
    Public Shared ReadOnly Property 科目c As 科目c
        Get
            If m_科目c Is Nothing Then
                m_科目c = New 科目c
            End If
            Return m_科目c
        End Get
    End Property
#End Region

#Region "シンクタイム関連"
    ''' <summary>
    ''' 最終同期時刻(UTC時間 ISO8601形式)
    ''' </summary>
    Public Shared ReadOnly Property LatestSynctime As Nullable(Of DateTime)
        Get
            ' Takes the latest non-null time among the program and all subjects. For example,
            ' program 10:00 with subjects 09:00 and 11:00 gives 11:00. The result is Nothing only
            ' when every value is Nothing.
            Dim m = ProgramSyncTime
            For Each Subject As 科目 In 科目c
                Dim st = Subject.SubjectSyncTime
                If st Is Nothing = False Then
                    If m Is Nothing Then
                        m = st
                    Else
                        If st > m Then m = st
                    End If
                End If

            Next
            Return m
        End Get
    End Property

    ''' <summary>
    ''' 最終同期時刻(UTC時間 ISO8601形式)
    ''' </summary>
    Public Shared ReadOnly Property ProgramSyncTime As Nullable(Of DateTime)
        Get
            Dim SyncTimeFile = GetTargetPath(Path.SyncTime_Target) & "\Program.SyncTime.xml"
            Dim st As Nullable(Of DateTime) = Nothing
            ' A missing file leaves the result Nothing instead of failing.
            If IO.File.Exists(SyncTimeFile) Then
                st = DataContract非シリアル化(Of Nullable(Of DateTime))(SyncTimeFile)
            End If
            Return st
        End Get
    End Property

    ''' <summary>
    ''' 最終更新時刻(データファイル形式)
    ''' </summary>
    Public Shared ReadOnly Property LatestSynctimeLocal As Nullable(Of DateTime)
        Get
            ' Round-trips the value through CStr and Parse, which gives an unspecified-kind time
            ' that ToLocalTime treats as UTC, so 03:00 becomes 12:00 at UTC+9. LatestSynctime is
            ' evaluated twice here, which re-reads the file each time.
            Return If(LatestSynctime Is Nothing, New Nullable(Of DateTime), DateTime.Parse(CStr(LatestSynctime.Value)).ToLocalTime)
        End Get
    End Property
    ''' <summary>
    ''' 最終更新時刻(データファイル形式)
    ''' </summary>
    Public Shared ReadOnly Property ProgramSyncTimeLocal As Nullable(Of DateTime)
        Get
            Return If(ProgramSyncTime Is Nothing = False, DateTime.Parse(CStr(ProgramSyncTime.Value)).ToLocalTime, New Nullable(Of DateTime))
        End Get
    End Property

    Public Shared ReadOnly Property ProgramVersion As String
        Get
            Return 日付をバージョンに変換(ProgramSyncTimeLocal).ToString
        End Get
    End Property
    Public Shared ReadOnly Property Version As String
        Get
            Return 日付をバージョンに変換(LatestSynctimeLocal).ToString
        End Get
    End Property
#End Region
    Public Shared ReadOnly Property クラウド製品 As Boolean
        Get
            ' Only the file's presence counts; its contents aren't read.
            Return IO.File.Exists(GetTargetPath(Path.Target) & "\CloudProducts.ini")
        End Get
    End Property


    Public Shared Sub データバインド()
        Dim 製品マスターPath = UpdateSystemModule.GetSourcePath(UpdateSystemModule.SourceType.Source, "") + "SetupSettings.ini"
        Dim ds As New DataSetSetupSettings
        ' Dir returns an empty string for a missing file, so ReadXml is skipped and the typed
        ' tables stay empty.
        If Dir(製品マスターPath) <> "" Then
            ds.ReadXml(製品マスターPath, System.Data.XmlReadMode.IgnoreSchema)
        End If
        ' Rows(0) needs at least one product row and throws on an empty table. 科目ID is split on
        ' commas without trimming, so "1, 2" yields "1" and " 2".
        Dim dt1 As DataRow = ds.Tables("製品マスター").Rows(0)
        製品マスター.製品ID = CInt(dt1.Item("製品ID"))
        製品マスター.製品名 = CStr(dt1.Item("製品名"))
        製品マスター.科目ID = Split(CStr(dt1.Item("科目ID")), ",")

        ' Rows are appended without clearing the shared collection, so a second call adds every
        ' subject again.
        For Each dr As DataRow In ds.Tables("科目マスター").Rows
            Dim 科目 As New 科目マスター
            科目.科目ID = CStr(dr.Item("科目ID"))
            科目.科目名 = CStr(dr.Item("科目名"))
            科目.WindowsVersion = CInt(dr.Item("WindowsVersion"))
            科目.OfficeVersion = CInt(dr.Item("OfficeVersion"))
            Dalrorio.科目マスターc.Add(科目)
        Next

        For Each dt As DataRow In ds.Tables("科目カテゴリ").Rows
            ' DirectCast requires the column value to unbox to 科目カテゴリ区分; the Office flags below
            ' are assigned as raw column objects without conversion.
            Dim 区分 = DirectCast(dt.Item("科目カテゴリ区分"), 科目カテゴリ区分)
            Dim 科目カテゴリ = New 科目カテゴリ(区分, dt.Item("科目ID").ToString.Split(","c), dt.Item("WindowsOrOffice"))
            科目カテゴリ.Word = dt.Item("Word")
            科目カテゴリ.Excel = dt.Item("Excel")
            科目カテゴリ.PowerPoint = dt.Item("PowerPoint")
            科目カテゴリ.Access = dt.Item("Access")
            科目カテゴリc.Add(科目カテゴリ)
        Next

    End Sub
End Class
