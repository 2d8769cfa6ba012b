Imports System.ServiceModel

Namespace psService

    ''' <summary>The premium service operations of the staff tool and the premium login (stubs/PremiumServer.Staff.vb hosts them).</summary>
    Partial Public Interface IServiceCalled
        ''' <summary>
        ''' Each operation in this block comes as a synchronous method and a Task-returning method
        ''' with the Async suffix. WCF pairs the two into one operation named without the suffix.
        ''' Both methods must keep the same number and types of parameters, or loading the contract
        ''' throws. Addグループ returns a グループ, so a caller can take the host's copy in place of the one
        ''' it sent.
        ''' </summary>
        <OperationContract> Function Addグループ(NID As String, NPWD As String, グループ As グループ) As グループ
        ''' <summary>
        ''' Parameter names such as NID, NPWD and グループ name the elements of the request message.
        ''' Renaming one here without the same change on the host breaks the call, even though the
        ''' code still compiles.
        ''' </summary>
        <OperationContract> Function AddグループAsync(NID As String, NPWD As String, グループ As グループ) As Task(Of グループ)
        ''' <summary>
        ''' Getグループスクール and Getグループコース both take an Integer グループID and return arrays. An array reply
        ''' can arrive as Nothing as well as empty, so callers should test for both.
        ''' </summary>
        <OperationContract> Function Getグループスクール(NID As String, NPWD As String, グループID As Integer) As グループスクール()
        <OperationContract> Function GetグループスクールAsync(NID As String, NPWD As String, グループID As Integer) As Task(Of グループスクール())
        <OperationContract> Function Getグループコース(NID As String, NPWD As String, グループID As Integer) As グループコース()
        <OperationContract> Function GetグループコースAsync(NID As String, NPWD As String, グループID As Integer) As Task(Of グループコース())
        ''' <summary>
        ''' Get最新の学習ログID takes a single 基準日 and returns plain Integer IDs. That Integer() is the
        ''' same type Get学習ログポイントサマリー takes as 学習科目ログID, so the two calls chain without conversion.
        ''' </summary>
        <OperationContract> Function Get最新の学習ログID(NID As String, NPWD As String, 基準日 As Date) As Integer()
        <OperationContract> Function Get最新の学習ログIDAsync(NID As String, NPWD As String, 基準日 As Date) As Task(Of Integer())
        ''' <summary>
        ''' Get学習ログポイントサマリー returns 学習ログポイントサマリー records. That is the element type
        ''' 学習ログポイントサマリー_クリア不一致を修正 takes, so summaries read here can be sent straight back.
        ''' </summary>
        <OperationContract> Function Get学習ログポイントサマリー(NID As String, NPWD As String, 学習科目ログID() As Integer) As 学習ログポイントサマリー()
        <OperationContract> Function Get学習ログポイントサマリーAsync(NID As String, NPWD As String, 学習科目ログID() As Integer) As Task(Of 学習ログポイントサマリー())
        ''' <summary>
        ''' 学習ログポイントサマリー_クリア不一致を修正 is a Sub but is not marked one-way. The caller still waits for
        ''' the reply, and a fault on the host surfaces as an exception. Its Async form returns a
        ''' plain Task for the same reason.
        ''' </summary>
        <OperationContract> Sub 学習ログポイントサマリー_クリア不一致を修正(NID As String, NPWD As String, 学習ログポイントサマリーc() As 学習ログポイントサマリー)
        <OperationContract> Function 学習ログポイントサマリー_クリア不一致を修正Async(NID As String, NPWD As String, 学習ログポイントサマリーc() As 学習ログポイントサマリー) As Task
        ''' <summary>
        ''' Get学習問題ログ_科目ID_スクールID takes two String arrays, 科目ID and スクールID. Get学習時間データ further down
        ''' takes only a single 科目ID.
        ''' </summary>
        <OperationContract> Function Get学習問題ログ_科目ID_スクールID(NID As String, NPWD As String, 科目ID() As String, スクールID() As String) As 学習問題ログ()
        <OperationContract> Function Get学習問題ログ_科目ID_スクールIDAsync(NID As String, NPWD As String, 科目ID() As String, スクールID() As String) As Task(Of 学習問題ログ())
        ''' <summary>
        ''' ポイントサマリー修正 takes one Integer 利用者ID and one String 科目ID and returns a single ポイントサマリー.
        ''' Setポイントサマリー2 in the main declaration returns an array for a user and subject.
        ''' </summary>
        <OperationContract> Function ポイントサマリー修正(NID As String, NPWD As String, 利用者ID As Integer, 科目ID As String) As ポイントサマリー
        <OperationContract> Function ポイントサマリー修正Async(NID As String, NPWD As String, 利用者ID As Integer, 科目ID As String) As Task(Of ポイントサマリー)
        ''' <summary>
        ''' Getポイントサマリーチェック takes only the account pair NID and NPWD and has no filter argument.
        ''' </summary>
        <OperationContract> Function Getポイントサマリーチェック(NID As String, NPWD As String) As ポイントサマリーチェック()
        <OperationContract> Function GetポイントサマリーチェックAsync(NID As String, NPWD As String) As Task(Of ポイントサマリーチェック())
        ''' <summary>
        ''' School IDs are Strings throughout this contract, as in DeleteSchools,
        ''' GetYearsBySchoolID, GetDepartments and GetPS利用権BySchoolID. The 年度, 学部, アクセス and PS利用権
        ''' IDs below are Integers. The element type is part of the message, so passing one where
        ''' the other is declared does not compile.
        ''' </summary>
        <OperationContract> Sub DeleteSchools(NID As String, NPWD As String, SchoolID() As String)
        <OperationContract> Function DeleteSchoolsAsync(NID As String, NPWD As String, SchoolID() As String) As Task
        <OperationContract> Function GetYearsBySchoolID(NID As String, NPWD As String, SchoolID As String) As 年度()
        <OperationContract> Function GetYearsBySchoolIDAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of 年度())
        ''' <summary>
        ''' 年度 has three operations: UpdateYear, AddYear and DeleteYears. Only AddYear returns a 年度,
        ''' the host's reply. UpdateYear and DeleteYears return nothing but still wait for the
        ''' reply.
        ''' </summary>
        <OperationContract> Sub UpdateYear(NID As String, NPWD As String, Year As 年度)
        <OperationContract> Function UpdateYearAsync(NID As String, NPWD As String, Year As 年度) As Task
        <OperationContract> Function AddYear(NID As String, NPWD As String, Year As 年度) As 年度
        <OperationContract> Function AddYearAsync(NID As String, NPWD As String, Year As 年度) As Task(Of 年度)
        <OperationContract> Sub DeleteYears(NID As String, NPWD As String, YearID() As Integer)
        <OperationContract> Function DeleteYearsAsync(NID As String, NPWD As String, YearID() As Integer) As Task
        ''' <summary>
        ''' GetDepartments narrows by one String SchoolID. AddDepartmentReturn returns the 学部 the
        ''' host sends back, and DeleteDepartments removes by Integer DepartmentID.
        ''' </summary>
        <OperationContract> Function GetDepartments(NID As String, NPWD As String, SchoolID As String) As 学部()
        <OperationContract> Function GetDepartmentsAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of 学部())
        <OperationContract> Function AddDepartmentReturn(NID As String, NPWD As String, Department As 学部) As 学部
        <OperationContract> Function AddDepartmentReturnAsync(NID As String, NPWD As String, Department As 学部) As Task(Of 学部)
        <OperationContract> Sub DeleteDepartments(NID As String, NPWD As String, DepartmentID() As Integer)
        <OperationContract> Function DeleteDepartmentsAsync(NID As String, NPWD As String, DepartmentID() As Integer) As Task
        ''' <summary>
        ''' The メールメッセージ operations delete by String MailMessageID. Unlike AddDepartmentReturn,
        ''' AddMailMessage returns nothing, so the reply tells the caller nothing about the stored
        ''' message.
        ''' </summary>
        <OperationContract> Function GetMailMessages(NID As String, NPWD As String) As メールメッセージ()
        <OperationContract> Function GetMailMessagesAsync(NID As String, NPWD As String) As Task(Of メールメッセージ())
        <OperationContract> Sub UpdateMailMessage(NID As String, NPWD As String, MailMessage As メールメッセージ)
        <OperationContract> Function UpdateMailMessageAsync(NID As String, NPWD As String, MailMessage As メールメッセージ) As Task
        <OperationContract> Sub AddMailMessage(NID As String, NPWD As String, MailMessage As メールメッセージ)
        <OperationContract> Function AddMailMessageAsync(NID As String, NPWD As String, MailMessage As メールメッセージ) As Task
        <OperationContract> Sub DeleteMailMessages(NID As String, NPWD As String, MailMessageID() As String)
        <OperationContract> Function DeleteMailMessagesAsync(NID As String, NPWD As String, MailMessageID() As String) As Task
        ''' <summary>
        ''' GetUsersBySchoolsID takes an array of school IDs. GetUsersBySchoolID in the main
        ''' declaration takes a single ID, and the two are separate operations.
        ''' </summary>
        <OperationContract> Function GetUsersBySchoolsID(NID As String, NPWD As String, SchoolsID() As String) As 利用者()
        <OperationContract> Function GetUsersBySchoolsIDAsync(NID As String, NPWD As String, SchoolsID() As String) As Task(Of 利用者())
        ''' <summary>
        ''' Get個人情報同意 and Getアンケート identify the user by a 利用者識別子 value rather than a bare ID.
        ''' Add個人情報同意 returns the 個人情報同意 the host replies with.
        ''' </summary>
        <OperationContract> Function Get個人情報同意(NID As String, NPWD As String, 利用者識別子 As 利用者識別子) As 個人情報同意
        <OperationContract> Function Get個人情報同意Async(NID As String, NPWD As String, 利用者識別子 As 利用者識別子) As Task(Of 個人情報同意)
        <OperationContract> Function Add個人情報同意(NID As String, NPWD As String, 個人情報同意 As 個人情報同意) As 個人情報同意
        <OperationContract> Function Add個人情報同意Async(NID As String, NPWD As String, 個人情報同意 As 個人情報同意) As Task(Of 個人情報同意)
        ''' <summary>
        ''' CheckRegularMailSupport takes a Date and an Integer CourseID and returns a String. That
        ''' String is the whole result; there is no separate status value.
        ''' </summary>
        <OperationContract> Function CheckRegularMailSupport(NID As String, NPWD As String, UniversalTime As Date, CourseID As Integer) As String
        <OperationContract> Function CheckRegularMailSupportAsync(NID As String, NPWD As String, UniversalTime As Date, CourseID As Integer) As Task(Of String)
        ''' <summary>
        ''' Getアクセス narrows by one SchoolID, and GetアクセスAllByStatus by any number of String status
        ''' values. アクセスログイン sends an アクセス and gets one back.
        ''' </summary>
        <OperationContract> Function Getアクセス(NID As String, NPWD As String, SchoolID As String) As アクセス()
        <OperationContract> Function GetアクセスAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of アクセス())
        <OperationContract> Function GetアクセスAllByStatus(NID As String, NPWD As String, Status() As String) As アクセス()
        <OperationContract> Function GetアクセスAllByStatusAsync(NID As String, NPWD As String, Status() As String) As Task(Of アクセス())
        <OperationContract> Function アクセスログイン(NID As String, NPWD As String, Access As アクセス) As アクセス
        <OperationContract> Function アクセスログインAsync(NID As String, NPWD As String, Access As アクセス) As Task(Of アクセス)
        ''' <summary>
        ''' Deleteアクセス and Cleanupアクセス take the same Integer AccessID array and both return nothing.
        ''' They are distinct operations, so whatever separates them lies in the host.
        ''' </summary>
        <OperationContract> Sub Deleteアクセス(NID As String, NPWD As String, AccessID() As Integer)
        <OperationContract> Function DeleteアクセスAsync(NID As String, NPWD As String, AccessID() As Integer) As Task
        <OperationContract> Sub Cleanupアクセス(NID As String, NPWD As String, AccessID() As Integer)
        <OperationContract> Function CleanupアクセスAsync(NID As String, NPWD As String, AccessID() As Integer) As Task
        ''' <summary>
        ''' GetグループAll takes no filter, and its elements are the グループ type that Addグループ takes.
        ''' </summary>
        <OperationContract> Function GetグループAll(NID As String, NPWD As String) As グループ()
        <OperationContract> Function GetグループAllAsync(NID As String, NPWD As String) As Task(Of グループ())
        ''' <summary>
        ''' Get学習時間データ takes 学習開始時刻From and 学習開始時刻To as Date?, so either bound can be sent as
        ''' Nothing. Making either a plain Date would force a value on every call.
        ''' </summary>
        <OperationContract> Function Get学習時間データ(NID As String, NPWD As String, 科目ID As String, スクールID() As String, 学習開始時刻From As Date?, 学習開始時刻To As Date?) As 学習時間データ()
        <OperationContract> Function Get学習時間データAsync(NID As String, NPWD As String, 科目ID As String, スクールID() As String, 学習開始時刻From As Date?, 学習開始時刻To As Date?) As Task(Of 学習時間データ())
        ''' <summary>
        ''' Get大学生協スタッフByログインID looks up by a String ログインID and returns one record, not an array.
        ''' </summary>
        <OperationContract> Function Get大学生協スタッフByログインID(NID As String, NPWD As String, ログインID As String) As 大学生協スタッフ
        <OperationContract> Function Get大学生協スタッフByログインIDAsync(NID As String, NPWD As String, ログインID As String) As Task(Of 大学生協スタッフ)
        ''' <summary>
        ''' Getアンケート is keyed by the pair アンケート区分 and 利用者識別子. Addアンケート sends a whole アンケート and
        ''' returns the host's copy.
        ''' </summary>
        <OperationContract> Function Getアンケート(NID As String, NPWD As String, アンケート区分 As String, 利用者識別子 As 利用者識別子) As アンケート
        <OperationContract> Function GetアンケートAsync(NID As String, NPWD As String, アンケート区分 As String, 利用者識別子 As 利用者識別子) As Task(Of アンケート)
        <OperationContract> Function Addアンケート(NID As String, NPWD As String, アンケート As アンケート) As アンケート
        <OperationContract> Function AddアンケートAsync(NID As String, NPWD As String, アンケート As アンケート) As Task(Of アンケート)
        ' Not in the generated proxy: named after the data contracts they carry, for the staff tool's log, mail and
        ' PS利用権 screens.
        <OperationContract> Function GetWorkerLogs(NID As String, NPWD As String) As WorkerLogData()
        ''' <summary>
        ''' The Async forms in this group follow the same pairing rule, so each must keep the
        ''' parameters of its synchronous twin.
        ''' </summary>
        <OperationContract> Function GetWorkerLogsAsync(NID As String, NPWD As String) As Task(Of WorkerLogData())
        ''' <summary>
        ''' Get判定ログ narrows by one String スクールID.
        ''' </summary>
        <OperationContract> Function Get判定ログ(NID As String, NPWD As String, スクールID As String) As 判定ログ()
        <OperationContract> Function Get判定ログAsync(NID As String, NPWD As String, スクールID As String) As Task(Of 判定ログ())
        ''' <summary>
        ''' DeleteLoginLogs removes by String RowKeys, the same argument shape as DeleteErrorLogs.
        ''' The reads for login logs, GetLatestLoginLogs and GetLoginLogsBySchoolID, are in the main
        ''' declaration.
        ''' </summary>
        <OperationContract> Sub DeleteLoginLogs(NID As String, NPWD As String, RowKeys() As String)
        <OperationContract> Function DeleteLoginLogsAsync(NID As String, NPWD As String, RowKeys() As String) As Task
        ''' <summary>
        ''' GetInfomationOfMails returns InfomationOfMail records, the type SendMailWithDotNet in
        ''' the main declaration takes one of.
        ''' </summary>
        <OperationContract> Function GetInfomationOfMails(NID As String, NPWD As String) As InfomationOfMail()
        <OperationContract> Function GetInfomationOfMailsAsync(NID As String, NPWD As String) As Task(Of InfomationOfMail())
        ''' <summary>
        ''' PS利用権 is read by school, added, updated, and deleted by Integer PS利用権ID. Only AddPS利用権
        ''' returns the record.
        ''' </summary>
        <OperationContract> Function GetPS利用権BySchoolID(NID As String, NPWD As String, SchoolID As String) As PS利用権()
        <OperationContract> Function GetPS利用権BySchoolIDAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of PS利用権())
        <OperationContract> Function AddPS利用権(NID As String, NPWD As String, PS利用権 As PS利用権) As PS利用権
        <OperationContract> Function AddPS利用権Async(NID As String, NPWD As String, PS利用権 As PS利用権) As Task(Of PS利用権)
        <OperationContract> Sub UpdatePS利用権(NID As String, NPWD As String, PS利用権 As PS利用権)
        <OperationContract> Function UpdatePS利用権Async(NID As String, NPWD As String, PS利用権 As PS利用権) As Task
        <OperationContract> Sub DeletePS利用権(NID As String, NPWD As String, PS利用権ID() As Integer)
        <OperationContract> Function DeletePS利用権Async(NID As String, NPWD As String, PS利用権ID() As Integer) As Task
        ''' <summary>
        ''' GetPS利用済 is keyed by PS利用権ID values, so its records are reached through the grants
        ''' rather than by school. AddPS利用済 takes an array and returns nothing.
        ''' </summary>
        <OperationContract> Function GetPS利用済(NID As String, NPWD As String, PS利用権ID() As Integer) As PS利用済()
        <OperationContract> Function GetPS利用済Async(NID As String, NPWD As String, PS利用権ID() As Integer) As Task(Of PS利用済())
        <OperationContract> Sub AddPS利用済(NID As String, NPWD As String, PS利用済c() As PS利用済)
        <OperationContract> Function AddPS利用済Async(NID As String, NPWD As String, PS利用済c() As PS利用済) As Task
        ''' <summary>
        ''' Getマニュアル takes only NID and NPWD.
        ''' </summary>
        <OperationContract> Function Getマニュアル(NID As String, NPWD As String) As マニュアル()
        <OperationContract> Function GetマニュアルAsync(NID As String, NPWD As String) As Task(Of マニュアル())
    End Interface

End Namespace
