Option Explicit On

Imports System.IO
Imports System.Text

Partial Public Class CommonCode


#Region "ハードウェア、OS情報の取得"

    'ハードウェア、OS情報の取得は以下の参考ページを使用させていただきました
    'http://dobon.net/vb/dotnet/system/getcpuname.html#section0
    'http://dobon.net/vb/dotnet/system/getpcname.html#section4

    'CPUの情報を取得
    Public Shared Function CPUを取得する() As String
        ' The text grows by one six-line block for each processor row WMI returns, so a machine
        ' that reports several processors gives repeated blocks in row order. If no rows come
        ' back, the result stays empty.
        Dim CPUHardware As String = ""
        Dim m_WmiLocator As WbemScripting.SWbemLocator
        Dim m_WmiService As Object
        Dim m_WmiObjectSet As WbemScripting.SWbemObjectSet
        Dim m_WmiObject As WbemScripting.SWbemObject

        'CPUの情報を取得する
        m_WmiLocator = New WbemScripting.SWbemLocator
        ' "." connects to the local machine, and the empty user and password strings mean the
        ' caller's own identity is used. The service is held as Object, so ExecQuery and the
        ' property reads below are late-bound.
        m_WmiService = m_WmiLocator.ConnectServer(".", "", "", "", "", "", 0, Nothing)
        m_WmiObjectSet = m_WmiService.ExecQuery("Select * From Win32_Processor")

        For Each m_WmiObject In m_WmiObjectSet
            CPUHardware = CPUHardware & "Processorの種類：" & m_WmiObject.Description & vbCrLf
            CPUHardware = CPUHardware & "Processorの名前：" & m_WmiObject.Name & vbCrLf
            CPUHardware = CPUHardware & "Processorの製造元：" & m_WmiObject.Manufacturer & vbCrLf
            ' Numeric properties go through CStr so they join the text. WMI reports clock speeds
            ' in megahertz and the L2 size in kilobytes.
            CPUHardware = CPUHardware & "Processorの現在の周波数：" & CStr(m_WmiObject.CurrentClockSpeed) & vbCrLf
            CPUHardware = CPUHardware & "Processorの最大周波数：" & CStr(m_WmiObject.MaxClockSpeed) & vbCrLf
            CPUHardware = CPUHardware & "ProcessorのL2キャッシュサイズ：" & CStr(m_WmiObject.L2CacheSize) & vbCrLf
        Next

        ' Clearing the references drops this method's hold on the COM wrappers. Nothing else
        ' shares them, because each call creates its own locator and service.
        m_WmiObjectSet = Nothing
        m_WmiObject = Nothing
        m_WmiService = Nothing
        m_WmiLocator = Nothing

        Return CPUHardware
    End Function

    'マザーボードの情報を取得
    Public Shared Function マザーボードの情報を取得する() As String
        Dim MotherBoardHardware As String = ""
        Dim locator As New WbemScripting.SWbemLocator
        Dim service As WbemScripting.SWbemServices = locator.ConnectServer(".", "", "", "", "", "", 0, Nothing)
        ' wbemFlagReturnImmediately makes the query semi-synchronous: the set is returned at once,
        ' and rows are fetched while the For Each walks it.
        Dim wmiObjectSet As WbemScripting.SWbemObjectSet = _
            service.ExecQuery("Select * From Win32_BaseBoard", , WbemScripting.WbemFlagEnum.wbemFlagReturnImmediately)
        Dim wmiObject As WbemScripting.SWbemObject

        ' マザーボードの情報を取得する
        For Each wmiObject In wmiObjectSet
            ' Unlike the processor loop, the first line is assigned rather than appended. If
            ' several baseboard rows come back, only the last survives, and the version line has
            ' no trailing line break.
            MotherBoardHardware = "マザーボードの製造元：" & wmiObject.Manufacturer & vbCrLf
            MotherBoardHardware = MotherBoardHardware & "マザーボードの製品名：" & wmiObject.Product & vbCrLf
            MotherBoardHardware = MotherBoardHardware & "マザーボードのバージョン：" & wmiObject.Version
        Next

        wmiObjectSet = Nothing
        wmiObject = Nothing
        locator = Nothing
        service = Nothing

        Return MotherBoardHardware
    End Function

    'OSの種類を取得する
    Public Shared Function OSの種類を取得する() As String
        Dim OS As String = ""
        Dim m_WmiLocator As WbemScripting.SWbemLocator
        Dim m_WmiService As Object
        Dim m_WmiObjectSet As WbemScripting.SWbemObjectSet
        Dim m_WmiObject As WbemScripting.SWbemObject

        ' OSの種類を取得
        m_WmiLocator = New WbemScripting.SWbemLocator
        m_WmiService = m_WmiLocator.ConnectServer(".", "", "", "", "", "", 0, Nothing)
        m_WmiObjectSet = m_WmiService.ExecQuery("Select * From Win32_OperatingSystem")
        For Each m_WmiObject In m_WmiObjectSet
            OS = OS & "起動しているドライブ：" & CStr(m_WmiObject.BootDevice) & vbCrLf
            OS = OS & "名前：" & CStr(m_WmiObject.Caption) & vbCrLf
            ' LastBootUpTime is added without a label, in the raw WMI datetime string form rather
            ' than as a .NET Date.
            OS = OS & CStr(m_WmiObject.LastBootUpTime) & vbCrLf
            OS = OS & "バージョン：" & CStr(m_WmiObject.Version) & vbCrLf
        Next

        m_WmiObjectSet = Nothing
        m_WmiObject = Nothing
        m_WmiService = Nothing
        m_WmiLocator = Nothing

        Return OS
    End Function

    '機種情報を取得
    Public Shared Function PC製造情報を取得する() As Dictionary(Of String, String)
        ' Keys are the fixed property names in the list below, so Result.Add cannot fail on a
        ' duplicate key. A property that WMI leaves empty arrives as Nothing.
        Dim Result As New Dictionary(Of String, String)

        ' WMIを検索するオブジェクトの作成
        Dim Searcher As New System.Management.ManagementObjectSearcher()

        ' 検索クエリを作成する
        ' Win32_ComputerSystemProduct
        Searcher.Query.QueryString = "SELECT * FROM Win32_ComputerSystemProduct"

        ' クエリ実行
        Dim Collection As System.Management.ManagementObjectCollection = Searcher.Get

        ' 最初の1件を取得
        Dim Info As System.Management.ManagementObject = Collection.Cast(Of Object)().ElementAtOrDefault(0)

        ' 取得したい情報のリスト
        Dim List As String() = {
    "Caption",
    "Description",
    "IdentifyingNumber",
    "Name",
    "SKUNumber",
    "UUID",
    "Vendor",
    "Version"}

        ' Info is the first row, or Nothing when the query returns none; in that case the indexer
        ' call throws NullReferenceException before anything is returned. Each value is the
        ' property value converted implicitly to String.
        For Each Item As String In List

            ' 情報を追加
            Result.Add(Item, Info(Item))

        Next
        Return Result
    End Function

