' psApp: what a logged-in user's study run leaves on the premium service for the administrator
' (ps管理ツール's learning logs, rankings and graphs).
Partial Public Class psApp

    ''' <summary>
    ''' After a study run: the run as a 学習科目ログ (start, seconds, the subject's mastery and clears now)
    ''' and the subject's points (ポイントサマリー_アップロード). Standalone use keeps them local only.
    ''' </summary>
    Public Shared Sub 学習ログ_アップロード(ByVal 科目 As 科目, ByVal 学習時間_秒 As Integer)
        If Not 習熟度を送信する Then Exit Sub
        Dim k = 科目.問題ALLc.習熟度構成
        Dim log As New psService.学習科目ログ With {.利用者ID = 利用者.利用者ID, .科目ID = 科目.科目ID,
            .学習開始時刻 = Date.UtcNow.AddSeconds(-学習時間_秒), .学習時間_秒 = 学習時間_秒,
            .問題数 = 科目.問題ALLc.Count, .習熟度A = k.習熟度A, .習熟度B = k.習熟度B, .クリア = 科目.クリア}
        ServiceClientRun.再試行(Sub(srv) srv.RunFunc1(Of psService.学習科目ログ, psService.学習科目ログ)(AddressOf Service.Set学習科目ログ2Return, log, ""))
        ポイントサマリー_アップロード(科目.科目ID)
    End Sub

End Class
