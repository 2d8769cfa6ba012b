Imports System.Diagnostics

''' <summary>
''' Times the steps between checkpoints of one method and appends CSV rows to an in-memory log.
''' The file is written only by DebugFinish.
''' </summary>
Public Class DebugLogManager

    ''' <summary>
    ''' Stopwatch
    ''' </summary>
    Dim sw As New Stopwatch

    ''' <summary>
    ''' メソッドの開始終了で指定し、実行速度を計りたいメソッド名を指定
    ''' </summary>
    Dim method As String

    ''' <summary>
    ''' デバッグログ
    ''' </summary>
    Dim debugLog As String

    ''' <summary>
    ''' 有効かどうか(無効の場合、処理時間測定を行わない。)
    ''' </summary>
    Public Property Enabled As Boolean = True

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Sub New(_Method As String)

        '引数の設定
        Me.method = _Method

        '処理時間の測定を行わない場合終了
        If 実行速度測定有効 = False OrElse Me.Enabled = False Then Exit Sub

        '出力先が無い場合、メモリに保存のみ
        If 実行速度測定出力先 = "" Then Exit Sub

        'ファイルが存在していない場合、項目名を追加
        If IO.File.Exists(実行速度測定出力先) = False Then
            ' The header is added only for a new file. Otherwise the old content is loaded, so
            ' DebugFinish rewrites the file with the old rows plus the new ones.
            Me.debugLog = "DebugTime,Method,DebugPoint,Memo,Elapsed"
        Else
            'ファイルがある場合は読み込み
            Me.debugLog = テキストファイルを読み込み_エンコードを指定する(実行速度測定出力先, "utf-8")
        End If

    End Sub

    ''' <summary>
    ''' スタート
    ''' </summary>
    Public Sub DebugStart()
        '処理時間の測定を行わない場合終了
        If 実行速度測定有効 = False OrElse Me.Enabled = False Then Exit Sub

        '測定中ではない場合スタート
        If sw.IsRunning = False Then
            ' A repeated DebugStart keeps the running measurement and does not restart it.
            sw.Start()
        End If

    End Sub

    ''' <summary>
    ''' ストップ
    ''' </summary>
    ''' <param name="DebugPoint">デバッグしたい処理ポイント名</param>
    ''' <param name="Memo">メモ</param>
    Public Sub DebugStop(DebugPoint As String, Memo As String)

        '処理時間の測定を行わない場合終了
        If 実行速度測定有効 = False OrElse Me.Enabled = False Then Exit Sub

        '測定中の場合、ストップ
        If sw.IsRunning = True Then
            ' The row holds the UTC time, method, point, memo and milliseconds elapsed. Fields
            ' are not quoted, so a comma in DebugPoint or Memo shifts the columns. After the
            ' reset, another DebugStop without DebugStart records 0.
            sw.Stop()
        End If

        '処理時間を記録
        Me.debugLog &= vbCrLf & Date.Parse(Now).ToUniversalTime & "," & Me.method & "," & DebugPoint & "," & Memo & "," & sw.Elapsed.TotalMilliseconds

        'Stopwatchをリセット
        sw.Reset()

    End Sub

    ''' <summary>
    ''' ストップしてリスタート
    ''' </summary>
    ''' <param name="DebugPoint">デバッグしたい処理ポイント名</param>
    ''' <param name="Memo">メモ</param>
    Public Sub DebugStopAndStart(DebugPoint As String, Memo As String)

        '処理時間の測定を行わない場合終了
        If 実行速度測定有効 = False OrElse Me.Enabled = False Then Exit Sub

        '測定中の場合、ストップ
        If sw.IsRunning Then
            ' Each row gives the time since the previous checkpoint. For example, checkpoints
            ' at 120 ms and 300 ms after the start record 120 and 180.
            sw.Stop()
        End If

        '処理時間を記録
        Me.debugLog &= vbCrLf & Date.Parse(Now).ToUniversalTime & "," & Me.method & "," & DebugPoint & "," & Memo & "," & sw.Elapsed.TotalMilliseconds

        'Stopwatchをリセット
        sw.Reset()

        'Stopwatchの計測開始
        sw.Start()

    End Sub

    ''' <summary>
    ''' 終了
    ''' </summary>
    Public Sub DebugFinish()

        '処理時間の測定を行わない場合終了
        If 実行速度測定有効 = False OrElse Me.Enabled = False Then Exit Sub

        '測定中の場合、ストップ
        If sw.IsRunning = True Then
            ' No row is recorded here. The whole log replaces the file in one write, and
            ' nothing reaches the file unless this is called.
            sw.Stop()
        End If

        'ファイルにデバッグログを出力
        テキストファイルに書き込み_エンコードを指定する(debugLog, 実行速度測定出力先, "utf-8")

    End Sub

End Class
