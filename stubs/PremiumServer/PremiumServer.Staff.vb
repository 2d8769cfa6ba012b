' The premium server's operations for the staff tool (psスタッフツール and the screens it opens) and the
' premium login's session (アクセス): schools, years, faculties, access, groups, mail messages, privacy
' consent, point-summary checks, learning-log checks, regular mail check. Same rules as PremiumServer.vb:
' each call checks the service account and works on the stored XML files.
Partial Public Class PremiumService

#Region "スクール・年度・学部"
    ''' <summary>Removes the schools with their courses, administrators, users and course administrators.</summary>
    Public Sub DeleteSchools(NID As String, NPWD As String, SchoolID() As String) Implements IServiceCalled.DeleteSchools
        Login(NID, NPWD)
        Dim courses = Load(Of コース)().Where(Function(x) SchoolID.Contains(x.スクールID)).Select(Function(x) CStr(x.コースID)).ToList
        Remove(Of コース管理者)(courses, Function(x) CStr(x.コースID))
        Remove(Of コース)(courses, Function(x) CStr(x.コースID))
        Remove(Of 管理者)(SchoolID, Function(x) x.スクールID)
        Remove(Of 利用者)(SchoolID, Function(x) x.スクールID)
        Remove(Of スクール)(SchoolID, Function(x) x.スクールID)
    End Sub

    Public Function GetYearsBySchoolID(NID As String, NPWD As String, SchoolID As String) As 年度() Implements IServiceCalled.GetYearsBySchoolID
        Login(NID, NPWD)
        Return Load(Of 年度)().Where(Function(x) x.スクールID = SchoolID).ToArray
    End Function

    Public Function AddYear(NID As String, NPWD As String, Year As 年度) As 年度 Implements IServiceCalled.AddYear
        Login(NID, NPWD)
        Return Add({Year}, Function(x) x.年度ID, Sub(x, n) x.年度ID = n)(0)
    End Function

    Public Sub UpdateYear(NID As String, NPWD As String, Year As 年度) Implements IServiceCalled.UpdateYear
        Login(NID, NPWD)
        Replace({Year}, Function(x) CStr(x.年度ID))
    End Sub

    Public Sub DeleteYears(NID As String, NPWD As String, YearID() As Integer) Implements IServiceCalled.DeleteYears
        Login(NID, NPWD)
        Remove(Of 年度)(YearID.Select(Function(x) CStr(x)), Function(x) CStr(x.年度ID))
    End Sub

    Public Function GetDepartments(NID As String, NPWD As String, SchoolID As String) As 学部() Implements IServiceCalled.GetDepartments
        Login(NID, NPWD)
        Return Load(Of 学部)().Where(Function(x) x.スクールID = SchoolID).ToArray
    End Function

    Public Function AddDepartmentReturn(NID As String, NPWD As String, Department As 学部) As 学部 Implements IServiceCalled.AddDepartmentReturn
        Login(NID, NPWD)
        Return Add({Department}, Function(x) x.学部ID, Sub(x, n) x.学部ID = n)(0)
    End Function

    Public Sub DeleteDepartments(NID As String, NPWD As String, DepartmentID() As Integer) Implements IServiceCalled.DeleteDepartments
        Login(NID, NPWD)
        Remove(Of 学部)(DepartmentID.Select(Function(x) CStr(x)), Function(x) CStr(x.学部ID))
    End Sub

    Public Function GetUsersBySchoolsID(NID As String, NPWD As String, SchoolsID() As String) As 利用者() Implements IServiceCalled.GetUsersBySchoolsID
        Login(NID, NPWD)
        Return Load(Of 利用者)().Where(Function(x) SchoolsID.Contains(x.スクールID)).ToArray
    End Function
#End Region

#Region "アクセス"
    Public Function Getアクセス(NID As String, NPWD As String, SchoolID As String) As アクセス() Implements IServiceCalled.Getアクセス
        Login(NID, NPWD)
        Return Load(Of アクセス)().Where(Function(x) x.スクールID = SchoolID).ToArray
    End Function

    Public Function GetアクセスAllByStatus(NID As String, NPWD As String, Status() As String) As アクセス() Implements IServiceCalled.GetアクセスAllByStatus
        Login(NID, NPWD)
        Return Load(Of アクセス)().Where(Function(x) Status.Contains(x.Status)).ToArray
    End Function

    ''' <summary>Opens a session ("Accessing") and keeps a login log for it, as the login-log screens read them.</summary>
    Public Function アクセスログイン(NID As String, NPWD As String, Access As アクセス) As アクセス Implements IServiceCalled.アクセスログイン
        Login(NID, NPWD)
        Access.Status = "Accessing"
        Access.ログイン時刻 = Date.UtcNow
        Add({Access}, Function(x) x.AccessID, Sub(x, n) x.AccessID = n)
        Dim logs = Load(Of LoginLogData)()
        logs.Add(New LoginLogData With {.PartitionKey = Access.ログイン時刻.Value.ToString("yyyyMMdd"), .RowKey = Guid.NewGuid.ToString("N"),
            .LoginTime = Access.ログイン時刻.Value, .SchoolID = Access.スクールID, .LoginID = Access.ログインID, .LoginName = Access.ログイン名,
            .LoginType = Access.ログイン区分, .ProgramVersion = Access.ProgramVersion, .EndpointAddress = "http://127.0.0.1:18081/Service",
            .SchoolName = Load(Of スクール)().Where(Function(x) x.スクールID = Access.スクールID).Select(Function(x) x.スクール名).FirstOrDefault})
        Save(logs)
        Return Access
    End Function

    ''' <summary>Ends sessions left open (status "Cleanup").</summary>
    Public Sub Cleanupアクセス(NID As String, NPWD As String, AccessID() As Integer) Implements IServiceCalled.Cleanupアクセス
        Login(NID, NPWD)
        Dim all = Load(Of アクセス)()
        For Each a In all.Where(Function(x) AccessID.Contains(x.AccessID) AndAlso x.Status = "Accessing")
            a.Status = "Cleanup"
            a.ログアウト時刻 = Date.UtcNow
        Next
        Save(all)
    End Sub

    Public Sub Deleteアクセス(NID As String, NPWD As String, AccessID() As Integer) Implements IServiceCalled.Deleteアクセス
        Login(NID, NPWD)
        Remove(Of アクセス)(AccessID.Select(Function(x) CStr(x)), Function(x) CStr(x.AccessID))
    End Sub
#End Region

#Region "グループ"
    Public Function GetグループAll(NID As String, NPWD As String) As グループ() Implements IServiceCalled.GetグループAll
        Login(NID, NPWD)
        Return Load(Of グループ)().ToArray
    End Function

    Public Function Addグループ(NID As String, NPWD As String, グループ As グループ) As グループ Implements IServiceCalled.Addグループ
        Login(NID, NPWD)
        Return Add({グループ}, Function(x) x.グループID, Sub(x, n) x.グループID = n)(0)
    End Function

    ''' <summary>A group's スクールID holds its schools' IDs, comma separated.</summary>
    Private Shared Function グループのスクールID(ByVal グループID As Integer) As String()
        Dim g = Load(Of グループ)().FirstOrDefault(Function(x) x.グループID = グループID)
        If g Is Nothing OrElse g.スクールID Is Nothing Then Return {}
        Return g.スクールID.Split(","c).Select(Function(x) x.Trim).Where(Function(x) x <> "").ToArray
    End Function

    Public Function Getグループスクール(NID As String, NPWD As String, グループID As Integer) As グループスクール() Implements IServiceCalled.Getグループスクール
        Login(NID, NPWD)
        Dim ids = グループのスクールID(グループID)
        Return Load(Of スクール)().Where(Function(x) ids.Contains(x.スクールID)).Select(Function(x) New グループスクール With {.スクールID = x.スクールID, .スクール名 = x.スクール名}).ToArray
    End Function

    Public Function Getグループコース(NID As String, NPWD As String, グループID As Integer) As グループコース() Implements IServiceCalled.Getグループコース
        Login(NID, NPWD)
        Dim ids = グループのスクールID(グループID)
        Dim users = Load(Of 利用者)()
        Return Load(Of コース)().Where(Function(x) ids.Contains(x.スクールID)).Select(Function(x) New グループコース With {.スクールID = x.スクールID, .コースID = x.コースID,
            .コース名 = x.コース名, .利用者数 = users.Where(Function(u) u.コースID.HasValue AndAlso u.コースID.Value = x.コースID).Count}).ToArray
    End Function
