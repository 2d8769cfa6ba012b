Imports System.Threading.Tasks

''' <summary>
''' CAT試験（コンピュータ適応型テスト）の進行を管理する。
''' Office区分ごとにアイテムバンクから情報量最大のアイテムを出題し、解答のたびに能力値(θ)を
''' EAP推定で更新し、終了条件（項目数・収束値）を満たすとCATログをサーバーに送信する。
''' </summary>
Public Class CATManager

    ''' <summary>CATツールを起動した画面</summary>
    Public Enum Invoker区分
        研究開発
        研究開発_スクール
        管理ツール
        コース選択
        スタートメニュー_管理者
        大学生協_全国
        大学生協_事業連合
        大学生協_会員生協
    End Enum

    ''' <summary>CATツールのログの表示方法</summary>
    Public Enum ログ表示方法区分
        最新のログを表示
        前回のログを表示
        表示しない
    End Enum

    ''' <summary>問題残り時間がこの秒数以下になるとメッセージを表示する</summary>
    Public Const メッセージを表示する問題残り時間 As Integer = 30
    ''' <summary>問題残り時間がこの秒数以下になると秒読みする</summary>
    Public Const カウントダウンする問題残り時間 As Integer = 10

    ''' <summary>はい＝最新のログ（ダウンロード）、いいえ＝前回のログ（ローカル）、キャンセル＝表示しない</summary>
    Public Shared Function Getログ表示方法区分() As ログ表示方法区分
        ' Closing the box returns Cancel, which falls into Case Else.
        Select Case MsgBox("最新のログをダウンロードして表示しますか？" & vbCrLf & "（いいえ：前回のログを表示します）", MsgBoxStyle.YesNoCancel)
            Case MsgBoxResult.Yes
                Return ログ表示方法区分.最新のログを表示
            Case MsgBoxResult.No
                Return ログ表示方法区分.前回のログを表示
            Case Else
                Return ログ表示方法区分.表示しない
        End Select
    End Function

    ''' <summary>現在有効なCAT環境設定</summary>
    Public Shared Property CAT環境設定 As psService.CAT環境設定

    ''' <summary>利用者のスクール（プレミアムシステムではコースも）のCAT環境設定をダウンロードする</summary>
    Public Shared Function CAT環境設定をダウンロード() As psService.CAT環境設定
        Dim コースID As Integer? = Nothing
        ' A course is sent only for PremiumSystem users with a current course; otherwise Nothing
        ' is sent.
        If Dalrorio.利用者識別区分 = 利用者識別区分.PremiumSystem AndAlso psApp.コース IsNot Nothing Then コースID = psApp.コース.コースID
        Dim sr As New ServiceClientRun
        ' Each ServiceClientRunException is caught and the call repeated, so this returns only
        ' after a call succeeds.
        Do
            Try
                Return sr.RunFunc2(Of String, Integer?, psService.CAT環境設定)(AddressOf psApp.Service.GetCAT環境設定, Dalrorio.利用者識別子.スクールID, コースID, "")
            Catch ex As ServiceClientRunException
            End Try
        Loop
    End Function

    Public Property Office区分 As String
    Public Property ItemBank As ItemBank
    ''' <summary>
    ''' Replaced with a fresh instance by every 試験準備.
    ''' </summary>
    Public Property recordResponse As New RecordResponse
    Public Property アンケート As psService.アンケート
    Public Property 大学生協スタッフ As psService.大学生協スタッフ

    Private m_大学生協リスト As 大学生協リスト()
    Public ReadOnly Property 大学生協リスト As 大学生協リスト()
        Get
            ' Loaded on first use and cached for later reads.
            If m_大学生協リスト Is Nothing Then m_大学生協リスト = 大学生協リストc.Get大学生協リスト()
            Return m_大学生協リスト
        End Get
    End Property

    ''' <summary>アンケートを取るのは、アンケート区分を持つスクールの利用者と大学生協（Lanvitro）の利用者</summary>
    Public ReadOnly Property アンケートを行う As Boolean
        Get
            Select Case Dalrorio.利用者識別区分
                Case 利用者識別区分.PremiumSystem
                    Return psApp.スクール IsNot Nothing AndAlso psApp.スクール.アンケート区分 <> ""
                Case 利用者識別区分.Lanvitro
                    Return True
                Case Else
                    Return False
            End Select
        End Get
    End Property

