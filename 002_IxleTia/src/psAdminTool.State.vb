' ps管理ツール (administrator tool): the course it shows and the course data it holds in Shared members,
' as the callers (ps任意メール送信, psService.学習計画タスク) read them.
Partial Public Class ps管理ツール

    Public Shared Property CurrentCourseIDc_Multiple As Integer()
        Get
            Return m_CurrentCourseIDc_Multiple
        End Get
        Set(value As Integer())
            m_CurrentCourseIDc_Multiple = value
        End Set
    End Property

    Public Shared Property CurrentCourseID As Integer
    Public Property 追加ダウンロードアイテム As String()

    ''' <summary>The current course out of psApp.コースc.</summary>
    Public Shared ReadOnly Property コース As psService.コース
        Get
            Return psApp.コースc?.FirstOrDefault(Function(x) x.コースID = CurrentCourseID)
        End Get
    End Property

    Public Shared Property コース利用者c As psService.利用者() = {}
    Public Shared Property 学習計画c As psService.学習計画() = {}
    Public Shared Property クリアc As psService.クリア() = {}
    Public Shared Property ポイントサマリー科目c As New Dictionary(Of String, psService.ポイントサマリー())

End Class
