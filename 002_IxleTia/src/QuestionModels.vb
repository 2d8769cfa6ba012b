' Questions and learning: wrappers over the current subject's DalrorioCloudService.QuestionData
' (like 学習分野, 設問判定, 問題スライド), the question lists of a subject and of a study run, and the run.

''' <summary>One question of a subject, found by 問題ID in the subject's question data.</summary>
Partial Public Class 問題
    Private ReadOnly m_Parent As 科目
    Private ReadOnly m_Keys() As Object

    Public Sub New(ByVal Keys() As Object, ByVal Parent As 科目)
        m_Keys = Keys
        m_Parent = Parent
    End Sub

    Public Sub 更新()
        m_Parent.DalrorioCloudQuestionDataシリアル化()
    End Sub

    Public ReadOnly Property DalrorioCloudObj As DalrorioCloudService.問題
        Get
            Return m_Parent.DalrorioCloudQuestionData.問題.Where(Function(x) x.問題ID = m_Keys(0)).FirstOrDefault
        End Get
    End Property

    Public ReadOnly Property 科目 As 科目
        Get
            Return m_Parent
        End Get
    End Property

#Region "DalrorioCloudObjのプロパティアクセサ"
    Public ReadOnly Property 問題ID As Integer
        Get
            Return DalrorioCloudObj.問題ID
        End Get
    End Property
    Public ReadOnly Property 科目ID As String
        Get
            Return DalrorioCloudObj.科目ID
        End Get
    End Property
    Public Property 学習内容 As String
        Get
            Return DalrorioCloudObj.学習内容
        End Get
        Set(value As String)
            DalrorioCloudObj.学習内容 = value
        End Set
    End Property
    Public Property 問題文 As String
        Get
            Return DalrorioCloudObj.問題文
        End Get
        Set(value As String)
            DalrorioCloudObj.問題文 = value
        End Set
    End Property
    Public Property 問題文フォント As String
        Get
            Return DalrorioCloudObj.問題文フォント
        End Get
        Set(value As String)
            DalrorioCloudObj.問題文フォント = value
        End Set
    End Property
    Public Property ファイル名 As String
        Get
            Return DalrorioCloudObj.ファイル名
        End Get
        Set(value As String)
            DalrorioCloudObj.ファイル名 = value
        End Set
    End Property
    Public Property 課題ファイル名 As String
        Get
            Return DalrorioCloudObj.課題ファイル名
        End Get
        Set(value As String)
            DalrorioCloudObj.課題ファイル名 = value
        End Set
    End Property
    Public Property 表示順 As Integer?
        Get
            Return DalrorioCloudObj.表示順
        End Get
        Set(value As Integer?)
            DalrorioCloudObj.表示順 = value
        End Set
    End Property
    Public Property 出題しない As Boolean
        Get
            Return NothingToAnyValue(Of Boolean)(DalrorioCloudObj.出題しない, False)
        End Get
        Set(value As Boolean)
            DalrorioCloudObj.出題しない = value
        End Set
    End Property
    Public Property 再起動 As Boolean
        Get
            Return NothingToAnyValue(Of Boolean)(DalrorioCloudObj.再起動, False)
        End Get
        Set(value As Boolean)
            DalrorioCloudObj.再起動 = value
        End Set
    End Property
    Public Property タスクバーを表示 As Boolean
        Get
            Return NothingToAnyValue(Of Boolean)(DalrorioCloudObj.タスクバーを表示, False)
        End Get
        Set(value As Boolean)
            DalrorioCloudObj.タスクバーを表示 = value
        End Set
    End Property
    Public Property アプリケーション区分 As アプリケーション区分
        Get
            Return NothingToAnyValue(Of Integer)(DalrorioCloudObj.アプリケーション区分, 0)
        End Get
        Set(value As アプリケーション区分)
            DalrorioCloudObj.アプリケーション区分 = value
        End Set
    End Property
    Public Property 学習分野ID As Integer?
        Get
            Return DalrorioCloudObj.学習分野ID
        End Get
        Set(value As Integer?)
            DalrorioCloudObj.学習分野ID = value
        End Set
    End Property
    Public Property Simulation基準ID As String
        Get
            Return DalrorioCloudObj.Simulation基準ID
        End Get
        Set(value As String)
            DalrorioCloudObj.Simulation基準ID = value
        End Set
    End Property
    Public ReadOnly Property SimulationArgmentsSetup As String
        Get
            Return DalrorioCloudObj.SimulationArgmentsSetup
        End Get
    End Property
    Public ReadOnly Property SimulationArgmentsRemove As String
        Get
            Return DalrorioCloudObj.SimulationArgmentsRemove
        End Get
    End Property
    Public ReadOnly Property SimulationArgments判定 As String
        Get
            Return DalrorioCloudObj.SimulationArgments判定
        End Get
    End Property
    Public ReadOnly Property Simulationコメントを表示しない As Boolean
        Get
            Return NothingToAnyValue(Of Boolean)(DalrorioCloudObj.Simulationコメントを表示しない, False)
        End Get
    End Property
    Public ReadOnly Property 参照元の科目ID As String
        Get
            Return DalrorioCloudObj.参照元の科目ID
        End Get
    End Property
    Public ReadOnly Property 参照元の問題ID As Integer?
        Get
            Return DalrorioCloudObj.参照元の問題ID
        End Get
    End Property
#End Region

    Public ReadOnly Property アプリケーション区分名 As String
        Get
            Return アプリケーション区分.ToString
        End Get
    End Property

    Public ReadOnly Property 学習分野名 As String
        Get
            Dim k = m_Parent.DalrorioCloudQuestionData.学習分野.Where(Function(x) x.学習分野ID = 学習分野ID.GetValueOrDefault(-1)).FirstOrDefault
            Return If(k Is Nothing, "", k.学習分野名)
        End Get
    End Property

    ''' <summary>The explanation files: Guide\&lt;科目ID&gt;.&lt;問題ID&gt;.*.&lt;見出&gt;.*, in name order.</summary>
    Public ReadOnly Property 解説見出 As ArrayList
        Get
            Return New ArrayList(問題別ファイル(DalrorioPath.Guide, 科目ID))
        End Get
    End Property

    ''' <summary>The teacher's guide pages of this question: Instruction\&lt;指導書の科目ID&gt;.&lt;問題ID&gt;.*.</summary>
    Public ReadOnly Property 指導書mht As String()
        Get
            Return 問題別ファイル(DalrorioPath.Instruction, m_Parent.搭載されている指導書の科目ID)
        End Get
    End Property

    ''' <summary>Files of a folder named &lt;科目ID&gt;.&lt;問題ID&gt;.… (the second part compared as a number).</summary>
    Private Function 問題別ファイル(ByVal 場所 As DalrorioPath, ByVal 対象科目ID As String) As String()
        Dim dir As String = GetPath(場所, "")
        If 対象科目ID = "" OrElse Not IO.Directory.Exists(dir) Then Return New String() {}
        Return IO.Directory.GetFiles(dir, 対象科目ID & ".*").Where(
            Function(f)
                Dim s = IO.Path.GetFileName(f).Split("."c)
                Return s.Length > 2 AndAlso IsNumeric(s(1)) AndAlso CDbl(s(1)) = 問題ID
            End Function).OrderBy(Function(f) f).ToArray
    End Function

    ''' <summary>Plays the demo (Demo\&lt;科目ID&gt;.&lt;問題ID&gt;.*) in the program its file type is registered to.</summary>
    Public Sub デモを再生()
        Dim f = 問題別ファイル(DalrorioPath.Demo, 科目ID).FirstOrDefault
        If f Is Nothing Then
            MsgBox("この問題の動画はありません。", MsgBoxStyle.Information)
        Else
            Process.Start(f)
        End If
    End Sub

    ''' <summary>True for a question put into the run from another question's links.</summary>
    Public Property 関連問題かどうか As Boolean
    Public Property 関連先の科目ID As String
    Public Property 関連先の問題ID As Integer

    ''' <summary>The position of the question in the current run (1-based; 0 when not in it).</summary>
    Public ReadOnly Property 出題順 As Integer
        Get
            Return Dalrorio.問題c.IndexOf(Me) + 1
        End Get
    End Property

#Region "学習情報"
    Public ReadOnly Property 習熟度 As String
        Get
            Return m_Parent.習熟度c.Get習熟度(問題ID)
        End Get
    End Property
    Public ReadOnly Property 習熟度カラー_BackColor As System.Drawing.Color
        Get
            Return m_Parent.習熟度c.Get習熟度カラー_BackColor(問題ID)
        End Get
    End Property
    Public ReadOnly Property 習熟度カラー_ForeColor As System.Drawing.Color
        Get
            Return m_Parent.習熟度c.Get習熟度カラー_ForeColor(問題ID)
        End Get
    End Property
    Public ReadOnly Property 習熟度イメージ_Maru As System.Drawing.Bitmap
        Get
            Return m_Parent.習熟度c.Get習熟度イメージ_Maru(問題ID)
        End Get
    End Property
    Public Sub 習熟度アップ()
        m_Parent.習熟度c.習熟度アップ(問題ID)
    End Sub
    Public Sub 習熟度ダウン()
        m_Parent.習熟度c.習熟度ダウン(問題ID)
    End Sub
    Public Property ふせん As Boolean
        Get
            Return m_Parent.ふせんc.Getふせん(問題ID)
        End Get
        Set(value As Boolean)
            m_Parent.ふせんc.Setふせん(問題ID, value)
        End Set
    End Property
    Public Property コメント As String
        Get
            Return m_Parent.コメントc.Getコメント(問題ID)
        End Get
        Set(value As String)
            m_Parent.コメントc.Setコメント(問題ID, value)
        End Set
    End Property
    Public Property 解説を見た As Boolean
    Public Property 不正解あり As Boolean
    Public Property 問題制限時間 As Integer
    Public Property 問題残り時間 As Integer?
    Public Property 問題滞在時間 As Integer
    Public Property 正答数_問題ログ As Integer
    Public Property 誤答数_問題ログ As Integer
    Public Property 問題フォームを最大化 As Boolean
    Public Property 問題状態 As 問題状態区分
    Public Property 問題タイムオーバー As Boolean

    Public Property 正誤 As Boolean
    Public Property 判定コメント As String = ""
    ''' <summary>The share of sub-questions (設問) answered right at the last judging (0 to 1).</summary>
    Public Property 設問判定_正答率 As Double
    Public Property 判定後処理区分 As 判定後処理区分

    ''' <summary>
    ''' Judges the learner's work: a simulation by its Simulation基準, an Office question per 設問
    ''' (right when one of its 設問判定 passes). Sets 正誤, 判定コメント (the comments of the wrong
    ''' 設問, or the simulation's reasons), 設問判定_正答率 and 判定後処理区分: a right answer raises
    ''' the mastery (to A: 正解アップSpecial) unless it is A already (正解) or the question was answered
    ''' wrong before in this run (正解_連続アップ不可); a wrong answer lowers it once a run (不正解_ダウン).
    ''' </summary>
    Public Sub 判定()
        Dim 正解数 As Integer = 0, 設問数 As Integer = 0
        Dim コメント As New List(Of String)
        If シミュレーションかどうか Then
            Dim NG理由 As String = Dalrorio.App構造.Simulation構造.Simulation基準.判定(SimulationArgments判定)
            設問数 = 1
            If NG理由 = "" Then 正解数 = 1 Else コメント.Add(NG理由)
        Else
            ' XML checks read the saved file's parts (AdminData\XmlJudgment): save and unzip it first.
            If 設問c.Cast(Of 設問).Any(Function(k) k.設問判定c.Cast(Of 設問判定).Any(Function(h) h.Xml判定かどうか)) Then Dalrorio.Xml判定_OpenFiles()
            For Each k As 設問 In 設問c
                設問数 += 1
                Dim 判定c = k.設問判定c.Cast(Of 設問判定)().ToList
                If 判定c.Count = 0 OrElse 判定c.Any(Function(h) h.判定()) Then
                    正解数 += 1
                Else
                    コメント.AddRange(判定c.Select(Function(h) h.判定コメント).Where(Function(c) c <> ""))
                End If
            Next
        End If
        設問判定_正答率 = If(設問数 = 0, 1, 正解数 / 設問数)
        正誤 = (正解数 = 設問数)
        判定コメント = String.Join(vbCrLf, コメント)
        Dim 直前の不正解 As Boolean = 不正解あり
        If 正誤 Then
            If 習熟度 = "A" Then
                判定後処理区分 = 判定後処理区分.正解
            ElseIf 直前の不正解 Then
                判定後処理区分 = 判定後処理区分.正解_連続アップ不可
            ElseIf 習熟度 = "B" Then
                判定後処理区分 = 判定後処理区分.正解アップSpecial
            Else
                判定後処理区分 = 判定後処理区分.正解アップ
            End If
        Else
            不正解あり = True
            If 直前の不正解 OrElse (習熟度 <> "A" AndAlso 習熟度 <> "B") Then
                判定後処理区分 = 判定後処理区分.不正解
            Else
                判定後処理区分 = 判定後処理区分.不正解_ダウン
            End If
        End If
        問題状態 = 問題状態区分.解答済
    End Sub

    ''' <summary>The completion example: CompletionExample\&lt;科目ID&gt;.&lt;問題ID&gt;.* ("" when there is none).</summary>
    Public ReadOnly Property 完成例 As String
        Get
            Dim dir As String = GetPath(DalrorioPath.CompletionExample)
            If Not IO.Directory.Exists(dir) Then Return ""
            Return If(IO.Directory.GetFiles(dir, 科目ID & "." & 問題ID & ".*").FirstOrDefault, "")
        End Get
    End Property
    Public ReadOnly Property 完成例があるかどうか As Boolean
        Get
            Return 完成例 <> ""
        End Get
    End Property
