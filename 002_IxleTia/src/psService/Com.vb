' Holds four pieces of the client's startup and lookup code. A partial service client forwards
' user lookups to its WCF channel. A manual manager caches manual records and turns a manual
' category into a cloud path, preferring entries assigned to the current school over common ones.
' A shared attendance model holds course and unit collections. An automatic user registration
' manager is switched on by a marker file in the product folder, whose text is the school ID; it
' logs in with the machine's unique key, creates the user if the server has none, then fills the
' shared psApp state (school, courses, user, login kind) before running the asynchronous
' initialization dialog.
Imports System.Net.Mail
Imports Ionic.Zip
Imports System.Management
Imports IxleTia.psService
Imports System.IO
Imports Microsoft.Win32
Imports Microsoft.WindowsAzure.Storage
Imports Microsoft.WindowsAzure.Storage.Blob 'BlobDirectory
Imports Microsoft.WindowsAzure.Storage.Auth 'StorageCredentials
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports IxleTia.DalrorioCloudService
Imports System.Security.Permissions
Imports System.Runtime.Serialization.Formatters.Binary

Namespace psService
Partial Public Class ServiceClient
    Inherits System.ServiceModel.ClientBase(Of IService)
    Implements IService

    ''' <summary>
    ''' Each member of this class passes its arguments unchanged to the ClientBase channel; the
    ''' Async variants hand back the channel's Task without awaiting it, so faults surface when the
    ''' caller awaits.
    ''' </summary>
    Public Function GetUsersByCourseIDEnc(NID As String, NPWD As String, CourseID As Integer) As 利用者() Implements psService.IService.GetUsersByCourseIDEnc
        Return MyBase.Channel().GetUsersByCourseIDEnc(NID, NPWD, CourseID)
    End Function

    Public Function GetUsersByCourseIDEncAsync(NID As String, NPWD As String, CourseID As Integer) As System.Threading.Tasks.Task(Of 利用者()) Implements psService.IService.GetUsersByCourseIDEncAsync
        Return MyBase.Channel().GetUsersByCourseIDEncAsync(NID, NPWD, CourseID)
    End Function

    Public Function GetUserByUserIDEnc(NID As String, NPWD As String, UserID As Integer) As 利用者 Implements psService.IService.GetUserByUserIDEnc
        Return MyBase.Channel().GetUserByUserIDEnc(NID, NPWD, UserID)
    End Function

    Public Function GetUserByUserIDEncAsync(NID As String, NPWD As String, UserID As Integer) As System.Threading.Tasks.Task(Of 利用者) Implements psService.IService.GetUserByUserIDEncAsync
        Return MyBase.Channel().GetUserByUserIDEncAsync(NID, NPWD, UserID)
    End Function

    Public Function GetUsersBySchoolIDEnc(NID As String, NPWD As String, SchoolID As String) As 利用者() Implements psService.IService.GetUsersBySchoolIDEnc
        Return MyBase.Channel().GetUsersBySchoolIDEnc(NID, NPWD, SchoolID)
    End Function

    Public Function GetUsersBySchoolIDEncAsync(NID As String, NPWD As String, SchoolID As String) As System.Threading.Tasks.Task(Of 利用者()) Implements psService.IService.GetUsersBySchoolIDEncAsync
        Return MyBase.Channel().GetUsersBySchoolIDEncAsync(NID, NPWD, SchoolID)
    End Function

    Public Function GetUsersByLoginIDEnc(NID As String, NPWD As String, SchoolID As String, UserLoginID() As String) As 利用者() Implements psService.IService.GetUsersByLoginIDEnc
        Return MyBase.Channel().GetUsersByLoginIDEnc(NID, NPWD, SchoolID, UserLoginID)
    End Function

    Public Function GetUsersByLoginIDEncAsync(NID As String, NPWD As String, SchoolID As String, UserLoginID() As String) As System.Threading.Tasks.Task(Of 利用者()) Implements psService.IService.GetUsersByLoginIDEncAsync
        Return MyBase.Channel().GetUsersByLoginIDEncAsync(NID, NPWD, SchoolID, UserLoginID)
    End Function

    Public Function GetUsersEnc2(NID As String, NPWD As String) As 利用者() Implements psService.IService.GetUsersEnc2
        Return MyBase.Channel().GetUsersEnc2(NID, NPWD)
    End Function

    Public Function GetUsersEnc2Async(NID As String, NPWD As String) As System.Threading.Tasks.Task(Of 利用者()) Implements psService.IService.GetUsersEnc2Async
        Return MyBase.Channel().GetUsersEnc2Async(NID, NPWD)
    End Function

    Public Function GetUsersByUserIDEnc2(NID As String, NPWD As String, UserID() As Integer) As 利用者() Implements psService.IService.GetUsersByUserIDEnc2
        Return MyBase.Channel().GetUsersByUserIDEnc2(NID, NPWD, UserID)
    End Function

    Public Function GetUsersByUserIDEnc2Async(NID As String, NPWD As String, UserID() As Integer) As System.Threading.Tasks.Task(Of 利用者()) Implements psService.IService.GetUsersByUserIDEnc2Async
        Return MyBase.Channel().GetUsersByUserIDEnc2Async(NID, NPWD, UserID)
    End Function

    Public Function GetUsersByConditionEnc2(NID As String, NPWD As String, SchoolID As String, Condition As UserCondition) As 利用者() Implements psService.IService.GetUsersByConditionEnc2
        Return MyBase.Channel().GetUsersByConditionEnc2(NID, NPWD, SchoolID, Condition)
    End Function

    Public Function GetUsersByConditionEnc2Async(NID As String, NPWD As String, SchoolID As String, Condition As UserCondition) As System.Threading.Tasks.Task(Of 利用者()) Implements psService.IService.GetUsersByConditionEnc2Async
        Return MyBase.Channel().GetUsersByConditionEnc2Async(NID, NPWD, SchoolID, Condition)
    End Function


End Class
End Namespace

''' <summary>
''' Every member is Shared, so the manual cache and category list exist once per process and are
''' seen by all callers.
''' </summary>
Public Class マニュアルManager
    Public Shared Property マニュアルc() As マニュアル()
    Public Shared Property スクールc() As スクール()
    Public Shared Property マニュアルページc() As マニュアルページ()
    ''' <summary>
    ''' Trimming a trailing slash lets later code append "/manual" with exactly one separator: a
    ''' storage URL ending in "/" and one without both give the same folder path.
    ''' </summary>
    Public Shared ReadOnly baseAddress As String = DalrorioCloud.DalrorioStorageUrl.TrimEnd("/"c)
    Private Shared m_マニュアル区分() As String

    Public Shared ReadOnly Property マニュアル区分() As String()
        Get
            ' The category array is built on first read and the same array instance is returned
            ' afterwards, so any change a caller makes to an element is visible to every later
            ' reader.
            If m_マニュアル区分 Is Nothing Then
                m_マニュアル区分 = {"共通", "運用者マニュアル", "管理者マニュアル", "利用者マニュアル",
                               "クイックガイド運用者編", "クイックガイド管理者編", "クイックガイド利用者編",
                               "CAT運用者ガイド", "CAT管理者ガイド", "CAT利用者ガイド", "CATログ分析ツールガイド",
                               "出席管理システム管理者ガイド", "出席管理システム利用者ガイド",
                               "その他"}
            End If
            Return m_マニュアル区分
        End Get
    End Property

    Public Shared Property マニュアルフォルダパス() As String
        Get
            ' A stored folder that has since been deleted or moved is reported as empty rather
            ' than returned, so callers only ever receive a folder that existed when they asked.
            Dim o = Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, "ManualsFolderPath", "")
            If IO.Directory.Exists(o) Then
                Return o
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            ' The setter writes whatever it is given without checking the folder; the getter's
            ' existence check is what filters out bad values.
            Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "ManualsFolderPath", value)
        End Set
    End Property

    Public Shared ReadOnly Property マニュアルクラウドフォルダパス() As String
        Get
            Return baseAddress & "/manual"
        End Get
    End Property

    Public Shared Function マニュアルクライドパス取得(マニュアル区分 As String) As String
        ' Manual records are fetched only once, on the first call; a Nothing result from the
        ' retried call becomes an empty array, and nothing here refreshes the cache later.
        If マニュアルc Is Nothing Then マニュアルc = If(ServiceClientRun.再試行(Function(sc) sc.RunFunc(Of マニュアル())(AddressOf psApp.Service.Getマニュアル)), {})

        ' Before login there is no current school, so only the category's common entry is
        ' considered.
        If psApp.ログイン区分 = ログイン区分.未ログイン Then
            ' Requires a 共通 entry for the requested 区分; with no match, FirstOrDefault yields Nothing
            ' and reading its path throws.
            Return マニュアルc.Where(Function(x) x.マニュアル区分 = マニュアル区分 AndAlso x.マニュアルスクール区分 = "共通").FirstOrDefault.マニュアルクラウドパス
        Else
            Dim schoolId = psApp.スクール.スクールID
            ' スクールID holds a comma-separated list and matching is exact per item: "A01,B02"
            ' matches school "B02" but not "B0".
            Dim m = マニュアルc.Where(Function(x) x.マニュアル区分 = マニュアル区分 AndAlso x.マニュアルスクール区分 = "スクール指定" AndAlso x.スクールID.Split(","c).Contains(schoolId)).FirstOrDefault
            If m Is Nothing Then
                ' With no school-specific entry, the lookup falls back to the common entry for the
                ' same category.
                Return マニュアルc.Where(Function(x) x.マニュアル区分 = マニュアル区分 AndAlso x.マニュアルスクール区分 = "共通").FirstOrDefault.マニュアルクラウドパス
            Else
                Return m.マニュアルクラウドパス
            End If
        End If
    End Function


End Class

''' <summary>
''' 出席管理用客体
''' </summary>
Public Class 出席管理Model
    ''' <summary>
    ''' Shared collections, so every screen that reads them works on the same loaded data.
    ''' </summary>
    Public Shared Property 講座c As 講座()
    Public Shared Property 単元c As 単元()
    Public Shared Property 講座単元c As 講座単元()
    Public Shared Property 講座単元利用者cAll As 講座単元利用者()

End Class

''' <summary>
''' 利用者自動登録管理
''' </summary>
Public Class 利用者自動登録Manager

    ''' <summary>
    ''' 利用者自動登録が有効かどうか
    ''' </summary>
    Public ReadOnly Property 利用者自動登録有効() As Boolean
        Get
            ' The marker file's presence alone switches the feature on; its content is read
            ' separately as the school ID.
            Return File.Exists(Dalrorio.GetPath(DalrorioPath.ProductFolder, "") & "\" & "AutomaticUserRegistration.ini")
        End Get
    End Property

    ''' <summary>
    ''' 利用者自動登録時のスクールID　利用者自動登録オン時にスクールIDを入れておいて、オフ時にはフォルダ内のファイルを削除する
    ''' </summary>
    Public ReadOnly Property スクールID() As String
        Get
            If 利用者自動登録有効 Then
                ' The whole text of the marker file is taken as the school ID, and it is re-read
                ' from disk each time this property is read.
                Return CommonCode.テキストファイルを読み込み(Dalrorio.GetPath(DalrorioPath.ProductFolder, "") & "\" & "AutomaticUserRegistration.ini", False)
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property ログインID() As String
        Get
            ' Using the machine's unique key as the login ID ties each installation to one user
            ' record within the school.
            Return Dalrorio.DalrorioUniqueKey
        End Get
    End Property

    ''' <summary>
    ''' ログイン。成功時には空文字列、失敗時にはエラーメッセージを返す
    ''' </summary>
    Public Function ログイン() As String
        ' Without a school ID nothing can be looked up, so login stops here with a message.
        If スクールID = "" Then Return "スクールIDが指定されていません"

        Dim スクール0 As スクール = Nothing
        Dim 利用者0() As 利用者 = Nothing
        Dim コースc0() As コース = Nothing
        Dim 販売先() As 販売先 = Nothing
        Dim sc As New IxleTia.ServiceClientRun
        ' Any ServiceClientRunException restarts all four fetches from the beginning with a fresh
        ' waiting form, and there is no retry limit; other exceptions are rethrown. The form is
        ' disposed in Finally on every pass.
        Do
            Dim w As New WaitingForm
            Try
                ' The status text is changed before each synchronous call, and Refresh repaints
                ' the form so the new step shows while the call runs.
                w.msg.Text = GetResourceString("r161119172358631", "IxleTia.LocalizeResourceString") & "：" & GetResourceString("r161121103310563", "IxleTia.LocalizeResourceString")
                w.Show()
                w.Refresh()
                スクール0 = sc.RunFunc1(Of String, スクール)(AddressOf psApp.Service.GetSchool, スクールID, "")
                w.msg.Text = GetResourceString("r161119172358631", "IxleTia.LocalizeResourceString") & "：" & GetResourceString("r161122175159922", "IxleTia.LocalizeResourceString")
                w.Refresh()
                利用者0 = sc.RunFunc2(Of String, String(), 利用者())(AddressOf psApp.Service.GetUsersByLoginID, スクールID, New String() {ログインID}, "")
                w.msg.Text = GetResourceString("r161119172358631", "IxleTia.LocalizeResourceString") & "：" & GetResourceString("r161119164632730", "IxleTia.LocalizeResourceString")
                w.Refresh()
                コースc0 = sc.RunFunc1(Of String, コース())(AddressOf psApp.Service.GetCoursesBySchoolID, スクールID, "")
                w.msg.Text = GetResourceString("r161119172358631", "IxleTia.LocalizeResourceString") & "：" & GetResourceString("r210215112756017", "IxleTia.LocalizeResourceString")
                w.Refresh()
                販売先 = sc.RunFunc(Of 販売先())(AddressOf DalrorioCloud.Service.Get販売先All, "")
                w.Close()
            Catch ex As ServiceClientRunException
                Continue Do
            Catch ex As Exception
                Throw ex
            Finally
                w.Dispose()
            End Try
            ' Reached only when every fetch in the Try block finished without an exception.
            Exit Do
        Loop

        ' The checks run in a fixed order (school exists, contract period, usage ban), and each
        ' failure returns its own localized message; psApp.スクール is assigned before the two later
        ' checks.
        If スクール0 Is Nothing Then
            Return GetResourceString("r161121103324225", "IxleTia.LocalizeResourceString")
        Else
            psApp.スクール = スクール0
        End If

        If Not psApp.スクール_契約期間内かどうか Then
            Return GetResourceString("r161121103423782", "IxleTia.LocalizeResourceString")
        End If

        If psApp.スクール.利用禁止 Then
            Return GetResourceString("r161121103439771", "IxleTia.LocalizeResourceString")
        End If
        ' Courses are stored before the user step, and the first course becomes the default for a
        ' new user.
        psApp.コースc = コースc0
        If 利用者0 Is Nothing OrElse 利用者0.Length = 0 Then
            ' No user exists yet for this machine's key, so one is created with blank name,
            ' faculty and password.
            Dim 利 = ps運用ツール.既定の利用者新規作成(スクールID, ログインID)
            利.登録日 = Date.UtcNow
            利.利用者名 = ""
            利.学部名 = ""
            利.利用者パスワード = ""
            ' With courses {10, 20} the new user gets コースID 10; with none, コースID stays Nothing.
            If コースc0 Is Nothing OrElse コースc0.Length = 0 Then
                利.コースID = Nothing
            Else
                利.コースID = コースc0(0).コースID
            End If
            Dim sc2 As New ServiceClientRun
            Do
                Try
                    ' AddUsersReturn sends a one-element array and returns the saved users, whose
                    ' first element becomes the current user; a ServiceClientRunException repeats
                    ' the add, also without a limit.
                    Dim r = sc2.RunFunc1(Of 利用者(), 利用者())(AddressOf psApp.Service.AddUsersReturn, New 利用者() {利}, GetResourceString("r161120054703795", "IxleTia.LocalizeResourceString") & "：" & GetResourceString("r161120055105838", "IxleTia.LocalizeResourceString"))
                    psApp.利用者 = r(0)
                Catch ex As ServiceClientRunException
                    Continue Do
                Catch ex As Exception
                    Throw ex
                End Try
                Exit Do
            Loop
        Else
            ' If several users share the login ID, the first one returned is used.
            psApp.利用者 = 利用者0(0)
        End If

        ' Premium mode and the user login kind are set before initialization runs, so the
        ' initialization dialog already sees a logged-in user.
        psApp.プレミアムシステム有効 = True
        psApp.ログイン区分 = ログイン区分.利用者

        Dim a As New 非同期処理(非同期処理.非同期処理タイプ.psApp_初期設定Async_ログイン)
        ' Any dialog result other than OK is treated as a failed start, and a message is returned;
        ' the psApp fields set above keep their new values.
        If a.ShowDialog = Windows.Forms.DialogResult.OK Then
        Else
            Return "ナレローを起動できませんでした。再度、ナレローを起動してください。"
        End If

        ' An empty string is the success signal that callers test for.
        Return ""
    End Function

End Class
