Imports System.Windows.Forms

''' <summary>
''' This is the contract each Office application adapter implements, so callers can drive
''' exercises without knowing which Office program is behind them.
''' </summary>
Public Interface IApp操作
    ''' <summary>
    ''' 前準備(?) Dalrorio Adminを除くアプリケーションのフォーム交差を試みる
    ''' </summary>
    Sub 前準備()

    ''' <summary>
    ''' 問題表示準備
    '''  ●全てのアプリケーションのフォーム交差の準備をする
    '''  ・表示準備
    ''' </summary>
    Sub 問題表示準備()

    Sub 問題表示(ByVal 問題ファイル As String, ByVal 課題ファイル As String, ByVal 再起動する As Boolean, ByVal 正解を開く As Boolean)

    ''' <summary>
    ''' ByRef lets the implementation assign a different form to the caller's variable, so
    ''' callers should read it again after the call.
    ''' </summary>
    Sub App配置(ByRef frm_問題 As Form, ByVal タスクバー表示 As Boolean, ByVal 問題文を最大化 As Boolean)

    ''' <summary>
    ''' 現在開いているファイルを提出用リソースファイルに保存する
    ''' </summary>
    ''' <param name="ファイル名"></param>
    ''' <remarks></remarks>
    Sub 現在開いているファイルをReosurceとして保存(ByVal ファイル名 As String)

    ''' <summary>
    ''' 現在開いているファイルを正解用リソースファイルに保存する
    ''' </summary>
    ''' <param name="ファイル名"></param>
    ''' <remarks></remarks>
    Sub 現在開いているファイルをReosurceCorrectとして保存(ByVal ファイル名 As String)

    ''' <summary>
    ''' 現在開いているファイルを指定されたパスで保存する
    ''' </summary>
    ''' <param name="ファイルパス"></param>
    ''' <remarks></remarks>
    Sub 現在開いているファイルを保存(ByVal ファイルパス As String)

    ''' <summary>
    ''' 現在開いているファイルを合格判定上選択されたファイル名で上書き保存する
    ''' </summary>
    ''' <remarks></remarks>
    Sub 現在開いているファイルを上書き保存()

    ''' <summary>
    ''' 　アプリのプロセスをアクティブにする
    ''' </summary>
    ''' <remarks></remarks>
    Sub Appアクティブ()
    ''' <summary>
    ''' ダイアログ存在チェック
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function ダイアログチェック() As String

    Sub 再起動()

    Sub 終了()

    ''' <summary>
    ''' This overload places the application window at explicit bounds. It differs from the
    ''' form-based overload only by parameter types.
    ''' </summary>
    Sub App配置(ByVal X As Integer, ByVal Y As Integer, ByVal W As Integer, ByVal H As Integer)

    Sub 現在開いているファイルのプロパティを削除()

    Sub Office強制終了()

End Interface