#End Region

#Region "問題の設定"
    Private ReadOnly Property シミュレーションかどうか As Boolean
        Get
            Return アプリケーション区分 = アプリケーション区分.シミュレーション
        End Get
    End Property

    ''' <summary>
    ''' Prepares the question in the open application: a simulation gets SimulationArgmentsSetup,
    ''' an Office question runs the setup of each sub-question's settings and criteria.
    ''' </summary>
    Public Sub Setup()
        If シミュレーションかどうか Then
            Dalrorio.App構造.Simulation構造.Simulation基準.Setup(SimulationArgmentsSetup)
            Exit Sub
        End If
        For Each k As 設問 In 設問c
            For Each s As 設問設定 In k.設問設定c
                s.Setup()
            Next
            For Each h As 設問判定 In k.設問判定c
                h.Setup()
            Next
        Next
    End Sub

    ''' <summary>The settings' clean-up right after Setup (Office questions only).</summary>
    Public Sub SetupRemove()
        If シミュレーションかどうか Then Exit Sub
        For Each k As 設問 In 設問c
            For Each s As 設問設定 In k.設問設定c
                s.SetupRemove()
            Next
        Next
    End Sub

    ''' <summary>Undoes Setup when the learner leaves the question.</summary>
    Public Sub Remove()
        If シミュレーションかどうか Then
            Dalrorio.App構造.Simulation構造.Simulation基準.Remove(SimulationArgmentsRemove)
            Exit Sub
        End If
        For Each k As 設問 In 設問c
            For Each h As 設問判定 In k.設問判定c
                h.Remove()
            Next
            For Each s As 設問設定 In k.設問設定c
                s.Remove()
            Next
        Next
    End Sub
