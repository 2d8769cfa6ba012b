Namespace psService
    Partial Public Class CATログ
        ''' <summary>この利用者識別子の利用者のログか</summary>
        Public Function Is利用者識別子(ByVal utid As 利用者識別子) As Boolean
            ' Builds the identifier from this log's fields and compares it with utid through
            ' Equals; the アンケート version below does the same for a survey.
            Return 利用者識別子.Get利用者識別子FromCATログ(Me).Equals(utid)
        End Function
    End Class

    Partial Public Class アンケート
        ''' <summary>この利用者識別子の利用者のアンケートか</summary>
        Public Function Is利用者識別子(ByVal utid As 利用者識別子) As Boolean
            Return 利用者識別子.Get利用者識別子Fromアンケート(Me).Equals(utid)
        End Function
    End Class
End Namespace
