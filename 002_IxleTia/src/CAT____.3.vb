''' <summary>
''' Shared read-only switches and values for development-support features, each read from the staff
''' subkey under the current user through GetRegistry. The master switch CAT開発支援ツール有効 is only read
''' when スタッフ専用 is True. Each other Boolean switch returns False unless that master switch is True.
''' The two numeric values, 開発中の問題制限時間 and 開発中の問題数, skip that gate, so callers must check the
''' matching 有効 flag first.
''' </summary>
Public Class CAT開発支援Manager
    ''' <summary>
    ''' 運用時、常にFalseであること
    ''' </summary>
    Public Shared ReadOnly Property CAT開発支援ツール有効() As Boolean
        Get
            If スタッフ専用 Then Return GetRegistry(サブキー区分.CurrentUser_Staff, "CAT開発支援ツール有効", False)

            Return False
        End Get
    End Property

    Public Shared ReadOnly Property 開発中の問題制限時間有効() As Boolean
        Get
            If CAT開発支援ツール有効 Then Return GetRegistry(サブキー区分.CurrentUser_Staff, "開発中の問題制限時間有効", False)

            Return False
        End Get
    End Property

    ''' <summary>
    ''' 分単位
    ''' </summary>
    Public Shared ReadOnly Property 開発中の問題制限時間() As Integer?
        Get
            Dim s As String = GetRegistry(サブキー区分.CurrentUser_Staff, "開発中の問題制限時間", "")
            ' A missing or empty value means no limit is set and gives Nothing. Any other text
            ' goes through Integer.Parse, which throws if the text is not a whole number.
            If s = "" Then
                Return Nothing
            Else
                Return Integer.Parse(s)
            End If
        End Get
    End Property

    Public Shared ReadOnly Property 常に問題残り時間を表示する() As Boolean
        Get
            If CAT開発支援ツール有効 Then Return GetRegistry(サブキー区分.CurrentUser_Staff, "常に問題残り時間を表示する", False)

            Return False
        End Get
    End Property

    Public Shared ReadOnly Property 開発中の問題数有効() As Boolean
        Get
            If CAT開発支援ツール有効 Then Return GetRegistry(サブキー区分.CurrentUser_Staff, "開発中の問題数有効", False)

            Return False
        End Get
    End Property

    ''' <summary>
    ''' ※開発中の問題数有効がTrueになっていないと無効です
    ''' </summary>
    Public Shared ReadOnly Property 開発中の問題数() As Integer
        Get
            ' 2 is passed as the default for this setting, and the value is read even while the
            ' tool is switched off.
            Return GetRegistry(サブキー区分.CurrentUser_Staff, "開発中の問題数", 2)
        End Get
    End Property

    Public Shared ReadOnly Property CATサマリーツールのデータをデスクトップに出力する() As Boolean
        Get
            If CAT開発支援ツール有効 Then Return GetRegistry(サブキー区分.CurrentUser_Staff, "CATサマリーツールのデータをデスクトップに出力する", False)

            Return False
        End Get
    End Property

End Class
