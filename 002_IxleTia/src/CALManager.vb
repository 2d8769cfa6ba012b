''' <summary>
''' Holds the CAT and CAL state for the current learner and subject. CAT settings, CAT logs and CAL
''' logs are fetched from the service on first read, cached, and can be replaced through their
''' setters. The target correct-answer probability comes from one of three sources: settings, course
''' or learner. The source is picked from the settings flag, the learner's identification type, the
''' course and the learner's own flag, and the value feeds the ability computation, the message and
''' the form controls. The reference CAT log and deviation come from the cached logs unless an
''' explicit ID or value is set.
''' </summary>
Public Class CALManager
    ''' <summary>現在有効なCAT環境設定（初めて読むときにダウンロードする）</summary>
    Public Property CAT環境設定 As psService.CAT環境設定
        Get
            ' The download runs only while the field is Nothing, so assigning Nothing through the
            ' setter forces a fresh download on the next read.
            If m_CAT環境設定 Is Nothing Then m_CAT環境設定 = CATManager.CAT環境設定をダウンロード()
            Return m_CAT環境設定
        End Get
        Set(value As psService.CAT環境設定)
            m_CAT環境設定 = value
        End Set
    End Property
    Private m_CAT環境設定 As psService.CAT環境設定
    ''' <summary>今回利用者にとって有効なCATログ（参照元のCATのこのOffice区分で、中断・削除でない利用者のログ）</summary>
    Public Property CATログc As psService.CATログ()
        Get
            ' The cache test is on Nothing only, so an empty filtered array stays cached and is
            ' not fetched again.
            If m_CATログc Is Nothing Then
                Dim m = Dalrorio.科目.科目マスター, utid = Dalrorio.利用者識別子
                ' Fetches the CAT logs of the subject master's 参照元のCAT for its CAL_Office区分,
                ' including interrupted sessions, through the 再試行 wrapper; the next line narrows
                ' them to this learner.
                Dim logs = ServiceClientRun.再試行(Function(sr) sr.RunFunc2(Of String, String, psService.CATログ())(AddressOf psApp.Service.GetCATログ_All_中断した試験を含む, m.参照元のCAT, m.CAL_Office区分, "CATログ"))
                ' Keeps this learner's logs whose 試験終了区分 is not "中断" and whose 削除 is not True; a
                ' null 削除 counts as not deleted.
                m_CATログc = logs.Where(Function(x) x.Is利用者識別子(utid) AndAlso x.試験終了区分 <> "中断" AndAlso Not If(x.削除, False)).ToArray
            End If
            Return m_CATログc
        End Get
        Set(value As psService.CATログ())
            m_CATログc = value
        End Set
    End Property
    Private m_CATログc As psService.CATログ()
    ''' <summary>今回利用者にとって有効なCALログ（初めて読むときにダウンロードする）</summary>
    Public Property CALログc As psService.CALログ()
        Get
            If m_CALログc Is Nothing Then m_CALログc = ServiceClientRun.再試行(Function(sr) sr.RunFunc2(Of String, psService.利用者識別子, psService.CALログ())(AddressOf psApp.Service.GetCALログBy利用者識別子, Dalrorio.科目.科目ID, Dalrorio.利用者識別子, "CALログ"))
            Return m_CALログc
        End Get
        Set(value As psService.CALログ())
            m_CALログc = value
        End Set
    End Property
    Private m_CALログc As psService.CALログ()

    ''' <summary>現在のアンケート</summary>
    Public Property アンケート As psService.アンケート

    ''' <summary>現在のアンケート(Dictionary)</summary>
    Public ReadOnly Property アンケートDic As Dictionary(Of String, String)
        Get
            ' Deserialized anew on each read, so edits to the returned dictionary are not written
            ' back to アンケートデータ; with no survey an empty dictionary is returned rather than
            ' Nothing.
            If アンケート IsNot Nothing Then
                Return CommonCode.DataContract非シリアル化FromString(Of Dictionary(Of String, String))(アンケート.アンケートデータ)
            Else
                Return New Dictionary(Of String, String)
            End If
        End Get
    End Property

    ''' <summary>目標正答確率区分</summary>
    Private ReadOnly Property 目標正答確率区分() As 目標正答確率区分
        Get
            ' With the settings flag off, the environment value is used. Otherwise a PremiumSystem
            ' learner on a course that enables the option and has a value uses the course. The
            ' learner's own value is used only when 目標正答確率指定有効利用者 is True, and a Nothing flag
            ' falls through to the environment setting.
            If CAT環境設定.目標正答確率指定有効 = True Then
                If Dalrorio.利用者識別区分 = 利用者識別区分.PremiumSystem Then
                    If psApp.利用者.コースID Is Nothing Then
                        If 目標正答確率指定有効利用者 = True Then
                            Return 目標正答確率区分.利用者_プレミアムシステム有効
                        Else
                            Return 目標正答確率区分.環境設定
                        End If
                    Else
                        If If(psApp.コース.目標正答確率指定有効, False) = True AndAlso psApp.コース.目標正答確率指定値 IsNot Nothing Then
                            Return 目標正答確率区分.コース
                        ElseIf 目標正答確率指定有効利用者 = True Then
                            Return 目標正答確率区分.利用者_プレミアムシステム有効
                        Else
                            Return 目標正答確率区分.環境設定
                        End If
                    End If
                Else
                    If 目標正答確率指定有効利用者 = True Then
                        Return 目標正答確率区分.利用者_プレミアムシステム無効
                    Else
                        Return 目標正答確率区分.環境設定
                    End If
                End If
            Else
                Return 目標正答確率区分.環境設定
            End If
        End Get
    End Property

    ''' <summary>
    ''' Unlike 目標正答確率区分 this ignores the learner's own flag, so with the settings flag on every
    ''' non-course case lands on a learner category even if the learner has not enabled it.
    ''' </summary>
    Public ReadOnly Property 目標正答確率初期設定区分() As 目標正答確率区分
        Get
            If CAT環境設定.目標正答確率指定有効 = True Then
                If Dalrorio.利用者識別区分 = 利用者識別区分.PremiumSystem Then
                    If psApp.利用者.コースID Is Nothing Then
                        Return 目標正答確率区分.利用者_プレミアムシステム有効
                    Else
                        If If(psApp.コース.目標正答確率指定有効, False) = True AndAlso psApp.コース.目標正答確率指定値 IsNot Nothing Then
                            Return 目標正答確率区分.コース
                        Else
                            Return 目標正答確率区分.利用者_プレミアムシステム有効
                        End If
                    End If
                Else
                    Return 目標正答確率区分.利用者_プレミアムシステム無効
                End If
            Else
                Return 目標正答確率区分.環境設定
            End If
        End Get
    End Property

    ''' <summary>目標正答確率結果</summary>
    Public ReadOnly Property 目標正答確率結果() As Double
        Get
            ' The values are fractions; 目標正答確率メッセージ and the track bar multiply them by 100 for
            ' display.
            Select Case 目標正答確率区分
                Case 目標正答確率区分.環境設定
                    Return CAT環境設定.目標正答確率
                Case 目標正答確率区分.コース
                    Return psApp.コース.目標正答確率指定値
                Case 目標正答確率区分.利用者_プレミアムシステム有効, 目標正答確率区分.利用者_プレミアムシステム無効
                    Return 目標正答確率指定値利用者
                Case Else
                    Throw New Exception("目標正答確率区分が不適切です")
            End Select
        End Get
    End Property

    ''' <summary>目標正答確率に対応する能力値</summary>
    Public Function 目標正答確率能力値(ByVal 難易度 As Double, ByVal 識別力 As Double) As Double
        ' Inverts the logistic curve P = 1 / (1 + exp(-D·識別力·(θ − 難易度))) to find the ability θ at
        ' which P equals the target. A target of 0.5 gives ln(1) = 0, so θ = 難易度. A target of 0.8
        ' with D·識別力 = 2 gives ln(0.25)/2 ≈ −0.693, so θ = 難易度 + 0.693. The target must lie
        ' strictly between 0 and 1; at 1 the logarithm is −Infinity and θ becomes +Infinity.
        Return 難易度 - (Math.Log(1 / 目標正答確率結果 - 1, Math.E) / (CAT環境設定.D * 識別力))
    End Function

    ''' <summary>基準CAT指定有効</summary>
    Public ReadOnly Property 基準CAT指定有効() As Boolean
        Get
            Return 基準CATログID.HasValue
        End Get
    End Property

    ''' <summary>基準CATID</summary>
    Public Property 基準CATログID As Integer?

    ''' <summary>基準CATログ</summary>
    Public ReadOnly Property 基準CATログ() As psService.CATログ
        Get
            ' An explicit ID returns the matching cached log, or Nothing if none matches. Without
            ' one, the log with the highest CATログID is used, which needs CATログc to be non-empty
            ' because Max throws on an empty sequence.
            If 基準CATログID IsNot Nothing Then
                Return (From x In CATログc Where x.CATログID = 基準CATログID).FirstOrDefault()
            Else
                Dim MaxLogID = (From x In CATログc).Max(Function(x) x.CATログID)
                Return (From x In CATログc Where x.CATログID = MaxLogID).FirstOrDefault()
            End If
        End Get
    End Property

    ''' <summary>基準CAT偏差値を指定する</summary>
    Public Property 基準CAT偏差値を指定する As Boolean

    ''' <summary>基準CAT偏差値指定値</summary>
    Public Property 基準CAT偏差値指定値 As Double

    ''' <summary>基準CAT偏差値 (基準CATの偏差値)</summary>
    Public ReadOnly Property 基準CAT偏差値() As Double
        Get
            ' An explicitly given value takes precedence over the deviation of the log chosen by
            ' 基準CATログ.
            If 基準CAT偏差値を指定する Then
                Return 基準CAT偏差値指定値
            Else
                Return 基準CATログ.偏差値
            End If
        End Get
    End Property

    ''' <summary>
    ''' 目標正答確率を指定するにチェックが入るか
    ''' </summary>
    Public Property 目標正答確率指定有効コース As Boolean?

    ''' <summary>
    ''' 目標正答確率指定値(コース)
    ''' </summary>
    Public Property 目標正答確率指定値コース As Double?

    ''' <summary>
    ''' 目標正答確率を指定するにチェックが入るか
    ''' </summary>
    Public Property 目標正答確率指定有効利用者 As Boolean?

    ''' <summary>
    ''' 目標正答確率指定値(利用者)
    ''' </summary>
    Public Property 目標正答確率指定値利用者 As Double?

    ''' <summary>
    ''' 目標正答確率メッセージを取得
    ''' </summary>
    Public Function 目標正答確率メッセージ() As String
        目標正答確率メッセージ = ""

        目標正答確率メッセージ &= Dalrorio.CALManager.目標正答確率結果 * 100 & "%　"

        目標正答確率メッセージ &= Dalrorio.科目マスター.科目.問題ALLc.CAL対象問題数 & "問"
    End Function

    ''' <summary>
    ''' 目標正答確率指定関連コントロールの初期設定
    ''' </summary>
    Public Sub 目標正答確率指定管理者関連_初期設定(ByVal コース As psService.コース, ByRef ck目標正答確率を指定する As CheckBox, ByRef TrackBar目標正答確率指定値 As TrackBar, ByRef lbl目標正答確率指定値 As Label, ByRef lbl正答確率低い As Label, ByRef lbl正答確率高い As Label)
        '目標正答確率がコースおよび利用者設定で指定できるか
        If コース IsNot Nothing AndAlso If(CAT環境設定.目標正答確率指定有効, False) = True Then
            ' Reached only when a course is given and the settings allow a target probability; the
            ' checkbox mirrors the course's flag.
            ck目標正答確率を指定する.Enabled = True
            If コース.目標正答確率指定有効 = True Then
                ck目標正答確率を指定する.Checked = True
                If コース.目標正答確率指定値 IsNot Nothing Then
                    ' The course value is a fraction, so 0.65 becomes 65 on the track bar and
                    ' "65%" on the label; a value outside the track bar's Minimum to Maximum range
                    ' makes the assignment throw.
                    TrackBar目標正答確率指定値.Value = CInt(コース.目標正答確率指定値 * 100)
                    lbl目標正答確率指定値.Text = TrackBar目標正答確率指定値.Value & "%"
                Else
                    ' A course that enables the option without a value starts from the environment
                    ' setting's probability.
                    TrackBar目標正答確率指定値.Value = CAT環境設定.目標正答確率 * 100
                    lbl目標正答確率指定値.Text = TrackBar目標正答確率指定値.Value & "%"
                End If
            Else
                ck目標正答確率を指定する.Checked = False
                TrackBar目標正答確率指定値.Value = CAT環境設定.目標正答確率 * 100
                lbl目標正答確率指定値.Text = TrackBar目標正答確率指定値.Value & "%"
            End If
            ck目標正答確率を指定する.Visible = True
            TrackBar目標正答確率指定値.Visible = True
            lbl目標正答確率指定値.Visible = True
            lbl正答確率低い.Visible = True
            lbl正答確率高い.Visible = True
        Else
            ' With no course, or with the setting off or Nothing, the five controls are hidden and
            ' their values are left unchanged.
            ck目標正答確率を指定する.Visible = False
            TrackBar目標正答確率指定値.Visible = False
            lbl目標正答確率指定値.Visible = False
            lbl正答確率低い.Visible = False
            lbl正答確率高い.Visible = False
        End If
    End Sub

End Class