#End Region

    ''' <summary>The links of this question (for a related question: none of its own are listed).</summary>
    Public ReadOnly Property 関連問題c As 関連問題c
        Get
            Return New 関連問題c(Me, m_Parent.問題c)
        End Get
    End Property

    Private m_問題スライドc As 問題スライドc
    Public ReadOnly Property 問題スライドc As 問題スライドc
        Get
            If m_問題スライドc Is Nothing Then m_問題スライドc = New 問題スライドc(Me)
            Return m_問題スライドc
        End Get
    End Property

    Private m_設問c As 設問c
    Public ReadOnly Property 設問c As 設問c
        Get
            If m_設問c Is Nothing Then m_設問c = New 設問c(Me)
            Return m_設問c
        End Get
    End Property

End Class

''' <summary>Every question of one subject (all of its question data), rebuilt after binding.</summary>
Public Class 問題ALLc
    Inherits List(Of 問題)

    Private ReadOnly m_Parent As 科目

    Public Sub New(ByVal Parent As 科目)
        m_Parent = Parent
        Rebuild()
    End Sub

    Public Sub Rebuild()
        Clear()
        If m_Parent.DalrorioCloudQuestionData?.問題 Is Nothing Then Exit Sub
        For Each q In m_Parent.DalrorioCloudQuestionData.問題.OrderBy(Function(x) If(x.表示順, Integer.MaxValue)).ThenBy(Function(x) x.問題ID)
            Add(New 問題({q.問題ID}, m_Parent))
        Next
    End Sub

    Public Function FindBy問題ID(ByVal 問題ID As Integer) As 問題
        Return Me.FirstOrDefault(Function(x) x.問題ID = 問題ID)
    End Function

    ''' <summary>How many questions stand at A, B and C (a question without a row is C), with the sticky notes.</summary>
    Public ReadOnly Property 習熟度構成 As 習熟度構成
        Get
            Dim k As New 習熟度構成
            For Each q In Me
                Select Case q.習熟度
                    Case "A" : k.習熟度A += 1
                    Case "B" : k.習熟度B += 1
                    Case Else : k.習熟度C += 1
                End Select
                If q.ふせん Then k.ふせん数 += 1
                If q.コメント <> "" Then k.コメント数 += 1
            Next
            Return k
        End Get
    End Property

    ''' <summary>The questions a CAL subject studies: those not excluded from setting.</summary>
    Public ReadOnly Property CAL対象問題数 As Integer
        Get
            Return Me.Where(Function(x) Not x.出題しない).Count
        End Get
    End Property