#End Region

#Region "メールメッセージ・個人情報同意・定期メール"
    Public Function GetMailMessages(NID As String, NPWD As String) As メールメッセージ() Implements IServiceCalled.GetMailMessages
        Login(NID, NPWD)
        Return Load(Of メールメッセージ)().ToArray
    End Function

    Public Sub AddMailMessage(NID As String, NPWD As String, MailMessage As メールメッセージ) Implements IServiceCalled.AddMailMessage
        Login(NID, NPWD)
        Dim all = Load(Of メールメッセージ)()
        all.Add(MailMessage)
        Save(all)
    End Sub

    Public Sub UpdateMailMessage(NID As String, NPWD As String, MailMessage As メールメッセージ) Implements IServiceCalled.UpdateMailMessage
        Login(NID, NPWD)
        Replace({MailMessage}, Function(x) x.メールメッセージID)
    End Sub

    Public Sub DeleteMailMessages(NID As String, NPWD As String, MailMessageID() As String) Implements IServiceCalled.DeleteMailMessages
        Login(NID, NPWD)
        Remove(Of メールメッセージ)(MailMessageID, Function(x) x.メールメッセージID)
    End Sub

    ''' <summary>The consent of the identified user (same kind, school, user and PC key); Nothing when none.</summary>
    Public Function Get個人情報同意(NID As String, NPWD As String, 利用者識別子 As 利用者識別子) As 個人情報同意 Implements IServiceCalled.Get個人情報同意
        Login(NID, NPWD)
        Return Load(Of 個人情報同意)().FirstOrDefault(Function(x) x.利用者識別区分 = 利用者識別子.利用者識別区分 AndAlso x.スクールID = 利用者識別子.スクールID AndAlso
            Nullable.Equals(x.利用者ID, 利用者識別子.利用者ID) AndAlso x.DalrorioUniqueKey = 利用者識別子.DalrorioUniqueKey)
    End Function

    Public Function Add個人情報同意(NID As String, NPWD As String, 個人情報同意 As 個人情報同意) As 個人情報同意 Implements IServiceCalled.Add個人情報同意
        Login(NID, NPWD)
        Return Add({個人情報同意}, Function(x) x.個人情報同意ID, Sub(x, n) x.個人情報同意ID = n)(0)
    End Function

    ''' <summary>
    ''' What the regular mail support would do for the course on that (UTC) day: whether the day is one of the
    ''' course's send days, and to how many of its users with an address it would go. Nothing is sent.
    ''' </summary>
    Public Function CheckRegularMailSupport(NID As String, NPWD As String, UniversalTime As Date, CourseID As Integer) As String Implements IServiceCalled.CheckRegularMailSupport
        Login(NID, NPWD)
        Dim c = Load(Of コース)().FirstOrDefault(Function(x) x.コースID = CourseID)
        If c Is Nothing Then Return "コースがありません：" & CourseID
        Dim d = UniversalTime.Date
        Dim 送信日 = (c.定期メール毎日.GetValueOrDefault) OrElse
            (c.定期メール曜日.GetValueOrDefault AndAlso c.定期メール曜日値.GetValueOrDefault = d.DayOfWeek) OrElse
            (c.定期メール日付.GetValueOrDefault AndAlso If(c.定期メール日付値, "").Split(","c).Contains(CStr(d.Day))) OrElse
            (c.定期メール月初.GetValueOrDefault AndAlso d.Day = 1) OrElse
            (c.定期メール月末.GetValueOrDefault AndAlso d.AddDays(1).Day = 1)
        Dim 宛先数 = Load(Of 利用者)().Where(Function(u) u.コースID.HasValue AndAlso u.コースID.Value = CourseID AndAlso
            Not u.メールサポート無効.GetValueOrDefault AndAlso (If(u.利用者メールアドレス1, "") <> "" OrElse If(u.利用者メールアドレス2, "") <> "")).Count
        Return c.コース名 & "：" & d.ToString("yyyy/MM/dd") & " は" & If(c.メールサポート有効.GetValueOrDefault AndAlso 送信日, "送信日です（宛先 " & 宛先数 & " 人）", "送信日ではありません")
    End Function
#End Region

#Region "学習ログ・ポイントサマリーの確認"
    Public Function Get学習問題ログ_科目ID_スクールID(NID As String, NPWD As String, 科目ID() As String, スクールID() As String) As 学習問題ログ() Implements IServiceCalled.Get学習問題ログ_科目ID_スクールID
        Login(NID, NPWD)
        Dim users = Load(Of 利用者)().Where(Function(x) スクールID.Contains(x.スクールID)).Select(Function(x) x.利用者ID).ToList
        Return Load(Of 学習問題ログ)().Where(Function(x) 科目ID.Contains(x.科目ID) AndAlso users.Contains(x.利用者ID)).ToArray
    End Function

    ''' <summary>The point summaries whose クリア differs from the user's count of クリア records.</summary>
    Public Function Getポイントサマリーチェック(NID As String, NPWD As String) As ポイントサマリーチェック() Implements IServiceCalled.Getポイントサマリーチェック
        Login(NID, NPWD)
        Dim clears = Load(Of クリア)()
        Dim users = Load(Of 利用者)()
        Dim schools = Load(Of スクール)()
        Dim r As New List(Of ポイントサマリーチェック)
        For Each p In Load(Of ポイントサマリー)()
            Dim n = clears.Where(Function(x) Nullable.Equals(x.利用者ID, CType(p.利用者ID, Integer?)) AndAlso x.科目ID = p.科目ID).Count
            If p.クリア.GetValueOrDefault = n Then Continue For
            Dim u = users.FirstOrDefault(Function(x) x.利用者ID = p.利用者ID)
            r.Add(New ポイントサマリーチェック With {.利用者ID = p.利用者ID, .科目ID = p.科目ID, .A = p.A, .B = p.B, .クリア = p.クリア, .ボーナスポイント = p.ボーナスポイント,
                .クリア数 = n, .利用者名 = u?.利用者名, .スクールID = u?.スクールID, .スクール名 = schools.Where(Function(x) x.スクールID = u?.スクールID).Select(Function(x) x.スクール名).FirstOrDefault})
        Next
        Return r.ToArray
    End Function

    ''' <summary>Sets the summary's クリア to the count of クリア records and its bonus to the sum of the bonuses (a user without one gets it).</summary>
    Public Function ポイントサマリー修正(NID As String, NPWD As String, 利用者ID As Integer, 科目ID As String) As ポイントサマリー Implements IServiceCalled.ポイントサマリー修正
        Login(NID, NPWD)
        Dim all = Load(Of ポイントサマリー)()
        Dim p = all.FirstOrDefault(Function(x) x.利用者ID = 利用者ID AndAlso x.科目ID = 科目ID)
        If p Is Nothing Then
            p = New ポイントサマリー With {.利用者ID = 利用者ID, .科目ID = 科目ID}
            all.Add(p)
        End If
        Dim id As Integer? = 利用者ID
        p.クリア = Load(Of クリア)().Where(Function(x) Nullable.Equals(x.利用者ID, id) AndAlso x.科目ID = 科目ID).Count
        p.ボーナスポイント = Load(Of ボーナス)().Where(Function(x) Nullable.Equals(x.利用者ID, id) AndAlso x.科目ID = 科目ID).Sum(Function(x) x.ボーナスポイント.GetValueOrDefault)
        Save(all)
        Return p
    End Function

    ''' <summary>Per user and subject, the newest 学習科目ログ that began on or after 基準日.</summary>
    Public Function Get最新の学習ログID(NID As String, NPWD As String, 基準日 As Date) As Integer() Implements IServiceCalled.Get最新の学習ログID
        Login(NID, NPWD)
        Return Load(Of 学習科目ログ)().Where(Function(x) x.学習開始時刻.HasValue AndAlso x.学習開始時刻.Value >= 基準日).
            GroupBy(Function(x) x.利用者ID.GetValueOrDefault & vbTab & x.科目ID).Select(Function(g) g.OrderByDescending(Function(x) x.学習開始時刻).First.学習科目ログID).ToArray
    End Function

    ''' <summary>Each log's values beside the user's point summary for the subject.</summary>
    Public Function Get学習ログポイントサマリー(NID As String, NPWD As String, 学習科目ログID() As Integer) As 学習ログポイントサマリー() Implements IServiceCalled.Get学習ログポイントサマリー
        Login(NID, NPWD)
        Dim sums = Load(Of ポイントサマリー)()
        Return Load(Of 学習科目ログ)().Where(Function(x) 学習科目ログID.Contains(x.学習科目ログID)).Select(Function(l)
            Dim s = sums.FirstOrDefault(Function(x) x.利用者ID = l.利用者ID.GetValueOrDefault AndAlso x.科目ID = l.科目ID)
            Return New 学習ログポイントサマリー With {.学習科目ログID = l.学習科目ログID, .利用者ID = l.利用者ID.GetValueOrDefault, .科目ID = l.科目ID, .学習開始時刻 = l.学習開始時刻,
                .log習熟度A = l.習熟度A, .log習熟度B = l.習熟度B, .logクリア = l.クリア, .logボーナスポイント = l.ボーナスポイント,
                .summaryA = s?.A, .summaryB = s?.B, .summaryクリア = s?.クリア, .summaryボーナスポイント = s?.ボーナスポイント}
        End Function).ToArray
    End Function

    ''' <summary>Takes each log's クリア into the user's point summary.</summary>
    Public Sub 学習ログポイントサマリー_クリア不一致を修正(NID As String, NPWD As String, 学習ログポイントサマリーc() As 学習ログポイントサマリー) Implements IServiceCalled.学習ログポイントサマリー_クリア不一致を修正
        Login(NID, NPWD)
        Dim all = Load(Of ポイントサマリー)()
        For Each l In 学習ログポイントサマリーc
            Dim s = all.FirstOrDefault(Function(x) x.利用者ID = l.利用者ID AndAlso x.科目ID = l.科目ID)
            If s IsNot Nothing Then s.クリア = l.logクリア
        Next
        Save(all)
    End Sub
