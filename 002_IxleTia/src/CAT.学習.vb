Imports System.Threading.Tasks

Partial Public Class 学習
    ''' <summary>
    ''' 試験を始める。CAT科目は CATManager で最初のアイテムを出題し（継続=True は次のOffice区分）、
    ''' それ以外は出題する問題すべてを試験モードで出題する。学習経過時間は試験の残り時間（秒）。
    ''' </summary>
    Public Function 試験開始(ByVal 継続 As Boolean) As Task
        ' CAT subjects hand question choice to CATManager one item at a time, while other subjects
        ' build the whole question set up front.
        If m_Parent.科目マスター.CAT Then
            Dalrorio.CATManager.試験準備(継続)
            学習モード = 学習モード区分.CATモード
            試験終了区分 = 試験終了区分.試験時間内
            学習経過時間 = If(CATManager.CAT環境設定.終了方法_試験時間 = True, CInt(CATManager.CAT環境設定.試験時間_分) * 60, 0)
            ' The remaining time is minutes times 60 only when the time limit is an end condition;
            ' for example, 20 minutes gives 1200. Otherwise it is 0.
            Dalrorio.CATManager.次のアイテムを出題する()
        Else
            学習モード = 学習モード区分.試験モード
            試験終了区分 = 試験終了区分.試験時間内
            試験開始時間 = DateTime.UtcNow
            試験ログ = Nothing
            ' Builds the test-mode question set before 学習開始 starts on it.
            m_Parent.問題c.Build(学習モード区分.試験モード)
            学習開始(-1)
            学習経過時間 = m_Parent.科目マスター.試験時間_分 * 60
        End If
        ' All work runs synchronously, so the returned task is already complete.
        Return Task.CompletedTask
    End Function

    ''' <summary>試験（CAT以外）を始めた時刻（UTC）</summary>
    Public Property 試験開始時間 As Date
    ''' <summary>直前の試験（CAT以外）の試験ログ（送信したときはサーバーが返したもの）</summary>
    Public Property 試験ログ As psService.試験ログ

    ''' <summary>
    ''' 試験（CAT以外）の結果を試験ログにし、ログインした利用者ならサーバーに送信する（Add試験ログ）。試験の終わりに呼ぶ。
    ''' 試験詳細ログは問題ごとの結果（CAT詳細ログの配列、CATログのCAT詳細ログと同じ形）。
    ''' </summary>
    Public Sub 試験ログを送信する()
        ' Related questions are left out of both the detail rows and the totals; NO counts from 1
        ' in the order kept.
        Dim q = m_Parent.問題c.Where(Function(x) Not x.関連問題かどうか).ToArray
        Dim 詳細 = q.Select(Function(x, i) New CAT詳細ログ With {
            .NO = i + 1, .問題ID = x.問題ID, .学習分野 = x.学習分野名, .学習内容 = x.学習内容, .アプリケーション区分名 = x.アプリケーション区分名,
            .問題状態 = If(x.問題状態 = 問題状態区分.解答済, If(x.正誤, "正解", "不正解"), x.問題状態.ToString), .不正解あり = x.不正解あり,
            .問題滞在時間 = x.問題滞在時間, .問題タイムオーバー = x.問題タイムオーバー}).ToArray
        試験ログ = New psService.試験ログ With {
            .利用者ID = psApp.利用者?.利用者ID, .科目ID = m_Parent.科目ID, .問題数 = q.Length,
            .正答数 = q.Where(Function(x) x.問題状態 = 問題状態区分.解答済 AndAlso x.正誤).Count,
            .試験実施時間_秒 = CInt((DateTime.UtcNow - 試験開始時間).TotalSeconds), .試験時間_分 = m_Parent.科目マスター.試験時間_分,
            .試験終了区分 = 試験終了区分.ToString, .試験開始時間 = 試験開始時間, .試験終了時間 = DateTime.UtcNow,
            .試験詳細ログ = CommonCode.DataContractシリアル化ToString(詳細)}
        ' Sent only when 習熟度を送信する is on; the server's reply then replaces the local log.
        If psApp.習熟度を送信する Then
            試験ログ = ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of psService.試験ログ, psService.試験ログ)(AddressOf psApp.Service.Add試験ログ, 試験ログ, "試験ログ"))
        End If
    End Sub
End Class

Partial Public Class 問題
    ''' <summary>この問題のアイテムの目標正答確率偏差値（CAL：この偏差値以上の問題が学習対象）</summary>
    Public ReadOnly Property 目標正答確率偏差値 As Double
        Get
            ' First throws when the subject has no item with this question ID.
            Return 科目.アイテムc.First(Function(x) x.問題ID = 問題ID).目標正答確率偏差値
        End Get
    End Property
End Class