End Class

''' <summary>
''' The questions of one study run in their order (built for the chosen mode), with the question
''' now shown.
''' </summary>
Public Class 問題c
    Inherits List(Of 問題)

    Private ReadOnly m_Parent As 科目
    Private m_現在の出題順 As Integer

    Public Sub New(ByVal Parent As 科目)
        m_Parent = Parent
    End Sub

    ''' <summary>
    ''' Picks the subject's questions for the mode: all that are set (標準, 試験), those not yet at A
    ''' (クリア, アドベンチャー), those with a sticky note (ふせん) or a comment (コメント).
    ''' </summary>
    Public Sub Build(ByVal 学習モード As 学習モード区分)
        Clear()
        m_現在の出題順 = 0
        For Each q In m_Parent.問題ALLc.Where(Function(x) Not x.出題しない)
            Select Case 学習モード
                Case 学習モード区分.クリアモード, 学習モード区分.アドベンチャーモード
                    If q.習熟度 = "A" Then Continue For
                Case 学習モード区分.ふせんモード
                    If Not q.ふせん Then Continue For
                Case 学習モード区分.コメントモード
                    If q.コメント = "" Then Continue For
            End Select
            Add(q)
        Next
    End Sub

    ''' <summary>The run of a direct link: the given questions in the given order.</summary>
    Public Sub Build_ダイレクト問題表示(ByVal 問題ID() As Integer)
        Clear()
        For Each id In 問題ID
            Dim q = m_Parent.問題ALLc.FindBy問題ID(id)
            If q IsNot Nothing Then Add(q)
        Next
        m_現在の出題順 = If(Count = 0, 0, 1)
    End Sub

    Public Function FindBy問題ID(ByVal 問題ID As Integer) As 問題
        Return Me.FirstOrDefault(Function(x) x.問題ID = 問題ID)
    End Function

    ''' <summary>Moves to the question at 出題順 (1-based), keeping the one shown so far as 直前の問題.</summary>
    Public Property 現在の出題順 As Integer
        Get
            Return m_現在の出題順
        End Get
        Set(value As Integer)
            直前の問題 = 現在の問題
            m_現在の出題順 = value
        End Set
    End Property

    Public ReadOnly Property 現在の問題 As 問題
        Get
            If m_現在の出題順 < 1 OrElse m_現在の出題順 > Count Then Return Nothing
            Return Me(m_現在の出題順 - 1)
        End Get
    End Property

    Public Property 直前の問題 As 問題

    ''' <summary>Where the run was when the learner went to related questions.</summary>
    Public Property 関連元の出題順 As Integer

    Public ReadOnly Property 関連元の問題 As 問題
        Get
            If 関連元の出題順 < 1 OrElse 関連元の出題順 > Count Then Return Nothing
            Return Me(関連元の出題順 - 1)
        End Get
    End Property

    ''' <summary>Replaces the related questions at the end of the run by those of the links given.</summary>
    Public Sub 関連問題Add(ByVal 関連問題c As 関連問題c)
        RemoveAll(Function(x) x.関連問題かどうか)
        For Each k In 関連問題c
            Dim q = k.関連先の問題
            If q IsNot Nothing Then Add(q)
        Next
    End Sub
    Public Property 問題準備中 As Boolean
    Public Property スキップ数 As Integer

    ''' <summary>The first question of the run is set: every question of the run starts unanswered.</summary>
    Public Sub 最初の問題の設定()
        For Each q In Me
            q.問題状態 = 問題状態区分.未解答
            q.不正解あり = False
            q.解説を見た = False
            q.問題滞在時間 = 0
            q.正答数_問題ログ = 0
            q.誤答数_問題ログ = 0
            q.問題タイムオーバー = False
        Next
        スキップ数 = 0
    End Sub

    ''' <summary>Another question is set: the one left unanswered counts as skipped.</summary>
    Public Sub 更新した問題の設定()
        If 直前の問題 IsNot Nothing AndAlso 直前の問題 IsNot 現在の問題 AndAlso 直前の問題.問題状態 = 問題状態区分.未解答 Then
            直前の問題.問題状態 = 問題状態区分.スキップ中
        End If
        スキップ数 = Where(Function(x) x.問題状態 = 問題状態区分.スキップ中).Count
    End Sub

    ''' <summary>The run of a judgment inspection: every Office question set for study, in order.</summary>
    Public Sub 判定検査用にReBuild()
        Clear()
        AddRange(m_Parent.問題ALLc.Where(Function(x) Not x.出題しない AndAlso x.アプリケーション区分 <> アプリケーション区分.シミュレーション))
        m_現在の出題順 = 0
    End Sub
End Class

''' <summary>A link from a question to a question of the same or another subject (関連問題 of the question data).</summary>
Public Class 関連問題
    Private ReadOnly m_Data As DalrorioCloudService.関連問題
    Private ReadOnly m_Parent As 関連問題c

    Public Sub New(ByVal Data As DalrorioCloudService.関連問題, ByVal Parent As 関連問題c)
        m_Data = Data
        m_Parent = Parent
    End Sub

    Public ReadOnly Property 関連先の科目ID As String
        Get
            Return m_Data.関連先の科目ID
        End Get
    End Property
    Public ReadOnly Property 関連先の問題ID As Integer
        Get
            Return m_Data.関連先の問題ID
        End Get
    End Property

    Private ReadOnly Property 関連先の科目マスター As 科目マスター
        Get
            Return Dalrorio.科目マスターc.FindBy科目ID(関連先の科目ID)
        End Get
    End Property

    ''' <summary>The linked question (a new wrapper marked as related), Nothing when its subject or question is not here.</summary>
    Public ReadOnly Property 関連先の問題 As 問題
        Get
            Dim k = Dalrorio.科目c.FindBy科目ID(関連先の科目ID)
            If k Is Nothing OrElse k.DalrorioCloudQuestionData?.問題 Is Nothing OrElse k.問題ALLc.FindBy問題ID(関連先の問題ID) Is Nothing Then Return Nothing
            Return New 問題({関連先の問題ID}, k) With {.関連問題かどうか = True, .関連先の科目ID = 関連先の科目ID, .関連先の問題ID = 関連先の問題ID}
        End Get
    End Property

    Public ReadOnly Property 学習内容 As String
        Get
            Return If(関連先の問題?.学習内容, "")
        End Get
    End Property

    Public ReadOnly Property 科目名 As String
        Get
            Return If(関連先の科目マスター?.科目名, 関連先の科目ID)
        End Get
    End Property

    Public ReadOnly Property 科目ステータス区分 As 科目ステータス区分
        Get
            Return If(関連先の科目マスター Is Nothing, 科目ステータス区分.非表示科目, 関連先の科目マスター.科目ステータス区分)
        End Get
    End Property

    ''' <summary>Empty when the linked question can be opened; otherwise why not.</summary>
    Public ReadOnly Property 科目ステータス区分表示 As String
        Get
            Select Case 科目ステータス区分
                Case 科目ステータス区分.認証済, 科目ステータス区分.インストール済
                    Return If(関連先の問題 Is Nothing, "この問題は存在しません", "")
                Case Else
                    Return "この科目はインストールされていません"
            End Select
        End Get
    End Property

    ''' <summary>The place the linked question takes in the run once 問題c.関連問題Add has added the links.</summary>
    Public ReadOnly Property 関連の出題順 As Integer
        Get
            Return m_Parent.関連の出題順(Me)
        End Get
    End Property
End Class

''' <summary>The links of one question (関連元 = the question).</summary>
Public Class 関連問題c
    Inherits List(Of 関連問題)
    Private ReadOnly m_Run As 問題c

    Public Sub New(ByVal Parent As 問題, ByVal Run As 問題c)
        m_Run = Run
        If Parent.科目.DalrorioCloudQuestionData?.関連問題 Is Nothing Then Exit Sub
        For Each x In Parent.科目.DalrorioCloudQuestionData.関連問題.Where(Function(r) r.関連元の科目ID = Parent.科目ID AndAlso r.関連元の問題ID = Parent.問題ID)
            Add(New 関連問題(x, Me))
        Next
    End Sub

    Friend Function 関連の出題順(ByVal k As 関連問題) As Integer
        Return m_Run.Where(Function(x) Not x.関連問題かどうか).Count + Where(Function(x) x.関連先の問題 IsNot Nothing).ToList.IndexOf(k) + 1
    End Function