#End Region

#Region "ログ・メール送信ログ・PS利用権"
    ''' <summary>This server has no background role; its diagnostic log is whatever WorkerLogData.xml holds.</summary>
    Public Function GetWorkerLogs(NID As String, NPWD As String) As WorkerLogData() Implements IServiceCalled.GetWorkerLogs
        Login(NID, NPWD)
        Return Load(Of WorkerLogData)().ToArray
    End Function

    ''' <summary>The judgements of the school's users.</summary>
    Public Function Get判定ログ(NID As String, NPWD As String, スクールID As String) As 判定ログ() Implements IServiceCalled.Get判定ログ
        Login(NID, NPWD)
        Dim users = Load(Of 利用者)().Where(Function(x) x.スクールID = スクールID).Select(Function(x) x.利用者ID).ToList
        Return Load(Of 判定ログ)().Where(Function(x) users.Contains(x.利用者ID)).ToArray
    End Function

    Public Sub DeleteLoginLogs(NID As String, NPWD As String, RowKeys() As String) Implements IServiceCalled.DeleteLoginLogs
        Login(NID, NPWD)
        Remove(Of LoginLogData)(RowKeys, Function(x) x.RowKey)
    End Sub

    ''' <summary>The mail SendMailWithDotNet kept (InfomationOfMail.xml).</summary>
    Public Function GetInfomationOfMails(NID As String, NPWD As String) As InfomationOfMail() Implements IServiceCalled.GetInfomationOfMails
        Login(NID, NPWD)
        Return Load(Of InfomationOfMail)().ToArray
    End Function

    Public Function GetPS利用権BySchoolID(NID As String, NPWD As String, SchoolID As String) As PS利用権() Implements IServiceCalled.GetPS利用権BySchoolID
        Login(NID, NPWD)
        Return Load(Of PS利用権)().Where(Function(x) x.スクールID = SchoolID).ToArray
    End Function

    Public Function AddPS利用権(NID As String, NPWD As String, PS利用権 As PS利用権) As PS利用権 Implements IServiceCalled.AddPS利用権
        Login(NID, NPWD)
        Return Add({PS利用権}, Function(x) x.PS利用権ID, Sub(x, n) x.PS利用権ID = n)(0)
    End Function

    Public Sub UpdatePS利用権(NID As String, NPWD As String, PS利用権 As PS利用権) Implements IServiceCalled.UpdatePS利用権
        Login(NID, NPWD)
        Replace({PS利用権}, Function(x) CStr(x.PS利用権ID))
    End Sub

    Public Sub DeletePS利用権(NID As String, NPWD As String, PS利用権ID() As Integer) Implements IServiceCalled.DeletePS利用権
        Login(NID, NPWD)
        Remove(Of PS利用権)(PS利用権ID.Select(Function(x) CStr(x)), Function(x) CStr(x.PS利用権ID))
    End Sub

    ''' <summary>The uses of the grants.</summary>
    Public Function GetPS利用済(NID As String, NPWD As String, PS利用権ID() As Integer) As PS利用済() Implements IServiceCalled.GetPS利用済
        Login(NID, NPWD)
        Return Load(Of PS利用済)().Where(Function(x) x.PS利用権ID.HasValue AndAlso PS利用権ID.Contains(x.PS利用権ID.Value)).ToArray
    End Function

    Public Sub AddPS利用済(NID As String, NPWD As String, PS利用済c() As PS利用済) Implements IServiceCalled.AddPS利用済
        Login(NID, NPWD)
        Add(PS利用済c, Function(x) x.PS利用済ID, Sub(x, n) x.PS利用済ID = n)
    End Sub

    ''' <summary>The manuals: マニュアル.xml in the data folder (区分, 共通 or the schools, the file on the manual container).</summary>
    Public Function Getマニュアル(NID As String, NPWD As String) As マニュアル() Implements IServiceCalled.Getマニュアル
        Login(NID, NPWD)
        Return Load(Of マニュアル)().ToArray
    End Function
#End Region

#Region "学習時間・大学生協スタッフ・アンケート"
    ''' <summary>Per learning log of the subject in the schools (and period): its start, time and clears.</summary>
    Public Function Get学習時間データ(NID As String, NPWD As String, 科目ID As String, スクールID() As String, 学習開始時刻From As Date?, 学習開始時刻To As Date?) As 学習時間データ() Implements IServiceCalled.Get学習時間データ
        Login(NID, NPWD)
        Dim users = Load(Of 利用者)().Where(Function(x) スクールID.Contains(x.スクールID)).ToDictionary(Function(x) x.利用者ID, Function(x) x.スクールID)
        Return Load(Of 学習科目ログ)().Where(Function(x) x.科目ID = 科目ID AndAlso x.利用者ID.HasValue AndAlso users.ContainsKey(x.利用者ID.Value) AndAlso x.学習開始時刻.HasValue AndAlso
            (Not 学習開始時刻From.HasValue OrElse x.学習開始時刻.Value >= 学習開始時刻From.Value) AndAlso (Not 学習開始時刻To.HasValue OrElse x.学習開始時刻.Value < 学習開始時刻To.Value)).
            Select(Function(x) New 学習時間データ With {.スクールID = users(x.利用者ID.Value), .利用者ID = x.利用者ID.Value, .科目ID = x.科目ID, .学習開始時刻 = x.学習開始時刻.Value,
                .学習時間_累計_秒 = x.学習時間_秒.GetValueOrDefault, .クリア = x.クリア.GetValueOrDefault}).ToArray
    End Function

    Public Function Get大学生協スタッフByログインID(NID As String, NPWD As String, ログインID As String) As 大学生協スタッフ Implements IServiceCalled.Get大学生協スタッフByログインID
        Login(NID, NPWD)
        Return Load(Of 大学生協スタッフ)().FirstOrDefault(Function(x) x.ログインID = ログインID)
    End Function

    ''' <summary>The identified user's newest answer of the survey kind; Nothing when none.</summary>
    Public Function Getアンケート(NID As String, NPWD As String, アンケート区分 As String, 利用者識別子 As 利用者識別子) As アンケート Implements IServiceCalled.Getアンケート
        Login(NID, NPWD)
        Return Load(Of アンケート)().Where(Function(x) x.アンケート区分 = アンケート区分 AndAlso x.利用者識別区分 = 利用者識別子.利用者識別区分 AndAlso x.スクールID = 利用者識別子.スクールID AndAlso
            Nullable.Equals(x.利用者ID, 利用者識別子.利用者ID) AndAlso x.DalrorioUniqueKey = 利用者識別子.DalrorioUniqueKey).OrderByDescending(Function(x) x.アンケートID).FirstOrDefault
    End Function

    Public Function Addアンケート(NID As String, NPWD As String, アンケート As アンケート) As アンケート Implements IServiceCalled.Addアンケート
        Login(NID, NPWD)
        Return Add({アンケート}, Function(x) x.アンケートID, Sub(x, n) x.アンケートID = n)(0)
    End Function
#End Region

End Class

' <Task forms>
Partial Public Class PremiumService
    ''' <summary>
    ''' As in the other stub files, every wrapper below runs the synchronous method to its end
    ''' before returning. A failed Login or other exception is therefore thrown from the Async call
    ''' itself, not placed in the returned task as a task-based asynchronous call in .NET would do.
    ''' </summary>
    Public Function AddグループAsync(NID As String, NPWD As String, グループ As グループ) As Task(Of グループ) Implements IServiceCalled.AddグループAsync
        Return Task.FromResult(Addグループ(NID, NPWD, グループ))
    End Function
    Public Function GetグループスクールAsync(NID As String, NPWD As String, グループID As Integer) As Task(Of グループスクール()) Implements IServiceCalled.GetグループスクールAsync
        Return Task.FromResult(Getグループスクール(NID, NPWD, グループID))
    End Function
    Public Function GetグループコースAsync(NID As String, NPWD As String, グループID As Integer) As Task(Of グループコース()) Implements IServiceCalled.GetグループコースAsync
        Return Task.FromResult(Getグループコース(NID, NPWD, グループID))
    End Function
    Public Function Get最新の学習ログIDAsync(NID As String, NPWD As String, 基準日 As Date) As Task(Of Integer()) Implements IServiceCalled.Get最新の学習ログIDAsync
        Return Task.FromResult(Get最新の学習ログID(NID, NPWD, 基準日))
    End Function
    Public Function Get学習ログポイントサマリーAsync(NID As String, NPWD As String, 学習科目ログID() As Integer) As Task(Of 学習ログポイントサマリー()) Implements IServiceCalled.Get学習ログポイントサマリーAsync
        Return Task.FromResult(Get学習ログポイントサマリー(NID, NPWD, 学習科目ログID))
    End Function
    Public Function 学習ログポイントサマリー_クリア不一致を修正Async(NID As String, NPWD As String, 学習ログポイントサマリーc() As 学習ログポイントサマリー) As Task Implements IServiceCalled.学習ログポイントサマリー_クリア不一致を修正Async
        学習ログポイントサマリー_クリア不一致を修正(NID, NPWD, 学習ログポイントサマリーc)
        Return Task.FromResult(0)
    End Function
    Public Function Get学習問題ログ_科目ID_スクールIDAsync(NID As String, NPWD As String, 科目ID() As String, スクールID() As String) As Task(Of 学習問題ログ()) Implements IServiceCalled.Get学習問題ログ_科目ID_スクールIDAsync
        Return Task.FromResult(Get学習問題ログ_科目ID_スクールID(NID, NPWD, 科目ID, スクールID))
    End Function
    Public Function ポイントサマリー修正Async(NID As String, NPWD As String, 利用者ID As Integer, 科目ID As String) As Task(Of ポイントサマリー) Implements IServiceCalled.ポイントサマリー修正Async
        Return Task.FromResult(ポイントサマリー修正(NID, NPWD, 利用者ID, 科目ID))
    End Function
    Public Function GetポイントサマリーチェックAsync(NID As String, NPWD As String) As Task(Of ポイントサマリーチェック()) Implements IServiceCalled.GetポイントサマリーチェックAsync
        Return Task.FromResult(Getポイントサマリーチェック(NID, NPWD))
    End Function
    Public Function DeleteSchoolsAsync(NID As String, NPWD As String, SchoolID() As String) As Task Implements IServiceCalled.DeleteSchoolsAsync
        DeleteSchools(NID, NPWD, SchoolID)
        Return Task.FromResult(0)
    End Function
    Public Function GetYearsBySchoolIDAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of 年度()) Implements IServiceCalled.GetYearsBySchoolIDAsync
        Return Task.FromResult(GetYearsBySchoolID(NID, NPWD, SchoolID))
    End Function
    Public Function UpdateYearAsync(NID As String, NPWD As String, Year As 年度) As Task Implements IServiceCalled.UpdateYearAsync
        UpdateYear(NID, NPWD, Year)
        Return Task.FromResult(0)
    End Function
    Public Function AddYearAsync(NID As String, NPWD As String, Year As 年度) As Task(Of 年度) Implements IServiceCalled.AddYearAsync
        Return Task.FromResult(AddYear(NID, NPWD, Year))
    End Function
    Public Function DeleteYearsAsync(NID As String, NPWD As String, YearID() As Integer) As Task Implements IServiceCalled.DeleteYearsAsync
        DeleteYears(NID, NPWD, YearID)
        Return Task.FromResult(0)
    End Function
    Public Function GetDepartmentsAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of 学部()) Implements IServiceCalled.GetDepartmentsAsync
        Return Task.FromResult(GetDepartments(NID, NPWD, SchoolID))
    End Function
    Public Function AddDepartmentReturnAsync(NID As String, NPWD As String, Department As 学部) As Task(Of 学部) Implements IServiceCalled.AddDepartmentReturnAsync
        Return Task.FromResult(AddDepartmentReturn(NID, NPWD, Department))
    End Function
    Public Function DeleteDepartmentsAsync(NID As String, NPWD As String, DepartmentID() As Integer) As Task Implements IServiceCalled.DeleteDepartmentsAsync
        DeleteDepartments(NID, NPWD, DepartmentID)
        Return Task.FromResult(0)
    End Function
    Public Function GetMailMessagesAsync(NID As String, NPWD As String) As Task(Of メールメッセージ()) Implements IServiceCalled.GetMailMessagesAsync
        Return Task.FromResult(GetMailMessages(NID, NPWD))
    End Function
    Public Function UpdateMailMessageAsync(NID As String, NPWD As String, MailMessage As メールメッセージ) As Task Implements IServiceCalled.UpdateMailMessageAsync
        UpdateMailMessage(NID, NPWD, MailMessage)
        Return Task.FromResult(0)
    End Function
    Public Function AddMailMessageAsync(NID As String, NPWD As String, MailMessage As メールメッセージ) As Task Implements IServiceCalled.AddMailMessageAsync
        AddMailMessage(NID, NPWD, MailMessage)
        Return Task.FromResult(0)
    End Function
    Public Function DeleteMailMessagesAsync(NID As String, NPWD As String, MailMessageID() As String) As Task Implements IServiceCalled.DeleteMailMessagesAsync
        DeleteMailMessages(NID, NPWD, MailMessageID)
        Return Task.FromResult(0)
    End Function
    Public Function GetUsersBySchoolsIDAsync(NID As String, NPWD As String, SchoolsID() As String) As Task(Of 利用者()) Implements IServiceCalled.GetUsersBySchoolsIDAsync
        Return Task.FromResult(GetUsersBySchoolsID(NID, NPWD, SchoolsID))
    End Function
    Public Function Get個人情報同意Async(NID As String, NPWD As String, 利用者識別子 As 利用者識別子) As Task(Of 個人情報同意) Implements IServiceCalled.Get個人情報同意Async
        Return Task.FromResult(Get個人情報同意(NID, NPWD, 利用者識別子))
    End Function
    Public Function Add個人情報同意Async(NID As String, NPWD As String, 個人情報同意 As 個人情報同意) As Task(Of 個人情報同意) Implements IServiceCalled.Add個人情報同意Async
        Return Task.FromResult(Add個人情報同意(NID, NPWD, 個人情報同意))
    End Function
    Public Function CheckRegularMailSupportAsync(NID As String, NPWD As String, UniversalTime As Date, CourseID As Integer) As Task(Of String) Implements IServiceCalled.CheckRegularMailSupportAsync
        Return Task.FromResult(CheckRegularMailSupport(NID, NPWD, UniversalTime, CourseID))
    End Function
    Public Function GetアクセスAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of アクセス()) Implements IServiceCalled.GetアクセスAsync
        Return Task.FromResult(Getアクセス(NID, NPWD, SchoolID))
    End Function
    Public Function GetアクセスAllByStatusAsync(NID As String, NPWD As String, Status() As String) As Task(Of アクセス()) Implements IServiceCalled.GetアクセスAllByStatusAsync
        Return Task.FromResult(GetアクセスAllByStatus(NID, NPWD, Status))
    End Function
    Public Function アクセスログインAsync(NID As String, NPWD As String, Access As アクセス) As Task(Of アクセス) Implements IServiceCalled.アクセスログインAsync
        Return Task.FromResult(アクセスログイン(NID, NPWD, Access))
    End Function
    Public Function DeleteアクセスAsync(NID As String, NPWD As String, AccessID() As Integer) As Task Implements IServiceCalled.DeleteアクセスAsync
        Deleteアクセス(NID, NPWD, AccessID)
        Return Task.FromResult(0)
    End Function
    Public Function CleanupアクセスAsync(NID As String, NPWD As String, AccessID() As Integer) As Task Implements IServiceCalled.CleanupアクセスAsync
        Cleanupアクセス(NID, NPWD, AccessID)
        Return Task.FromResult(0)
    End Function
    Public Function GetグループAllAsync(NID As String, NPWD As String) As Task(Of グループ()) Implements IServiceCalled.GetグループAllAsync
        Return Task.FromResult(GetグループAll(NID, NPWD))
    End Function
    Public Function Get学習時間データAsync(NID As String, NPWD As String, 科目ID As String, スクールID() As String, 学習開始時刻From As Date?, 学習開始時刻To As Date?) As Task(Of 学習時間データ()) Implements IServiceCalled.Get学習時間データAsync
        Return Task.FromResult(Get学習時間データ(NID, NPWD, 科目ID, スクールID, 学習開始時刻From, 学習開始時刻To))
    End Function
    Public Function Get大学生協スタッフByログインIDAsync(NID As String, NPWD As String, ログインID As String) As Task(Of 大学生協スタッフ) Implements IServiceCalled.Get大学生協スタッフByログインIDAsync
        Return Task.FromResult(Get大学生協スタッフByログインID(NID, NPWD, ログインID))
    End Function
    Public Function GetアンケートAsync(NID As String, NPWD As String, アンケート区分 As String, 利用者識別子 As 利用者識別子) As Task(Of アンケート) Implements IServiceCalled.GetアンケートAsync
        Return Task.FromResult(Getアンケート(NID, NPWD, アンケート区分, 利用者識別子))
    End Function
    Public Function AddアンケートAsync(NID As String, NPWD As String, アンケート As アンケート) As Task(Of アンケート) Implements IServiceCalled.AddアンケートAsync
        Return Task.FromResult(Addアンケート(NID, NPWD, アンケート))
    End Function
    Public Function GetWorkerLogsAsync(NID As String, NPWD As String) As Task(Of WorkerLogData()) Implements IServiceCalled.GetWorkerLogsAsync
        Return Task.FromResult(GetWorkerLogs(NID, NPWD))
    End Function
    Public Function Get判定ログAsync(NID As String, NPWD As String, スクールID As String) As Task(Of 判定ログ()) Implements IServiceCalled.Get判定ログAsync
        Return Task.FromResult(Get判定ログ(NID, NPWD, スクールID))
    End Function
    Public Function DeleteLoginLogsAsync(NID As String, NPWD As String, RowKeys() As String) As Task Implements IServiceCalled.DeleteLoginLogsAsync
        DeleteLoginLogs(NID, NPWD, RowKeys)
        Return Task.FromResult(0)
    End Function
    Public Function GetInfomationOfMailsAsync(NID As String, NPWD As String) As Task(Of InfomationOfMail()) Implements IServiceCalled.GetInfomationOfMailsAsync
        Return Task.FromResult(GetInfomationOfMails(NID, NPWD))
    End Function
    Public Function GetPS利用権BySchoolIDAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of PS利用権()) Implements IServiceCalled.GetPS利用権BySchoolIDAsync
        Return Task.FromResult(GetPS利用権BySchoolID(NID, NPWD, SchoolID))
    End Function
    Public Function AddPS利用権Async(NID As String, NPWD As String, PS利用権 As PS利用権) As Task(Of PS利用権) Implements IServiceCalled.AddPS利用権Async
        Return Task.FromResult(AddPS利用権(NID, NPWD, PS利用権))
    End Function
    Public Function UpdatePS利用権Async(NID As String, NPWD As String, PS利用権 As PS利用権) As Task Implements IServiceCalled.UpdatePS利用権Async
        UpdatePS利用権(NID, NPWD, PS利用権)
        Return Task.FromResult(0)
    End Function
    Public Function DeletePS利用権Async(NID As String, NPWD As String, PS利用権ID() As Integer) As Task Implements IServiceCalled.DeletePS利用権Async
        DeletePS利用権(NID, NPWD, PS利用権ID)
        Return Task.FromResult(0)
    End Function
    Public Function GetPS利用済Async(NID As String, NPWD As String, PS利用権ID() As Integer) As Task(Of PS利用済()) Implements IServiceCalled.GetPS利用済Async
        Return Task.FromResult(GetPS利用済(NID, NPWD, PS利用権ID))
    End Function
    Public Function AddPS利用済Async(NID As String, NPWD As String, PS利用済c() As PS利用済) As Task Implements IServiceCalled.AddPS利用済Async
        AddPS利用済(NID, NPWD, PS利用済c)
        Return Task.FromResult(0)
    End Function
    Public Function GetマニュアルAsync(NID As String, NPWD As String) As Task(Of マニュアル()) Implements IServiceCalled.GetマニュアルAsync
        Return Task.FromResult(Getマニュアル(NID, NPWD))
    End Function
End Class
' </Task forms>
