''' <summary>
''' CAT詳細ログ
''' </summary>
Public Class CAT詳細ログ

    ''' <summary>
    ''' CATログID
    ''' </summary>
    Public Property CATログID As Integer

    ''' <summary>
    ''' NO
    ''' </summary>
    Public Property [NO] As Integer

    ''' <summary>
    ''' 問題ID
    ''' </summary>
    Public Property 問題ID As Integer


    ''' <summary>
    ''' 学習分野 
    ''' </summary>
    Public Property 学習分野 As String

    ''' <summary>
    ''' 学習内容
    ''' </summary>
    Public Property 学習内容 As String

    ''' <summary>
    ''' アプリケーション区分
    ''' </summary>
    Public Property アプリケーション区分名 As String

    ''' <summary>
    ''' 問題状態
    ''' </summary>
    Public Property 問題状態 As String

    ''' <summary>
    ''' 不正解あり
    ''' </summary>
    Public Property 不正解あり As Boolean

    ''' <summary>
    ''' 問題滞在時間
    ''' </summary>
    Public Property 問題滞在時間 As Integer

    ''' <summary>
    ''' 識別力 a
    ''' </summary>
    Public Property 識別力 As Double

    ''' <summary>
    ''' 難易度 b
    ''' </summary>
    Public Property 難易度 As Double

    ''' <summary>
    ''' Office区分
    ''' </summary>
    Public Property Office区分 As String

    ''' <summary>
    ''' response
    ''' </summary>
    Public Property response As Double

    ''' <summary>
    ''' θ
    ''' </summary>
    Public Property theta As Double

    ''' <summary>
    ''' 情報量
    ''' </summary>
    Public Property info As Double

    ''' <summary>
    ''' 問題タイムオーバー
    ''' </summary>
    Public Property 問題タイムオーバー As Boolean

    ''' <summary>
    ''' 利用者識別子文字列
    ''' </summary>
    Public Property 利用者識別子文字列 As String

    ''' <summary>
    ''' 収束値
    ''' </summary>
    Public Property 収束値 As Double

    ''' <summary>
    ''' 問題滞在時間累計
    ''' </summary>
    Public Property 問題滞在時間累計 As Integer

End Class