#End Region

#Region "祝日名を判定するメソッド"


    '【機能】　指定した日付の祝日名を戻す「国民の祝日に関する法律」の施行に準拠
    Public Shared Function ktHolidayName(ByVal 日付 As Date) As String
        Dim dtKijunbi As Date
        Dim strHolidayName As String
        '       振替休日の判定を行う基準日。これより前の日付は振替休日にしない。
        Dim clngHolidayKijun As Date = CDate("1973/4/12")
        ' DateSerial rebuilds the date from its parts so any time of day is dropped. This matters
        ' because prv祝日 compares whole dates with its ceremony-day constants.
        dtKijunbi = DateSerial(日付.Year, 日付.Month, 日付.Day)
        strHolidayName = prv祝日(dtKijunbi)
        ' A date that is itself a holiday returns that name; only non-holidays are checked for a
        ' substitute holiday.
        If strHolidayName = "" Then
            '     月曜日の前日（日曜日）が祝日の場合は振替休日とする
            If Microsoft.VisualBasic.Weekday(dtKijunbi, FirstDayOfWeek.Sunday) = vbMonday Then
                If dtKijunbi >= clngHolidayKijun Then
                    strHolidayName = prv祝日(DateAdd(DateInterval.Day, -1, dtKijunbi))
                    If strHolidayName <> "" Then Return "振替休日"
                End If
            End If
            Return ""
        Else
            Return strHolidayName
        End If
    End Function '祝日名を返す


    ''' <summary>
    ''' Maps a date to its holiday name by month. It uses fixed days, year thresholds where the
    ''' rules changed, nth-weekday codes and the equinox calculations. It returns "" for ordinary
    ''' days and for any date before the law's start, and callers treat "" as "no holiday".
    ''' </summary>
    Private Shared Function prv祝日(ByVal 日付 As Date) As String
        Dim clngHolidayLaw As Date = CDate("1948/7/20") '「国民の祝日に関する法律」が施行された日
        Dim clngShowaTaiso As Date = CDate("1989/2/24") '昭和天皇の大喪の礼が行われた日
        Dim clngAkihitoKekkon As Date = CDate("1959/4/10") '皇太子明仁親王の結婚の儀が行われた日
        Dim clngNaruhitoKekkon As Date = CDate("1993/6/9") '皇太子徳仁親王の結婚の儀が行われた日
        Dim clngSokuirei As Date = CDate("1990/11/12") '即位礼正殿の儀が行われた日

        Dim lngYear As Integer
        Dim lngMonth As Integer '月
        Dim lngDay As Integer '日
        Dim strHoliday As String '祝日

        lngYear = Microsoft.VisualBasic.Year(日付)
        lngMonth = Microsoft.VisualBasic.Month(日付)
        lngDay = 日付.Day

        strHoliday = ""
        If 日付 < clngHolidayLaw Then
            '祝日法の施行前は祝日としない
        Else
            Select Case lngMonth
                Case 1
                    If lngDay = 1 Then
                        strHoliday = "元日"
                    ElseIf lngYear >= 2000 Then
                        ' The week of the month, ((day-1)\7)+1, is joined with the weekday number
                        ' (Sunday=1). "22" therefore means the second Monday: Jan 8 on a Monday
                        ' gives (8-1)\7+1 = 2 and weekday 2, so "22". Jan 15 on a Monday gives
                        ' "32" and no match.
                        Dim sWeekdayCount As String = CStr(((lngDay - 1) \ 7) + 1) & CStr(Microsoft.VisualBasic.Weekday(日付, FirstDayOfWeek.Sunday))
                        Select Case sWeekdayCount
                            Case "22"
                                strHoliday = "成人の日"
                        End Select
                    ElseIf lngDay = 15 Then
                        ' Before 2000 the day is fixed on the 15th, whatever the weekday.
                        strHoliday = "成人の日"
                    End If
                Case 2
                    If lngDay = 11 Then
                        If lngYear >= 1967 Then
                            strHoliday = "建国記念の日"
                        End If
                    ElseIf (日付) = clngShowaTaiso Then
                        strHoliday = "昭和天皇の大喪の礼"
                    End If
                Case 3
                    ' prv春分日 returns 99 for years it does not cover. No real day equals 99, so
                    ' March then has no equinox holiday.
                    If lngDay = prv春分日(lngYear) Then strHoliday = "春分の日"
                Case 4
                    ' April 29 stays a holiday across all three eras; only its name changes at the
                    ' 1989 and 2007 thresholds.
                    If lngDay = 29 Then
                        If lngYear >= 2007 Then
                            strHoliday = "昭和の日"
                        ElseIf lngYear >= 1989 Then
                            strHoliday = "みどりの日"
                        Else
                            strHoliday = "天皇誕生日"
                        End If
                    ElseIf (日付) = clngAkihitoKekkon Then
                        strHoliday = "皇太子明仁親王の結婚の儀"
                    End If
                Case 5
                    If lngDay = 3 Then
                        strHoliday = "憲法記念日"
                    ElseIf lngDay = 4 Then
                        If lngYear >= 2007 Then
                            strHoliday = "みどりの日"
                        ElseIf lngYear >= 1986 Then
                            ' From 1986 to 2006, May 4 is a holiday only on Tuesday through
                            ' Saturday (weekday above 2). On a Monday, ktHolidayName's substitute
                            ' check already catches it, because May 3 was then a Sunday holiday.
                            If Microsoft.VisualBasic.Weekday(日付, FirstDayOfWeek.Sunday) > vbMonday Then strHoliday = "国民の休日"
                        End If
                    ElseIf lngDay = 5 Then
                        strHoliday = "こどもの日"
                    ElseIf lngDay = 6 Then
                        ' From 2007, May 6 is 振替休日 on a Tuesday or Wednesday, the days on which
                        ' May 4 or May 3 fell on the Sunday before. A Monday May 6 is left to
                        ' ktHolidayName, since May 5 was then the Sunday.
                        If lngYear >= 2007 Then
                            Select Case Microsoft.VisualBasic.Weekday(日付, FirstDayOfWeek.Sunday)
                                Case vbTuesday, vbWednesday
                                    strHoliday = "振替休日"
                            End Select
                        End If
                    End If
                Case 6
                    If (日付) = clngNaruhitoKekkon Then strHoliday = "皇太子徳仁親王の結婚の儀"
                Case 7
                    If lngYear >= 2003 Then
                        ' Same code as in January: "32" is the third Monday. For example, day 15
                        ' on a Monday gives (15-1)\7+1 = 3 and weekday 2.
                        Dim sWeekdayCount As String = CStr(((lngDay - 1) \ 7) + 1) & CStr(Microsoft.VisualBasic.Weekday(日付, FirstDayOfWeek.Sunday))
                        Select Case sWeekdayCount
                            Case "32"
                                strHoliday = "海の日"
                        End Select
                    ElseIf lngYear >= 1996 Then
                        If lngDay = 20 Then
                            strHoliday = "海の日"
                        End If
                    End If
                Case 8
                    If lngDay = 11 Then
                        ' August 11 counts only from 2016; in earlier years the month has no
                        ' holiday.
                        If lngYear >= 2016 Then
                            strHoliday = "山の日"
                        End If
                    End If
                Case 9
                    Dim lngYoubiKei As Integer '秋分日の計算結果
                    ' The equinox day is kept in a variable because the 国民の休日 rule below compares
                    ' against the day before it.
                    lngYoubiKei = prv秋分日(lngYear)
                    If lngDay = lngYoubiKei Then
                        strHoliday = "秋分の日"
                    ElseIf lngYear >= 2003 Then
                        Dim sWeekdayCount As String = CStr(((lngDay - 1) \ 7) + 1) & CStr(Microsoft.VisualBasic.Weekday(日付, FirstDayOfWeek.Sunday))
                        Select Case sWeekdayCount
                            Case "32"
                                strHoliday = "敬老の日"
                            Case Else
                                ' From 2003, a Tuesday that is not the third Monday code and falls
                                ' exactly one day before the equinox day becomes 国民の休日.
                                If Microsoft.VisualBasic.Weekday(日付, FirstDayOfWeek.Sunday) = vbTuesday AndAlso
                                    lngDay = lngYoubiKei - 1 Then strHoliday = "国民の休日"
                        End Select
                    ElseIf lngYear >= 1966 Then
                        '2002年までは敬老の日は9月15日に固定されていた
                        If lngDay = 15 Then strHoliday = "敬老の日"
                    End If
                Case 10
                    If lngYear >= 2000 Then
                        ' "22" is again the second Monday, used from 2000. From 1966 to 1999 the
                        ' day is fixed on the 10th.
                        Dim sWeekdayCount As String = CStr(((lngDay - 1) \ 7) + 1) & CStr(Microsoft.VisualBasic.Weekday(日付, FirstDayOfWeek.Sunday))
                        Select Case sWeekdayCount
                            Case "22"
                                strHoliday = "体育の日"
                        End Select
                    ElseIf lngYear >= 1966 Then
                        If lngDay = 10 Then strHoliday = "体育の日"
                    End If
                Case 11
                    If lngDay = 3 Then
                        strHoliday = "文化の日"
                    ElseIf lngDay = 23 Then
                        strHoliday = "勤労感謝の日"
                    ElseIf (日付) = clngSokuirei Then
                        strHoliday = "即位礼正殿の儀"
                    End If
                Case 12
                    If lngDay = 23 Then
                        ' December 23 counts only from 1989.
                        If lngYear >= 1989 Then
                            strHoliday = "天皇誕生日"
                        End If
                    End If
            End Select
        End If
        Return (strHoliday)
    End Function

    '【機能】年の祝日「春分の日」の日付を取得
    '【入力】年
    '【出力】日付（＊日）
    Private Shared Function prv春分日(ByVal 年 As Integer) As Integer
        ' Example for 2024: 20.8431 + 0.242194 × 44 − Fix(44/4) = 20.8431 + 10.6565 − 11 =
        ' 20.4996, which Fix truncates to 20. Fix truncates toward zero, which affects the
        ' negative offsets of the 1948–1979 branch. For 1960: 20.8357 − 4.8439 − Fix(−23/4 = −5.75
        ' → −5) = 20.99, so day 20.
        Select Case 年
            Case Is <= 1947
                Return 99
            Case Is <= 1979
                Return Fix(20.8357 + 0.242194 * (年 - 1980) - Fix((年 - 1983) / 4))
            Case Is <= 2099
                Return Fix(20.8431 + 0.242194 * (年 - 1980) - Fix((年 - 1980) / 4))
            Case Is <= 2150
                Return Fix(21.851 + 0.242194 * (年 - 1980) - Fix((年 - 1980) / 4))
            Case Else
                Return 99
        End Select
    End Function

    '【機能】年の祝日「秋分の日」の日付を取得
    '【入力】年
    '【出力】日付（＊日）
    Private Shared Function prv秋分日(ByVal 年 As Integer) As Integer
        ' Same scheme as prv春分日. For 2024: 23.2488 + 10.6565 − 11 = 22.9053, so day 22. Years
        ' outside the table return 99, which never matches a day.
        Select Case 年
            Case Is <= 1947
                Return 99
            Case Is <= 1979
                Return Fix(23.2588 + 0.242194 * (年 - 1980) - Fix((年 - 1983) / 4))
            Case Is <= 2099
                Return Fix(23.2488 + 0.242194 * (年 - 1980) - Fix((年 - 1980) / 4))
            Case Is <= 2150
                Return Fix(24.2488 + 0.242194 * (年 - 1980) - Fix((年 - 1980) / 4))
            Case Else
                Return 99
        End Select
    End Function

#End Region

#Region "シャットダウン"

    ''' <summary>
    ''' Starts shutdown.exe with no window, using -s (shut down), -f (force running applications
    ''' closed) and -t 0 (no delay). Unsaved work in other programs is lost. The method returns once
    ''' the process starts, not when the shutdown completes.
    ''' </summary>
    Public Shared Sub シャットダウン()
        Dim startInfo As New System.Diagnostics.ProcessStartInfo()
        startInfo.FileName = "shutdown.exe"
        startInfo.Arguments = "-s -f -t 0"
        startInfo.CreateNoWindow = True
        System.Diagnostics.Process.Start(startInfo)
    End Sub