End Class

''' <summary>One study run of the current subject.</summary>
Partial Public Class 学習
    Private ReadOnly m_Parent As 科目

    Public Sub New(ByVal Parent As 科目)
        m_Parent = Parent
    End Sub

    Public Property 学習モード As 学習モード区分
    Public Property 学習経過時間 As Integer
    Public Property 判定検査モード区分 As 判定検査モード区分
    Public Property 試験終了区分 As 試験終了区分

    ''' <summary>Starts the run on the questions listed (問題c) at 問題ID (-1: the first).</summary>
    Public Sub 学習開始(ByVal 問題ID As Integer)
        学習経過時間 = 0
        With m_Parent.問題c
            .現在の出題順 = Math.Max(.FindIndex(Function(x) x.問題ID = 問題ID) + 1, If(.Count = 0, 0, 1))
            .直前の問題 = Nothing
        End With
    End Sub
End Class

''' <summary>One sub-question (設問) of a question.</summary>
Public Class 設問
    Private ReadOnly m_Keys() As Object
    Public Sub New(ByVal Keys() As Object)
        m_Keys = Keys
    End Sub
    Public Sub 更新()
        Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
    End Sub
    Public ReadOnly Property DalrorioCloudObj As DalrorioCloudService.設問
        Get
            Return DalrorioCloudQuestionData.設問.Where(Function(x) x.問題ID = m_Keys(0) AndAlso x.設問ID = m_Keys(1)).FirstOrDefault
        End Get
    End Property
    Public ReadOnly Property 問題ID As Integer
        Get
            Return DalrorioCloudObj.問題ID
        End Get
    End Property
    Public ReadOnly Property 設問ID As Integer
        Get
            Return DalrorioCloudObj.設問ID
        End Get
    End Property
    Public ReadOnly Property 科目ID As String
        Get
            Return DalrorioCloudObj.科目ID
        End Get
    End Property
    Public Property 基礎問題ID As Integer?
        Get
            Return DalrorioCloudObj.基礎問題ID
        End Get
        Set(value As Integer?)
            DalrorioCloudObj.基礎問題ID = value
        End Set
    End Property
    Public Property 設問判定結合 As String
        Get
            Return DalrorioCloudObj.設問判定結合
        End Get
        Set(value As String)
            DalrorioCloudObj.設問判定結合 = value
        End Set
    End Property
    Public Property 評価スキルID As Integer?
        Get
            Return DalrorioCloudObj.評価スキルID
        End Get
        Set(value As Integer?)
            DalrorioCloudObj.評価スキルID = value
        End Set
    End Property
    Public Property 評価タスクID As Integer?
        Get
            Return DalrorioCloudObj.評価タスクID
        End Get
        Set(value As Integer?)
            DalrorioCloudObj.評価タスクID = value
        End Set
    End Property
    Public Property Arg1 As String
        Get
            Return DalrorioCloudObj.Arg1
        End Get
        Set(value As String)
            DalrorioCloudObj.Arg1 = value
        End Set
    End Property
    Public Property Arg2 As String
        Get
            Return DalrorioCloudObj.Arg2
        End Get
        Set(value As String)
            DalrorioCloudObj.Arg2 = value
        End Set
    End Property
    Private m_設問判定c As 設問判定c
    Public ReadOnly Property 設問判定c As 設問判定c
        Get
            If m_設問判定c Is Nothing Then m_設問判定c = New 設問判定c(Me)
            Return m_設問判定c
        End Get
    End Property
    Private m_設問設定c As 設問設定c
    Public ReadOnly Property 設問設定c As 設問設定c
        Get
            If m_設問設定c Is Nothing Then m_設問設定c = New 設問設定c(Me)
            Return m_設問設定c
        End Get
    End Property
End Class

''' <summary>The sub-questions of one question.</summary>
Public Class 設問c
    Inherits List(Of 設問)
    Private ReadOnly m_Parent As 問題
    Public Sub New(ByVal Parent As 問題)
        m_Parent = Parent
        For Each i In DalrorioCloudQuestionData.設問.Where(Function(x) x.問題ID = Parent.問題ID).OrderBy(Function(x) x.設問ID)
            MyBase.Add(New 設問({i.問題ID, i.設問ID}))
        Next
    End Sub
    ''' <summary>Adds a sub-question under the next free ID (問題Builder).</summary>
    Public Overloads Function Add() As 設問
        Dim id = If(Count = 0, 1, Me.Max(Function(x) x.設問ID) + 1)
        DalrorioCloudQuestionData.設問.配列の末尾に値を追加(New DalrorioCloudService.設問 With {.科目ID = m_Parent.科目ID, .問題ID = m_Parent.問題ID, .設問ID = id})
        Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
        Dim k As New 設問({m_Parent.問題ID, id})
        MyBase.Add(k)
        Return k
    End Function
    ''' <summary>Removes the sub-question with its judging (and their criteria) and its settings.</summary>
    Public Overloads Sub Remove(ByVal 設問ID As Integer)
        Dim k = FindBy設問ID(設問ID)
        If k Is Nothing Then Exit Sub
        k.設問判定c.RemoveAll()
        DalrorioCloudQuestionData.設問設定.配列の指定要素を削除(Function(x) x.問題ID = m_Parent.問題ID AndAlso x.設問ID = 設問ID)
        DalrorioCloudQuestionData.設問.配列の指定要素を削除(Function(x) x.問題ID = m_Parent.問題ID AndAlso x.設問ID = 設問ID)
        Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
        MyBase.Remove(k)
    End Sub
    Public Function FindBy設問ID(ByVal 設問ID As Integer) As 設問
        Return Me.FirstOrDefault(Function(x) x.設問ID = 設問ID)
    End Function
