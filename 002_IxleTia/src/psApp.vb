' Wraps client-side calls to a remote service: uploading point summaries, logging out the current
' access session, building a support mail, caching an encryption password in the registry, binding
' per-subject point summaries, and recording consent to an agreement. Each service call follows
' the same pattern. A ServiceClientRun is created and the call is repeated in a loop while it
' throws ServiceClientRunException. Any other exception is rethrown. The methods read and write
' shared state such as アクセス, 利用者, 管理者, m_NPWDForEnc and ポイントサマリー科目c.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles
Imports System.Management

Partial Public Class psApp

    ''' <summary>
    ''' Sends the current 利用者, the subject ID, both proficiency counts from the subject's 問題ALLc and
    ''' its クリア value to the service.
    ''' </summary>
    Public Shared Sub ポイントサマリー_アップロード(ByVal 科目ID As String)
        Dim 科目 = Dalrorio.科目c.FindBy科目ID(科目ID)
        Dim 習熟度構成 = 科目.問題ALLc.習熟度構成

        Dim srv As New ServiceClientRun

        ' The loop ends only when the call returns or throws something other than
        ' ServiceClientRunException, which restarts the call with no limit or delay.
        While True
            Try
                srv.RunFunc5(Of psService.利用者, String, Integer, Integer, Integer, psService.ポイントサマリー())(AddressOf Service.Setポイントサマリー2, 利用者, 科目ID, 習熟度構成.習熟度A, 習熟度構成.習熟度B, 科目.クリア, "習熟度をダウンロードしています")

            Catch er As ServiceClientRunException
                Continue While
            Catch ex As Exception
                Throw ex
            End Try
            Exit While
        End While

    End Sub

    Public Shared Sub アクセスログアウト()
        ' When the status is "Accessing", the logout runs on a new thread so the caller does not
        ' wait for the service.
        If アクセス?.Status <> "Accessing" Then Exit Sub
        Dim th As New Threading.Thread(AddressOf AccessLogout)
        th.Start()
    End Sub

    Private Shared Sub AccessLogout()

        Dim srv As New ServiceClientRun

        ' The returned アクセス replaces the shared field, so later status checks see the service's
        ' post-logout state.
        While True
            Try
                アクセス = srv.RunFunc1(Of Integer, psService.アクセス)(AddressOf Service.アクセスログアウト, アクセス.AccessID, "")
            Catch er As ServiceClientRunException
                Continue While
            Catch ex As Exception
                Throw ex
            End Try
            Exit While
        End While

    End Sub

    ''' <summary>
    ''' Returns Nothing when the user has no non-empty address, so callers must handle a missing
    ''' mail.
    ''' </summary>
    Public Shared Function GetSupportMail(ByVal School As psService.スクール, ByVal Course As psService.コース, ByVal User As psService.利用者, ByVal Administrators As psService.管理者(), ByVal Subject_ As psService.科目, ByVal MailMessage As psService.メールメッセージ, ByVal CourseMailMessage As psService.コースメールメッセージ) As psService.InfomationOfMail
        Dim メールアドレス = GetMailAddressText({User.利用者メールアドレス1, User.利用者メールアドレス2}.ToList)
        If メールアドレス = "" Then Return Nothing

        Dim メール As New psService.InfomationOfMail
        メール.To_ = メールアドレス.Split(",")

        ' Administrator addresses go to Cc. RemoveEmptyEntries makes an all-empty join produce an
        ' empty array rather than one empty string.
        If Course.管理者にもメールを送信する = True Then
            Dim mailAddress As New List(Of String)
            For Each 管理者 As psService.管理者 In Administrators
                mailAddress.Add(管理者.管理者メールアドレス1)
                mailAddress.Add(管理者.管理者メールアドレス2)
            Next
            メール.Cc = GetMailAddressText(mailAddress).Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
        Else
            メール.Cc = {}
        End If

        Dim subject As String
        Dim body As String
        ' A course-specific message takes precedence over the general one.
        If CourseMailMessage IsNot Nothing Then
            subject = CourseMailMessage.Subject
            body = CourseMailMessage.Body
        Else
            subject = MailMessage.Subject
            body = MailMessage.Body
        End If

        Dim sb As New Text.StringBuilder(body)
        ' Each placeholder is a localized word in square brackets, replaced by the school, course
        ' and user name, and by the subject name when a subject is given. Only the body is
        ' substituted, not the subject line.
        sb.Replace("[" & GetResourceString("r161120163707785", "IxleTia.LocalizeResourceString") & "]", School.スクール名)
        sb.Replace("[" & GetResourceString("r161116105709530", "IxleTia.LocalizeResourceString") & "]", Course.コース名)
        sb.Replace("[" & GetResourceString("r161119163052566", "IxleTia.LocalizeResourceString") & "]", User.利用者名)
        If Subject_ IsNot Nothing Then
            sb.Replace("[" & GetResourceString("r161115174954859", "IxleTia.LocalizeResourceString") & "]", Subject_.科目名)
        End If

        メール.Subject = subject
        メール.Body = sb.ToString
        メール.Memo = School.スクール名 & vbCrLf & Course.コース名

        Return メール
    End Function

    ''' <summary>
    ''' Joins the non-empty entries with commas. For example, {"a@x", "", "b@y"} gives "a@x,b@y",
    ''' and an all-empty list gives "".
    ''' </summary>
    Private Shared Function GetMailAddressText(ByVal メールアドレス As List(Of String)) As String
        Dim address As String = ""
        For Each mail In メールアドレス
            If mail = "" Then Continue For

            If address <> "" Then address &= ","
            address &= mail
        Next
        Return address
    End Function

    ''' <summary>
    ''' Skips all work when m_NPWDForEnc already has a value.
    ''' </summary>
    Public Shared Async Function SetNPWDForEnc() As Task
        If (m_NPWDForEnc Is Nothing OrElse m_NPWDForEnc = "") Then
            Dim NPWDForEncID = DirectCast(GetRegistry(サブキー区分.CurrentUser_Dalrorio, "NPWDForEncID", Nothing), Integer?)
            Dim NPWDForEnc = GetRegistry(サブキー区分.CurrentUser_Dalrorio, "NPWDForEnc", "")

            Dim frmWaiting As New WaitingForm(GetResourceString("r161119172358631", "IxleTia.LocalizeResourceString"))
            frmWaiting.Show()
            frmWaiting.Refresh()

            Dim srv As New ServiceClientRun

            Dim ID As Integer

            While True
                Try
                    ID = Await srv.RunFuncAsync(Of Integer)(AddressOf Service.GetNPWDForEncIDAsync, "")
                    ' With a stored ID of 3 and a service ID of 4, or with no stored ID, the
                    ' password is downloaded and both values are saved. With equal IDs, the
                    ' registry copy is reused without a second call.
                    If NPWDForEncID Is Nothing OrElse NPWDForEncID <> ID Then
                        Dim NPWD = Await srv.RunFuncAsync(Of String)(AddressOf Service.GetNPWDForEncAsync, "")
                        m_NPWDForEnc = NPWD
                        SetRegistry(サブキー区分.CurrentUser_Dalrorio, "NPWDForEncID", ID)
                        SetRegistry(サブキー区分.CurrentUser_Dalrorio, "NPWDForEnc", m_NPWDForEnc)
                    Else
                        m_NPWDForEnc = NPWDForEnc     'レジストリから
                    End If
                Catch er As ServiceClientRunException
                    Continue While
                Catch ex As Exception
                    Throw ex
                End Try
                Exit While
            End While

            frmWaiting.Close()

        End If
    End Function

    ''' <summary>
    ''' Rebuilds the dictionary from scratch and needs WaitingForm.Instance to exist for the
    ''' progress text.
    ''' </summary>
    Public Shared Async Function ポイントサマリー科目cバインド_すべての科目Async(ByVal Summarys As psService.ポイントサマリー()) As Task
        ポイントサマリー科目c = New Dictionary(Of String, psService.ポイントサマリー())

        For Each 対象科目 As 科目 In Dalrorio.科目c
            WaitingForm.Instance.msg.Text = GetResourceString("r161119172358631", "IxleTia.LocalizeResourceString") & "：ランキング" & vbCrLf & "（" & 対象科目.科目マスター.科目名 & "）"
            WaitingForm.Instance.Refresh()
            ' Only premium-enabled, non-exam subjects are bound. Each runs on a worker thread and
            ' is awaited before the next subject starts.
            If 対象科目.プレミアムシステム有効 AndAlso Not 対象科目.科目マスター.試験 Then
                Await Task.Run(Sub() ポイントサマリー科目cバインド_共通処理(対象科目.科目ID, Summarys))
            End If
        Next
    End Function

    Public Shared Async Function 問題募集科目を利用するにあたっての同意事項() As Task(Of String)
        Dim テキスト As New テキストDisplay
        テキスト.txtテキスト.ReadOnly = True
        テキスト.Text &= "問題募集科目を利用するにあたっての同意事項"

        テキスト.txtテキスト.Text &= "１．問題募集科目（以下「本科目」という）において作成された著作物（以下「本著作物」という。）に関する著作権（著作権法第27条及び第28条の権利を含むがそれらに限られない。）は、株式会社エグザンプルに帰属すること" & vbCrLf & vbCrLf
        テキスト.txtテキスト.Text &= "２．本著作物について著作者人格権を行使しないこと" & vbCrLf & vbCrLf
        テキスト.txtテキスト.Text &= "３．株式会社エグザンプル及び株式会社エグザンプルの指定する者は本著作物を自由に利用、販売、改変、他の問題との結合及び削除その他の修正することができること" & vbCrLf & vbCrLf
        テキスト.txtテキスト.Text &= "４．株式会社エグザンプルは本著作物の利用に当たっては、著作者の表示をし、又はしないことができること" & vbCrLf & vbCrLf
        テキスト.txtテキスト.Text &= "５．本科目の問題等の作成において第三者の著作権その他の権利を侵害しないこと"

        テキスト.クリア_Button.Visible = False
        テキスト.OK_Button.Text = "同意する"
        テキスト.Cancel_Button.Text = "同意しない"
        ' On refusal, nothing is saved and the sentinel "同意しない" is returned. On acceptance, the
        ' method returns "".
        If テキスト.ShowDialog() <> DialogResult.OK Then Return "同意しない"
        管理者.問題募集科目同意日 = Now()

        Dim srv As New ServiceClientRun

        While True
            Try
                ' The shared 管理者 carries the new consent date to the service, with retries as in
                ' the other calls.
                Await srv.RunSub1Async(Of psService.管理者)(AddressOf Service.UpdateAdministratorAsync, 管理者, "管理者を更新しています")
            Catch er As ServiceClientRunException
                Continue While
            Catch ex As Exception
                Throw ex
            End Try
            Exit While
        End While

        Return ""
    End Function

End Class