#Region "試験の進行"
    ''' <summary>現在の能力値</summary>
    Public Property θ As Double
    ''' <summary>現在の能力値の標準誤差（収束値）</summary>
    Public Property 収束値 As Double = 1
    ''' <summary>
    ''' Holds one entry per answered item and is cleared when a test starts; it is serialized into
    ''' the CAT log on send.
    ''' </summary>
    Public ReadOnly Property 詳細ログc As New List(Of CAT詳細ログ)
    ''' <summary>直前に送信したCATログ</summary>
    Public Property CATログ As psService.CATログ

    ''' <summary>
    ''' Holds the Office区分 values in the order they first appear among the usable items.
    ''' </summary>
    Private m_Office区分c As New List(Of String)
    Private m_開始能力 As Double
    Private m_試験開始時間 As Date
    ''' <summary>
    ''' Taken from the last sent log when continuing, and Nothing on a fresh start; it is sent as
    ''' 直前CATログID.
    ''' </summary>
    Private m_直前CATログID As Integer?

    Private ReadOnly Property D As Double
        Get
            ' Scaling constant of the logistic model; it is 1.0 when the settings leave it empty.
            Return If(CAT環境設定.D, 1.0)
        End Get
    End Property

    ''' <summary>まだ試験していないOffice区分が残っているか</summary>
    Public ReadOnly Property 次のOffice区分がある As Boolean
        Get
            ' With Word, Excel and PowerPoint, Excel at index 1 gives 2 < 3, which is true;
            ' PowerPoint gives 3 < 3, which is false.
            Return m_Office区分c.IndexOf(Office区分) + 1 < m_Office区分c.Count
        End Get
    End Property

    ''' <summary>
    ''' 継続=False: CAT環境設定を取得し、最初のOffice区分から始める。継続=True: 次のOffice区分へ進む で進んだ
    ''' Office区分を始め、直前能力継承有効なら直前の能力値から開始する。
    ''' </summary>
    Public Sub 試験準備(ByVal 継続 As Boolean)
        Dim 科目 = Dalrorio.科目
        ' Settings are fetched on a fresh start, or when continuing before any settings exist.
        If Not 継続 OrElse CAT環境設定 Is Nothing Then CAT環境設定 = CAT環境設定をダウンロード()

        ' Usable items are those not marked excluded and backed by a question found in 問題ALLc.
        Dim items = If(科目.アイテムc, {}).Where(Function(x) Not If(x.除外, False) AndAlso 科目.問題ALLc.FindBy問題ID(x.問題ID) IsNot Nothing).ToArray
        ' Distinct keeps first-appearance order, which fixes the order in which Office区分 values
        ' are tested.
        m_Office区分c = items.Select(Function(x) x.Office区分).Distinct.ToList
        If 継続 Then
            ' Continuing keeps Office区分 as set by 次のOffice区分へ進む and links the previous log. θ is
            ' reset to 0 unless inheritance is on.
            m_直前CATログID = CATログ?.CATログID
            If Not If(CAT環境設定.直前能力継承有効, False) Then θ = 0
        Else
            Office区分 = m_Office区分c.FirstOrDefault
            m_直前CATログID = Nothing
            θ = 0
        End If
        ' The bank holds only the current Office区分's items.
        ItemBank = New ItemBank(items.Where(Function(x) x.Office区分 = Office区分))
        recordResponse = New RecordResponse
        詳細ログc.Clear()
        収束値 = 1
        ' Taken after θ is settled, so it records the inherited or zero starting value.
        m_開始能力 = θ
        m_試験開始時間 = DateTime.UtcNow
        ' Clears the question list that 次のアイテムを出題する appends to.
        Dalrorio.問題c.Clear()
    End Sub

    ''' <summary>試験を終えたOffice区分の次のOffice区分に進む（frm_CAT試験継続はこのOffice区分の試験を示して始める）</summary>
    Public Sub 次のOffice区分へ進む()
        ' Call only while 次のOffice区分がある is true; past the last entry the index is out of range.
        Office区分 = m_Office区分c(m_Office区分c.IndexOf(Office区分) + 1)
    End Sub

    ''' <summary>終了条件（項目数・収束値・出題できるアイテムなし）を満たしたか</summary>
    Public ReadOnly Property 終了条件を満たした As Boolean
        Get
            ' Item-count end: with 項目数 15, the 15th response ends the test.
            If CAT環境設定.終了方法_項目数 = True AndAlso recordResponse.items.Count >= CAT環境設定.項目数 Then Return True
            ' The convergence end needs at least one response, since 収束値 starts at 1.
            If CAT環境設定.終了方法_収束値 = True AndAlso recordResponse.items.Count > 0 AndAlso 収束値 <= CAT環境設定.収束値 Then Return True
            ' The test always ends once as many responses exist as items in the bank.
            Return recordResponse.items.Count >= ItemBank.Size
        End Get
    End Property

    ''' <summary>
    ''' 現在の能力値で情報量が最大のアイテムを選び、その問題を問題cの末尾に加えて現在の問題にする。
    ''' 終了条件を満たしたときはFalse。
    ''' </summary>
    Public Function 次のアイテムを出題する() As Boolean
        If 終了条件を満たした Then Return False
        ' Adaptive picks from the bank using θ and the responses so far; when no item is returned,
        ' no question is shown.
        Dim item = New Adaptive(ItemBank, θ, recordResponse).cal()
        If item Is Nothing Then Return False
        Dim q = Dalrorio.科目.問題ALLc.FindBy問題ID(item.問題ID)
        ' Time spent and the wrong-answer flag are reset before the question is shown.
        q.問題滞在時間 = 0
        q.不正解あり = False
        Dalrorio.問題c.Add(q)
        ' 現在の出題順 is 1-based, so the appended question sits at position Count.
        Dalrorio.問題c.現在の出題順 = Dalrorio.問題c.Count
        Return True
    End Function

    ''' <summary>現在の問題の正誤を記録し、能力値と収束値を推定し直す。</summary>
    Public Sub 解答を記録する(ByVal 正解 As Boolean)
        ' Order matters here. θ and 収束値 are re-estimated before the detail row is made, so the row
        ' records the values after this answer. 問題滞在時間累計 is the sum over earlier rows plus this
        ' question.
        Dim q = Dalrorio.問題c.現在の問題
        ' First throws if the current question is not in the bank.
        Dim item = ItemBank.items.First(Function(x) x.問題ID = q.問題ID)
        ' Stored under the question ID as a string, which EAP推定 matches with CStr(問題ID); 1.0 means
        ' right and 0.0 means wrong.
        recordResponse.Add(CStr(q.問題ID), If(正解, 1.0, 0.0))
        能力値を推定する()
        詳細ログc.Add(New CAT詳細ログ With {
            .NO = recordResponse.items.Count, .問題ID = q.問題ID, .学習分野 = q.学習分野名, .学習内容 = q.学習内容,
            .アプリケーション区分名 = q.アプリケーション区分名, .問題状態 = If(正解, "正解", "不正解"), .不正解あり = q.不正解あり,
            .問題滞在時間 = q.問題滞在時間, .識別力 = item.識別力.Value, .難易度 = item.難易度.Value, .Office区分 = Office区分,
            .response = If(正解, 1.0, 0.0), .theta = θ, .info = item.GetInfo(θ), .収束値 = 収束値,
            .利用者識別子文字列 = Dalrorio.利用者識別子.ToString,
            .問題滞在時間累計 = 詳細ログc.Sum(Function(x) x.問題滞在時間) + q.問題滞在時間})
    End Sub

    ''' <summary>標準正規分布を事前分布とするEAP推定（-4～4を0.1刻み、2パラメタロジスティックモデル）</summary>
    Private Sub 能力値を推定する()
        ' Writes back the {θ, 収束値} pair from the shared estimator.
        Dim r = EAP推定(ItemBank.items, recordResponse, D)
        θ = r(0)
        収束値 = r(1)
    End Sub

    ''' <summary>解答記録から能力値と標準誤差（収束値）を推定する。戻り値は {能力値, 収束値}。</summary>
    Public Shared Function EAP推定(ByVal items As IEnumerable(Of DalrorioCloudService.アイテム), ByVal responses As RecordResponse, ByVal D As Double) As Double()
        ' Accumulators for the posterior weight sum, the sum of t times weight, and the sum of t
        ' squared times weight over the grid.
        Dim 分子 As Double = 0, 分母 As Double = 0, 二乗 As Double = 0
        ' 81 grid points from -4.0 to 4.0 in steps of 0.1.
        For k = -40 To 40
            Dim t = k / 10
            ' Unnormalized standard normal prior; the missing constant cancels in the ratios
            ' below.
            Dim w = Math.Exp(-t * t / 2)
            For Each r In responses.items
                Dim item = items.First(Function(x) CStr(x.問題ID) = r.Key)
                ' Two-parameter logistic probability of a correct answer; at t equal to 難易度 it is
                ' 0.5.
                Dim p = 1 / (1 + Math.Exp(-D * item.識別力.Value * (t - item.難易度.Value)))
                ' A response of 1 multiplies by p, and any other value multiplies by 1 - p.
                w *= If(r.Value = 1, p, 1 - p)
            Next
            分子 += t * w
            二乗 += t * t * w
            分母 += w
        Next
        ' Posterior mean; with no responses the symmetric prior gives 0 and a spread close to 1.
        Dim θ = 分子 / 分母
        ' Posterior SD from the mean of t squared minus the squared mean, floored at 0 so rounding
        ' cannot take the root of a negative number.
        Return {θ, Math.Sqrt(Math.Max(二乗 / 分母 - θ * θ, 0))}
    End Function

    ''' <summary>この PC の科目（CAT科目を除く、学習記録のあるもの）の学習記録（CATログ分析ツールの学習記録）</summary>
    Private Shared Function 学習記録c() As CATLearningRecord()
        ' Includes only non-CAT subjects with at least one learning record row. 習熟度C is what
        ' remains of 問題数; for example, 100, 60 and 25 give 15.
        Return Dalrorio.科目c.Where(Function(k) k.科目マスター IsNot Nothing AndAlso Not k.科目マスター.CAT AndAlso k.LearningRecord.DataTable_LearningRecordデータ.Rows.Count > 0).
            Select(Function(k) New CATLearningRecord With {.科目ID = k.科目ID, .科目名 = k.科目マスター.科目名, .WindowsOrOffice = k.科目マスター.WindowsOrOffice,
                .Word = k.科目マスター.Word, .Excel = k.科目マスター.Excel, .PowerPoint = k.科目マスター.PowerPoint, .WindowsVersion = k.科目マスター.WindowsVersion.ToString,
                .OfficeVersion = k.科目マスター.OfficeVersion.ToString, .最終学習日 = k.LearningRecord.最終学習日, .最終学習時間 = k.LearningRecord.最終学習時間,
                .学習時間 = k.LearningRecord.学習時間_秒, .習熟度A = k.LearningRecord.習熟度A, .習熟度B = k.LearningRecord.習熟度B,
                .習熟度C = k.LearningRecord.問題数 - k.LearningRecord.習熟度A - k.LearningRecord.習熟度B}).ToArray
    End Function

    ''' <summary>
    ''' このOffice区分の試験結果をCATログとしてサーバーに送信する。試験の終わりに呼び、
    ''' 次のOffice区分がある なら 画面遷移区分.試験継続（frm_CAT試験継続）へ進む。
    ''' </summary>
    Public Async Function CATログを送信する(ByVal 終了区分 As 試験終了区分) As Task
        ' 偏差値 is θ × 10 + 50, so θ 0.8 gives 58. Office区分c lists all the test's Office区分 values
        ' joined by commas.
        Dim utid = Dalrorio.利用者識別子
        Dim log As New psService.CATログ With {
            .科目ID = Dalrorio.科目.科目ID, .Office区分 = Office区分, .Office区分c = String.Join(",", m_Office区分c),
            .利用者識別区分 = utid.利用者識別区分, .スクールID = utid.スクールID, .利用者ID = utid.利用者ID, .DalrorioUniqueKey = utid.DalrorioUniqueKey,
            .能力 = θ, .偏差値 = θ * 10 + 50, .収束値 = 収束値, .開始能力 = m_開始能力,
            .反応項目数 = recordResponse.items.Count, .正答数 = recordResponse.items.Where(Function(x) x.Value = 1).Count,
            .試験開始時間 = m_試験開始時間, .試験終了時間 = DateTime.UtcNow, .試験実施時間_秒 = CInt((DateTime.UtcNow - m_試験開始時間).TotalSeconds), .試験終了区分 = 終了区分.ToString,
            .直前CATログID = m_直前CATログID, .直前能力継承有効 = CAT環境設定.直前能力継承有効, .直前問題を出題しない = CAT環境設定.直前問題を出題しない,
            .終了方法_収束値 = CAT環境設定.終了方法_収束値, .終了方法_試験時間 = CAT環境設定.終了方法_試験時間, .終了方法_項目数 = CAT環境設定.終了方法_項目数,
            .試験時間_分 = CAT環境設定.試験時間_分, .項目数 = CAT環境設定.項目数,
            .CAT詳細ログ = CommonCode.DataContractシリアル化ToString(詳細ログc.ToArray), .CATLearningRecords = CommonCode.DataContractシリアル化ToString(学習記録c())}
        Dim sr As New ServiceClientRun
        ' Retries after each ServiceClientRunException. CATログ then holds the server's reply, which
        ' 試験準備 reads when continuing.
        Do
            Try
                CATログ = Await sr.RunFunc1Async(Of psService.CATログ, psService.CATログ)(AddressOf psApp.Service.AddCATログAsync, log, "CATログ")
                Exit Do
            Catch ex As ServiceClientRunException
            End Try
        Loop
    End Function
#End Region

End Class