End Class

''' <summary>The settings of one sub-question.</summary>
Public Class 設問設定c
    Inherits List(Of 設問設定)
    Private ReadOnly m_Parent As 設問
    Public Sub New(ByVal Parent As 設問)
        m_Parent = Parent
        For Each i In DalrorioCloudQuestionData.設問設定.Where(Function(x) x.問題ID = Parent.問題ID AndAlso x.設問ID = Parent.設問ID)
            MyBase.Add(New 設問設定({i.問題ID, i.設問ID, i.設問設定ID}))
        Next
    End Sub
    Public Overloads Function Add(ByVal 設問設定ID As Integer) As 設問設定
        DalrorioCloudQuestionData.設問設定.配列の末尾に値を追加(New DalrorioCloudService.設問設定 With {
            .科目ID = Dalrorio.科目.科目ID, .問題ID = m_Parent.問題ID, .設問ID = m_Parent.設問ID, .設問設定ID = 設問設定ID})
        Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
        Dim k As New 設問設定({m_Parent.問題ID, m_Parent.設問ID, 設問設定ID})
        MyBase.Add(k)
        Return k
    End Function
    Public Overloads Sub Remove(ByVal 設問設定ID As Integer)
        RemoveAll(Function(x) x.設問設定ID = 設問設定ID)
        DalrorioCloudQuestionData.設問設定.配列の指定要素を削除(Function(x) x.問題ID = m_Parent.問題ID AndAlso x.設問ID = m_Parent.設問ID AndAlso x.設問設定ID = 設問設定ID)
        Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
    End Sub
    ''' <summary>Adds a setting under the next free ID (builders); Remove(keys) takes {問題ID, 設問ID, 設問設定ID}.</summary>
    Public Overloads Function Add() As 設問設定
        Return Add(If(Count = 0, 1, Me.Max(Function(x) x.設問設定ID) + 1))
    End Function
    Public Overloads Sub Remove(ByVal Keys() As Object)
        Remove(CInt(Keys(2)))
    End Sub
    Public Function FindBy設問設定ID(ByVal 設問設定ID As Integer) As 設問設定
        Return Me.FirstOrDefault(Function(x) x.設問設定ID = 設問設定ID)
    End Function