#End Region

#Region "月数表現を文字列にする"

    Public Shared Function 月数文字列表現(ByVal 月数 As Integer) As String

        ' Example: 27 months gives Floor(27/12) = 2 and 27 Mod 12 = 3, so "2年3カ月". 12 gives "1年",
        ' and 0 gives "" because zero parts are left out.
        Dim 年 As Integer = Math.Floor(月数 / 12)
        Dim 月 As Integer = 月数 Mod 12

        Dim 結果 As String = ""
        If 年 <> 0 Then
            結果 = 結果 & 年 & "年"
        End If
        If 月 <> 0 Then
            結果 = 結果 & 月 & "カ月"
        End If
        Return 結果
    End Function

#End Region

#Region "メール送信"

    ''' <summary>
    ''' Both send paths run the same preparation first, so msg is changed in place before it is
    ''' sent. The returned Task completes when the send finishes.
    ''' </summary>
    Public Shared Function SendMailAsync(ByVal msg As System.Net.Mail.MailMessage, ByVal IsBodyHtml As Boolean, ByVal 自動配信メッセージ付与 As Boolean) As Task
        MailMassage共通処理(msg, IsBodyHtml, 自動配信メッセージ付与)
        Return SendMailClient取得.SendMailAsync(msg)
    End Function

    Public Shared Sub SendMail(ByVal msg As System.Net.Mail.MailMessage, ByVal IsBodyHtml As Boolean, ByVal 自動配信メッセージ付与 As Boolean)
        MailMassage共通処理(msg, IsBodyHtml, 自動配信メッセージ付与)
        ' Using disposes the client after the synchronous send, including when Send throws.
        Using smtp As System.Net.Mail.SmtpClient = SendMailClient取得()
            smtp.Send(msg)
        End Using
    End Sub

    ''' <summary>
    ''' Changes the caller's message itself: the subject, body encoding and HTML flag are
    ''' overwritten and the footer is appended. Preparing one message twice would add a second
    ''' footer and re-encode the subject again.
    ''' </summary>
    Private Shared Sub MailMassage共通処理(ByRef msg As System.Net.Mail.MailMessage, ByVal IsBodyHtml As Boolean, ByVal 自動配信メッセージ付与 As Boolean)

        '件名のエンコード
        'すべてのメールソフトで確認していないので、エンコードが必要だったりそうでなかったりする場合、
        '煩雑になるので、実行した時点でエンコードするようにしました

        '件名をエンコードする
        Dim enc = System.Text.Encoding.GetEncoding("iso-2022-jp")
        ' myEncode wraps text in the encoded-word form =?charset?B?base64?=. Applied twice, the
        ' outer word's Base64 payload is the inner encoded word's text.
        msg.Subject = myEncode(myEncode(msg.Subject, enc), enc)

        'HTMLメール、テキストメールの設定
        'メールの本文のエンコードのタイプを変更
        '2013/11/28
        '携帯のメールはこのエンコードを入れないと見れませんでしたので、携帯のメールアドレスが入っている場合に入れましょう。
        msg.BodyEncoding = enc 'ascii or shift_jis(※携帯の場合必要っぽい) or iso-2022-jp or utf-8
        'HTML形式にするかどうか
        'https://msdn.microsoft.com/ja-jp/library/system.net.mail.mailmessage.isbodyhtml(v=vs.100).aspx
        msg.IsBodyHtml = IsBodyHtml 'true or false

        If 自動配信メッセージ付与 Then
            ' The footer is added as plain text with CRLF breaks, whatever IsBodyHtml says.
            msg.Body += vbCrLf & vbCrLf & "～～～～～～～～～～～～～～～～～～～～～～～～～～" & vbCrLf
            msg.Body += "このメールは自動配信メールのため、返信はお受けしておりません。" & vbCrLf & vbCrLf
            msg.Body += "ナレローメールサポート" & vbCrLf
            msg.Body += "～～～～～～～～～～～～～～～～～～～～～～～～～～"
        End If

    End Sub

    ''' <summary>
    ''' Example: "abc" encodes to the bytes 61 62 63, which are "YWJj" in Base64. The result is
    ''' "=?iso-2022-jp?B?YWJj?=", with the charset taken from the encoding's BodyName.
    ''' </summary>
    Private Shared Function myEncode(ByVal str As String, ByVal enc As System.Text.Encoding) As String
        Dim base64str As String = Convert.ToBase64String(enc.GetBytes(str))
        Return String.Format("=?{0}?B?{1}?=", enc.BodyName, base64str)
    End Function


    '事前準備として、SMTPサーバ関連を準備する。
    Private Shared Function SendMailClient取得() As System.Net.Mail.SmtpClient

        ' Each call builds a fresh client from these fixed settings. Port 587 combined with
        ' EnableSsl means the connection is upgraded through STARTTLS.
        Dim host_name As String = "tls12.smtp.sendgrid.net" 'ご自身のSendGridのホスト名を入れてください
        Dim port_no As Integer = 587 'SMTPポートを入れてください
        Dim user_name As String = "apikey" 'ご自身のSendGridのユーザー名を入れてください
        Dim user_pass As String = "<SENDGRID_API_KEY>" 'ご自身のSendGridのパスワードを入れてください

        'SendGridの情報設定
        Dim smtp As New System.Net.Mail.SmtpClient(host_name)
        ' UseDefaultCredentials is set before Credentials because setting it to False clears any
        ' credentials already assigned. Reversing the two lines would send no login.
        With smtp
            .Port = port_no

            'ネットワーク経由でメールを送る
            .DeliveryMethod = System.Net.Mail.SmtpDeliveryMethod.Network
            'SSL(STARTTLS)を使用する
            .EnableSsl = True
            'ユーザーのプロファイル情報を送らない
            .UseDefaultCredentials = False
            'SendGridのユーザー情報を入れる
            .Credentials = New System.Net.NetworkCredential(user_name, user_pass)
        End With

        ' The caller owns the returned client and must dispose it, as SendMail does with Using.
        Return smtp
    End Function

#End Region

#Region "複数コース名を結合"

    Public Shared Function 複数コース名_略称(コース名 As String(), Optional 最大文字数 As Integer = 50) As String
        '上限を超えているか確認する
        Dim result As String = String.Join(",", コース名)
        ' Length counts characters, commas included. ("A","B","C") with a maximum of 3 joins to
        ' "A,B,C" (5 characters), is cut to "A,B" and returns "A,B他（計3コース）". An empty array gives
        ' "（計0コース）".
        If result.Length > 最大文字数 Then
            Return Left(result, 最大文字数) + "他（計" & コース名.Count & "コース）"
        Else
            Return result + "（計" & コース名.Count & "コース）"
        End If
    End Function

    Public Shared Function 複数コース名(コース名 As String()) As String
        'コース名を改行で結合する
        Dim コースsプロパティ As String = ""
        ' The separator is added only once the text is non-empty. A leading empty entry therefore
        ' adds nothing, while a later empty entry leaves a blank line: ("A","","C") gives A, an
        ' empty line, then C.
        For Each コース In コース名
            If コースsプロパティ <> "" Then
                コースsプロパティ += vbCrLf
            End If
            コースsプロパティ += コース
        Next
        Return コースsプロパティ
    End Function

#End Region

#Region "文字地判定"

    Public Shared Function 文字列に全角文字が含まれているか(ByVal Check_String As String) As Boolean
        ' Len returns 0 for Nothing as well as for "", so both return False without encoding
        ' anything.
        If Len(Check_String) = 0 Then
            Return False
        End If
        Dim a, b As Integer
        '指定された文字列の文字数を取得  
        a = Len(Check_String)
        'バイト数を求める
        Dim SjisEnc As System.Text.Encoding =
                System.Text.Encoding.GetEncoding("Shift_JIS")
        ' Each character that Shift_JIS stores in two bytes pushes the byte count above the
        ' character count. "aあ" has 2 characters but 3 bytes, so the result is True; half-width
        ' katakana take one byte and do not count.
        b = SjisEnc.GetByteCount(Check_String)
        '比較
        If a <> b Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

#Region "CSVファイルをList<String()>に変換"

    Public Shared Function CSVToList_エンコード取得(csvFileName As String) As List(Of String())

        'テキストファイルの読み込み（カンマ区切り）
        Dim csvEnc As Encoding = エンコード取得(csvFileName)
        ' The heuristic overload returns Nothing for data with control bytes or an undecidable
        ' mix, and this method then returns Nothing. A missing file throws from the byte read,
        ' which sits outside the Try.
        If csvEnc Is Nothing Then Return Nothing
        Dim csvFile = New FileIO.TextFieldParser(csvFileName, csvEnc)
        Try
            Dim csvRecord As List(Of String()) = New List(Of String())
            csvFile.TextFieldType = FileIO.FieldType.Delimited
            csvFile.Delimiters = New String() {","}
            ' Quoted fields may contain commas and line breaks, and the spaces around each field
            ' are trimmed.
            csvFile.HasFieldsEnclosedInQuotes = True
            csvFile.TrimWhiteSpace = True
            '最後まで読み込み  
            While Not csvFile.EndOfData
                'ファイルを最後まで読み込みフィールド取得
                Dim fields = csvFile.ReadFields
                ' Each record is the array from ReadFields as it is, so rows can have different
                ' field counts.
                csvRecord.Add(fields)
            End While
            Return csvRecord
        Catch ex As Exception
            ' A malformed line or any other error gives Nothing rather than a partial list.
            ' Finally closes the parser on every path.
            Return Nothing
        Finally
            csvFile.Close()
        End Try
    End Function

#End Region

#Region "テキストファイルのエンコード取得"

    Public Shared Function テキストファイルを読み込み_エンコード取得(テキストファイルパス As String) As String
        'BOMもバイト列の一部とする
        Dim bytes As Byte() = System.IO.File.ReadAllBytes(テキストファイルパス)
        ' The BOM gets no special treatment here: UTF-8 BOM bytes fit the three-byte UTF-8 pattern
        ' and add to its score. Content that cannot be detected falls back to Encoding.Default.
        Dim enc As Encoding = エンコード取得(bytes)
        If enc Is Nothing Then enc = Encoding.Default
        Dim oneString As String = enc.GetString(bytes)

        Return oneString
    End Function

    Public Shared Function エンコード取得(テキストファイルパス As String) As Encoding
        'BOMもバイト列の一部とする
        Dim bytes As Byte() = System.IO.File.ReadAllBytes(テキストファイルパス)
        Dim enc As Encoding = エンコード取得(bytes)

        Return enc
    End Function

    ''' <summary>
    ''' judgeEncodingBytes : 指定したエンコード[Shift_JIS, EUC-jp, UTF-8]と判定します。
    ''' </summary>
    ''' <remarks>http://dobon.net/vb/dotnet/charcode/judgeencoding.html</remarks>
    Public Shared Function エンコード取得(ByVal bytes As Byte()) As Encoding
        ' The checks run in a fixed order and the first one that decides wins: control bytes, then
        ' pure ASCII, then ISO-2022-JP escapes, then a score contest. An empty array passes every
        ' scan and comes back as ASCII.
        Dim len As Integer = bytes.Length
        Dim b1, b2, b3, b4 As Byte

        'nullバイト、制御コードが含まれているか調べる
        Dim foundNull As Boolean = False
        Dim i As Integer
        For i = 0 To len - 1
            b1 = bytes(i)
            ' Any byte at or below 0x06, or equal to 0x7F or 0xFF, marks the data as non-text. A
            ' zero byte followed by a byte at or below 0x7F returns UTF-16 little-endian at once,
            ' before the rest is scanned.
            If b1 <= &H6 OrElse b1 = &H7F OrElse b1 = &HFF Then
                'nullバイト&制御コードが見つかった時
                foundNull = True
                If b1 = &H0 AndAlso i < len - 1 AndAlso bytes(i + 1) <= &H7F Then
                    'nullの次のバイトが0x7F以下ならば、Unicodeかも知れない
                    Return System.Text.Encoding.Unicode
                End If
            End If
        Next

        'nullバイトが含まれている時はバイナリとして判断しない
        If foundNull Then
            ' Control bytes without that zero pattern give Nothing, which callers treat as
            ' undetectable.
            Return Nothing
        End If

        'すべてのバイトが0x7F以下でエスケープもない時はASCII
        Dim notJapanese As Boolean = True
        For i = 0 To len - 1
            b1 = bytes(i)
            ' An ESC byte (0x1B) or any byte of 0x80 or above means the text is not plain ASCII.
            If b1 = &H1B OrElse &H80 <= b1 Then
                notJapanese = False
                Exit For
            End If
        Next
        If notJapanese Then
            Return System.Text.Encoding.ASCII
        End If

        'ISO-2022-JPのエスケープシーケンスがあるか調べる
        For i = 0 To len - 3
            b1 = bytes(i)
            b2 = bytes(i + 1)
            b3 = bytes(i + 2)

            ' Every escape sequence recognised after ESC returns the same ISO-2022-JP encoding.
            If b1 = &H1B Then
                If b2 = &H24 AndAlso b3 = &H40 Then
                    Return System.Text.Encoding.GetEncoding(50220)
                End If
                If b2 = &H24 AndAlso b3 = &H42 Then
                    Return System.Text.Encoding.GetEncoding(50220)
                End If
                If b2 = &H28 AndAlso (b3 = &H42 OrElse b3 = &H4A) Then
                    Return System.Text.Encoding.GetEncoding(50220)
                End If
                If b2 = &H28 AndAlso b3 = &H49 Then
                    Return System.Text.Encoding.GetEncoding(50220)
                End If
                If i < len - 3 Then
                    b4 = bytes(i + 3)
                    If b2 = &H24 AndAlso b3 = &H28 AndAlso b4 = &H44 Then
                        Return System.Text.Encoding.GetEncoding(50220)
                    End If
                    If i < len - 5 AndAlso b2 = &H26 AndAlso b3 = &H40 AndAlso b4 = &H1B AndAlso
                        bytes(i + 4) = &H24 AndAlso bytes(i + 5) = &H42 Then
                        Return System.Text.Encoding.GetEncoding(50220)
                    End If
                End If
            End If
        Next

        'shift_jisとEUC-JPとutf-8の可能性を調べる
        Dim sjisCount As Integer = 0
        Dim eucCount As Integer = 0
        Dim utf8Count As Integer = 0

        'Shift_JISである可能性をチェックする
        For i = 0 To len - 2
            b1 = bytes(i)
            b2 = bytes(i + 1)
            If ((&H81 <= b1 AndAlso b1 <= &H9F) OrElse (&HE0 <= b1 AndAlso b1 <= &HFC)) AndAlso
               ((&H40 <= b2 AndAlso b2 <= &H7E) OrElse (&H80 <= b2 AndAlso b2 <= &HFC)) Then
                'SJISである可能性が高い時
                sjisCount += 2
                i += 2 - 1
            End If
        Next

        'EUC-JPである可能性をチェックする
        For i = 0 To len - 2
            b1 = bytes(i)
            b2 = bytes(i + 1)
            If ((&HA1 <= b1 AndAlso b1 <= &HFE) AndAlso (&HA1 <= b2 AndAlso b2 <= &HFE)) OrElse
               (b1 = &H8E AndAlso (&HA1 <= b2 AndAlso b2 <= &HDF)) Then
                'EUCである可能性が高い時
                eucCount += 2
                i += 2 - 1
            ElseIf i < len - 2 Then
                b3 = bytes(i + 2)
                If b1 = &H8F AndAlso (&HA1 <= b2 AndAlso b2 <= &HFE) AndAlso
                   (&HA1 <= b3 AndAlso b3 <= &HFE) Then
                    'EUCである可能性が高い時
                    eucCount += 3
                    i += 3 - 1
                End If
            End If
        Next

        'UTF-8である可能性をチェックする
        For i = 0 To len - 2
            b1 = bytes(i)
            b2 = bytes(i + 1)

            If (&HC0 <= b1 AndAlso b1 <= &HDF) AndAlso (&H80 <= b2 AndAlso b2 <= &HBF) Then
                'UTF-8である可能性が高い時
                utf8Count += 2
                i += 2 - 1
            ElseIf i < len - 2 Then
                b3 = bytes(i + 2)

                If (&HE0 <= b1 AndAlso b1 <= &HEF) AndAlso (&H80 <= b2 AndAlso b2 <= &HBF) AndAlso (&H80 <= b3 AndAlso b3 <= &HBF) Then
                    'UTF-8である可能性が高い時
                    utf8Count += 3
                    i += 3 - 1
                End If
            End If
        Next

        ' Debug.WriteLine is compiled only into DEBUG builds.
        Debug.WriteLine(String.Format("sjis = {0}, euc = {1}, utf8 = {2}",
                                      sjisCount, eucCount, utf8Count))

        '可能性が最も高いものを返す
        '可能性が並ぶ場合、判断できないとする
        If eucCount > sjisCount AndAlso eucCount > utf8Count Then
            ' A strict maximum is required. Ties, including all three scores being zero, fall
            ' through and return Nothing.
            Return System.Text.Encoding.GetEncoding(51932)
        ElseIf sjisCount > eucCount AndAlso sjisCount > utf8Count Then
            Return System.Text.Encoding.GetEncoding(932)
        ElseIf utf8Count > eucCount AndAlso utf8Count > sjisCount Then
            Return System.Text.Encoding.UTF8
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Reads the whole file and passes it to the private BOM-only overload. No content heuristics
    ''' are applied, so a file without a BOM gives Nothing.
    ''' </summary>
    Public Shared Function テキストファイルのエンコードを取得(ByVal テキストファイルのパス As String) As System.Text.Encoding
        Dim bytes As Byte() = System.IO.File.ReadAllBytes(テキストファイルのパス)
        Return テキストファイルのエンコードを取得(bytes)
    End Function

    ''' <summary>
    ''' テキストファイルのエンコードを判別する
    ''' </summary>
    ''' <param name="bytes">テキストファイルを読み込んだバイト配列</param>
    ''' <returns>
    ''' 適切なSystem.Text.Encoding。
    ''' 判断できなかった場合はNothing。
    ''' </returns>
    ''' <remarks>
    ''' BOMからエンコードを判断する。
    ''' BOMが存在しない場合はNothingを返す。
    ''' </remarks>
    Private Shared Function テキストファイルのエンコードを取得(ByVal bytes As Byte()) As System.Text.Encoding


        'BOM から調べる

        Dim byteLen As Integer = bytes.Length
        'byteLenが2未満の場合、BOMはないので判断できない
        If byteLen < 2 Then
            ' Fewer than two bytes cannot hold any BOM.
            Return Nothing
        End If

        ' UnicodeEncoding(True, True) is big-endian and writes a byte-order mark when encoding.
        If bytes(0) = &HFE AndAlso bytes(1) = &HFF Then
            'Unicode Big Endian
            Return New System.Text.UnicodeEncoding(True, True)
        End If

        ' FF FE is also how the UTF-32 little-endian BOM starts, so the next two bytes decide:
        ' zeros mean UTF-32 LE, anything else means UTF-16 LE.
        If bytes(0) = &HFF AndAlso bytes(1) = &HFE Then
            If 4 <= byteLen AndAlso bytes(2) = 0 AndAlso bytes(3) = 0 Then
                Return New System.Text.UTF32Encoding(False, True)
            Else
                Return New System.Text.UnicodeEncoding(False, True)
            End If
        End If

        'byteLenが3未満の場合、以降のBOMはないので判断できない
        If byteLen < 3 Then
            Return Nothing
        End If

        If bytes(0) = &HEF AndAlso bytes(1) = &HBB AndAlso bytes(2) = &HBF Then
            ' UTF8Encoding(True, True) writes a BOM when encoding and throws on invalid bytes when
            ' decoding.
            Return New System.Text.UTF8Encoding(True, True)
        End If

        If byteLen < 4 Then
            Return Nothing
        End If

        ' The UTF-32 big-endian BOM needs four bytes, so it is checked last, after its length
        ' guard.
        If bytes(0) = 0 AndAlso bytes(1) = 0 AndAlso bytes(2) = &HFE _
        AndAlso bytes(3) = &HFF Then
            ' UTF-32, Big-Endian 
            Return New System.Text.UTF32Encoding(True, True)
        End If


        'エンコード判定を行わない
        Return Nothing
    End Function
#End Region

#Region "Webページを開く"

    Public Shared Function Webページを開く(URL As String, Optional Webページを開くブラウザ区分 As Webページを開くブラウザ区分 = IxleTia.Webページを開くブラウザ区分.既定のブラウザ) As Diagnostics.Process

        ' The default choice opens the URL through the shell, so the system's registered handler
        ' for the URL's scheme is used.
        Select Case Webページを開くブラウザ区分
            Case IxleTia.Webページを開くブラウザ区分.MicrosoftEdge
                ' The Microsoft-Edge: prefix passes the URL through that protocol handler. For
                ' shell launches like this, Process.Start can return Nothing when no new process
                ' starts, so the result may be Nothing.
                Return Diagnostics.Process.Start("Microsoft-Edge:" & URL)
            Case IxleTia.Webページを開くブラウザ区分.IExplore
                Return Diagnostics.Process.Start("IExplore.exe", URL)
            ' Here msedge is started with --new-window and the URL as an argument, instead of
            ' going through the protocol prefix.
            Case IxleTia.Webページを開くブラウザ区分.MicrosoftEdge_ダイレクト問題表示
                '直接開くとサーバーリソースが見つかりませんエラーが出てしまうので
                ' https://blogs.msdn.microsoft.com/d_parasaka/2015/08/03/microsoft-edge-method-that-uses-an-external-application-such-as-outlook-will-not-start/
                Return Diagnostics.Process.Start("msedge", "--new-window " & URL)
            Case Else
                Return Diagnostics.Process.Start(URL)
        End Select
    End Function

#End Region

#Region "数値の刻む量を設定"

    Public Shared Function 数値を刻む(数値 As Integer, 刻む単位 As Integer) As Integer
        ' Rounds to the nearest multiple of the unit. Math.Round rounds halves to even, and
        ' Round(0.5) is 0, so an exact half always rounds down: 25 by 10 gives 20, while 27 gives
        ' 2 + Round(0.7) = 3, so 30. A unit of zero throws DivideByZeroException at the integer
        ' division.
        Dim 商 As Integer = 数値 \ 刻む単位
        Dim 余り As Integer = 数値 Mod 刻む単位
        Return (商 + Math.Round(余り / 刻む単位, 0)) * 刻む単位
    End Function


#End Region

End Class
