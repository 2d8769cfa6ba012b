' psApp's session state (what a premium login sets and the screens read) and its small helpers.
Partial Public Class psApp

    Public Shared Property スクール As psService.スクール
    Public Shared Property 利用者 As psService.利用者
    Public Shared Property 管理者 As psService.管理者
    Public Shared Property コース As psService.コース
    Public Shared Property コースc As psService.コース()
    Public Shared Property コース管理者c As psService.コース管理者() = {}
    ''' <summary>
    ''' Set by the start menu's スタッフログイン item; the next start (the menu restarts the program) goes to
    ''' staff login. Kept in the staff registry key, so it is never on for a PC without the staff switch.
    ''' </summary>
    Public Shared Property スタッフログイン As Boolean
        Get
            Return Dalrorio.スタッフ専用 AndAlso CBool(GetRegistry(サブキー区分.CurrentUser_Staff, "psStaffLogin", False))
        End Get
        Set(ByVal value As Boolean)
            SetRegistry(サブキー区分.CurrentUser_Staff, "psStaffLogin", value AndAlso Dalrorio.スタッフ専用)
        End Set
    End Property
    Public Shared Property 管理者が利用者としてログイン As Boolean
    ''' <summary>The roster CSV (HKCU 管理者名簿パス) read by ps運用ツール.</summary>
    Public Shared Property 管理者名簿 As List(Of String())
    Public Shared Property コースIDc_Multiple As Integer()
    Public Shared Property カスタム科目c As psService.カスタム科目()
    Public Shared Property 科目テンプレートc As psService.科目テンプレート()
    Public Shared Property 学習計画c As psService.学習計画() = {}
    Public Shared Property 学習計画タスクc As psService.学習計画タスク() = {}
    Public Shared Property 学習計画テンプレートc As psService.学習計画テンプレート()
    Public Shared Property 学習計画タスクテンプレートc As psService.学習計画タスクテンプレート()
    Public Shared Property クリアc As psService.クリア() = {}
    Public Shared Property ポイントサマリー科目c As New Dictionary(Of String, psService.ポイントサマリー())

    ''' <summary>The session on the server (アクセスログアウト ends it).</summary>
    Private Shared アクセス As psService.アクセス
    ''' <summary>Key for the *Enc operations (SetNPWDForEnc).</summary>
    Private Shared m_NPWDForEnc As String

    Public Shared ReadOnly Property スクールID As String
        Get
            Return スクール?.スクールID
        End Get
    End Property

    ''' <summary>The school's subjects: スクール.スクール科目 is a comma list of 科目ID.</summary>
    Public Shared ReadOnly Property スクール科目c As String()
        Get
            If スクール?.スクール科目 Is Nothing OrElse スクール.スクール科目 = "" Then Return {}
            Return スクール.スクール科目.Split(","c)
        End Get
    End Property

    ''' <summary>False before the contract start or after its end; a date not set does not limit.</summary>
    Public Shared Function スクール_契約期間内かどうか() As Boolean
        If スクール.契約開始日.HasValue AndAlso スクール.契約開始日.Value > Now Then Return False
        If スクール.契約終了日.HasValue Then Return スクール.契約期間有効
        Return True
    End Function

    ''' <summary>
    ''' Whether a subject of Office version 追加 may join 科目c without mixing Office versions.
    ''' Subjects that are not Office (Unknown) never conflict.
    ''' </summary>
    Public Shared Function OfficeVersion追加可能チェック(ByVal 科目c As 科目マスター(), ByVal 追加 As OfficeVersion) As Boolean
        If 追加 = OfficeVersion.Unknown Then Return True
        Return 科目c.All(Function(x) x Is Nothing OrElse x.OfficeVersion = OfficeVersion.Unknown OrElse x.OfficeVersion = 追加)
    End Function

    ''' <summary>Links each task of 学習計画タスクc to its plan in 学習計画c.</summary>
    Public Shared Sub 学習計画バインド()
        For Each t In 学習計画タスクc
            t.学習計画 = 学習計画c.FirstOrDefault(Function(x) x.学習計画ID = t.学習計画ID)
        Next
    End Sub

    ''' <summary>Keeps the summaries of one subject under its 科目ID.</summary>
    Private Shared Sub ポイントサマリー科目cバインド_共通処理(ByVal 科目ID As String, ByVal Summarys As psService.ポイントサマリー())
        ポイントサマリー科目c(科目ID) = Summarys.Where(Function(x) x.科目ID = 科目ID).ToArray
    End Sub

    Public Shared Sub UploadStringToBlob(ByVal containerName As String, ByVal blobFileName As String, ByVal text As String)
        Dim f = IO.Path.GetTempFileName
        Try
            IO.File.WriteAllText(f, text)
            DalrorioCloud.UploadFileToBlob(containerName, blobFileName, f)
        Finally
            IO.File.Delete(f)
        End Try
    End Sub

    ''' <summary>
    ''' After a learner's login: the learner's course out of コースc, and the course's clears and points (the study plan's
    ''' goals read them), by subject as ps管理ツール keeps them; the subjects are not bound yet at login.
    ''' </summary>
    Public Shared Function 初期設定Async_ログイン() As Task
        コース = コースc?.FirstOrDefault(Function(x) x.コースID = 利用者.コースID)
        If コース IsNot Nothing Then
            Dim 科目ID As String() = Nothing
            クリアc = ServiceClientRun.再試行(Function(sc) sc.RunFunc2(Of Integer, String(), psService.クリア())(AddressOf Service.GetクリアByコースID, コース.コースID, 科目ID, ""))
            ポイントサマリー科目c = ServiceClientRun.再試行(Function(sc) sc.RunFunc2(Of Integer, String(), psService.ポイントサマリー())(AddressOf Service.GetRangeポイントサマリーByコースID, コース.コースID, 科目ID, "")).GroupBy(Function(x) x.科目ID).ToDictionary(Function(g) g.Key, Function(g) g.ToArray)
        End If
        Return Task.CompletedTask
    End Function

End Class