End Class

''' <summary>The criteria of one judgement of a sub-question.</summary>
Public Class 設問基準c
    Inherits List(Of 設問基準)
    Private ReadOnly m_Parent As 設問判定
    Public Sub New(ByVal Parent As 設問判定)
        m_Parent = Parent
        For Each i In DalrorioCloudQuestionData.設問基準.Where(Function(x) x.問題ID = Parent.問題ID AndAlso x.設問ID = Parent.設問ID AndAlso x.設問判定ID = Parent.設問判定ID)
            MyBase.Add(New 設問基準({i.問題ID, i.設問ID, i.設問判定ID, i.設問基準ID}))
        Next
    End Sub
    Private Function 親の条件(ByVal x As DalrorioCloudService.設問基準) As Boolean
        Return x.問題ID = m_Parent.問題ID AndAlso x.設問ID = m_Parent.設問ID AndAlso x.設問判定ID = m_Parent.設問判定ID
    End Function
    Public Overloads Function Add(ByVal 設問基準ID As Integer) As 設問基準
        DalrorioCloudQuestionData.設問基準.配列の末尾に値を追加(New DalrorioCloudService.設問基準 With {
            .科目ID = Dalrorio.科目.科目ID, .問題ID = m_Parent.問題ID, .設問ID = m_Parent.設問ID, .設問判定ID = m_Parent.設問判定ID, .設問基準ID = 設問基準ID})
        Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
        Dim k As New 設問基準({m_Parent.問題ID, m_Parent.設問ID, m_Parent.設問判定ID, 設問基準ID})
        MyBase.Add(k)
        Return k
    End Function
    Public Overloads Sub Remove(ByVal 設問基準ID As Integer)
        RemoveAll(Function(x) x.設問基準ID = 設問基準ID)
        DalrorioCloudQuestionData.設問基準.配列の指定要素を削除(Function(x) 親の条件(x) AndAlso x.設問基準ID = 設問基準ID)
        Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
    End Sub
    Public Overloads Sub RemoveAll()
        関連RemoveAll()
        Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
    End Sub
    ''' <summary>As RemoveAll, without saving (the caller saves).</summary>
    Public Sub 関連RemoveAll()
        DalrorioCloudQuestionData.設問基準.配列の指定要素を削除(AddressOf 親の条件)
        Clear()
    End Sub
    ''' <summary>Adds a criterion under the next free ID (builders); Remove(keys) takes {問題ID, 設問ID, 設問判定ID, 設問基準ID}.</summary>
    Public Overloads Function Add() As 設問基準
        Return Add(If(Count = 0, 1, Me.Max(Function(x) x.設問基準ID) + 1))
    End Function
    Public Overloads Sub Remove(ByVal Keys() As Object)
        Remove(CInt(Keys(3)))
    End Sub
    Public Function FindBy設問基準ID(ByVal 設問基準ID As Integer) As 設問基準
        Return Me.FirstOrDefault(Function(x) x.設問基準ID = 設問基準ID)
    End Function
End Class

''' <summary>The click areas of one slide.</summary>
Public Class 問題エリアc
    Inherits List(Of 問題エリア)
    Private ReadOnly m_Parent As 問題スライド
    Public Sub New(ByVal Parent As 問題スライド)
        m_Parent = Parent
        For Each i In DalrorioCloudQuestionData.問題エリア.Where(Function(x) x.問題ID = Parent.問題ID AndAlso x.問題スライドID = Parent.問題スライドID)
            Add(New 問題エリア({i.問題ID, i.問題スライドID, i.問題エリアID}))
        Next
    End Sub
    Public Overloads Sub RemoveAll()
        関連RemoveAll()
        Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
    End Sub
    ''' <summary>As RemoveAll, without saving (the caller saves).</summary>
    Public Sub 関連RemoveAll()
        DalrorioCloudQuestionData.問題エリア.配列の指定要素を削除(Function(x) x.問題ID = m_Parent.問題ID AndAlso x.問題スライドID = m_Parent.問題スライドID)
        Clear()
    End Sub
    Public Function FindBy問題エリアID(ByVal 問題エリアID As String) As 問題エリア
        Return Me.FirstOrDefault(Function(x) x.問題エリアID = 問題エリアID)
    End Function
    ''' <summary>Adds an area (no rectangle yet) and saves, as 問題スライドc.Add does.</summary>
    Public Overloads Function Add(ByVal 問題エリアID As String) As 問題エリア
        DalrorioCloudQuestionData.問題エリア.配列の末尾に値を追加(New DalrorioCloudService.問題エリア With {
            .科目ID = Dalrorio.科目.科目ID, .問題ID = m_Parent.問題ID, .問題スライドID = m_Parent.問題スライドID, .問題エリアID = 問題エリアID, .エリア = ""})
        Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
        Dim k As New 問題エリア({m_Parent.問題ID, m_Parent.問題スライドID, 問題エリアID})
        MyBase.Add(k)
        Return k
    End Function
End Class

''' <summary>The assessment skills of a subject.</summary>
Public Class 評価スキルc
    Inherits List(Of 評価スキル)
    Public Sub New(ByVal Parent As 科目)
        If Parent.DalrorioCloudQuestionData?.評価スキル Is Nothing Then Exit Sub
        For Each i In Parent.DalrorioCloudQuestionData.評価スキル
            Add(New 評価スキル({i.評価スキルID}))
        Next
    End Sub
    Public Function FindBy評価スキルID(ByVal 評価スキルID As Integer) As 評価スキル
        Return Me.FirstOrDefault(Function(x) x.評価スキルID = 評価スキルID)
    End Function
End Class

''' <summary>The tasks of one assessment skill.</summary>
Public Class 評価タスクc
    Inherits List(Of 評価タスク)
    Public Sub New(ByVal Parent As 評価スキル)
        For Each i In DalrorioCloudQuestionData.評価タスク.Where(Function(x) x.評価スキルID = Parent.評価スキルID)
            Add(New 評価タスク({i.評価スキルID, i.評価タスクID}))
        Next
    End Sub
End Class
