' psApp: what a logged-in user's study run leaves on the premium service for the administrator
' (ps管理ツール's learning logs, rankings and graphs).
Partial Public Class psApp

    ''' <summary>
    ''' After a study run: the run as a 学習科目ログ (start, seconds, the subject's mastery and clears now), the
    ''' questions the run showed or judged as 学習問題ログ (the run's counts: 最初の問題の設定 starts them over)
    ''' and the subject's points (ポイントサマリー_アップロード). Standalone use keeps them local only.
    ''' </summary>
    Public Shared Sub 学習ログ_アップロード(ByVal 科目 As 科目, ByVal 学習時間_秒 As Integer)
        If Not 習熟度を送信する Then Exit Sub
        Dim k = 科目.問題ALLc.習熟度構成
        Dim log As New psService.学習科目ログ With {.利用者ID = 利用者.利用者ID, .科目ID = 科目.科目ID,
            .学習開始時刻 = Date.UtcNow.AddSeconds(-学習時間_秒), .学習時間_秒 = 学習時間_秒,
            .問題数 = 科目.問題ALLc.Count, .習熟度A = k.習熟度A, .習熟度B = k.習熟度B, .クリア = 科目.クリア}
        ServiceClientRun.再試行(Sub(srv) srv.RunFunc1(Of psService.学習科目ログ, psService.学習科目ログ)(AddressOf Service.Set学習科目ログ2Return, log, ""))
        Dim 問題ログc = 科目.問題c.Where(Function(q) q.問題滞在時間 > 0 OrElse q.正答数_問題ログ + q.誤答数_問題ログ > 0 OrElse q.解説を見た).
            Select(Function(q) New psService.学習問題ログ With {.利用者ID = 利用者.利用者ID, .科目ID = q.科目ID, .問題ID = q.問題ID, .正答数 = q.正答数_問題ログ,
                .誤答数 = q.誤答数_問題ログ, .解説数 = If(q.解説を見た, 1, 0), .問題時間_秒 = q.問題滞在時間}).ToArray
        If 問題ログc.Length > 0 Then ServiceClientRun.再試行(Sub(srv) srv.RunSub1(Of psService.学習問題ログ())(AddressOf Service.Set学習問題ログ, 問題ログc, ""))
        ポイントサマリー_アップロード(科目.科目ID)
    End Sub

End Class
