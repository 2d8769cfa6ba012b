Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' The licence activation routine. ActivateForm runs 認証する with the serial number entered, the start
''' menu's cancel menus run 認証を取り消す. Both ask the cloud service's licence operations (シリアル and 認証)
''' and only then change this PC's record in Act.ini through AdminActionManager (Activate / Unactivate,
''' the same commands as DorteRio's).
''' </summary>
Public Class アクティベイト

    Private Shared ReadOnly Property オフライン認証設定 As String
        Get
            Return GetPath(DalrorioPath.ProductFolder) & "\OfflineActSettings.ini"
        End Get
    End Property

    ''' <summary>Offline where the package set up offline activation (OfflineActSettings.ini), else over the internet.</summary>
    Public Shared ReadOnly Property 認証方法 As 認証方法
        Get
            Return If(File.Exists(オフライン認証設定), 認証方法.オフライン, 認証方法.インターネット)
        End Get
    End Property

    ''' <summary>The product the offline serial numbers were issued for (OfflineActSettings.ini holds its ID).</summary>
    Public Shared ReadOnly Property 製品ID As Integer
        Get
            If 認証方法 <> 認証方法.オフライン Then Return 0
            Return CInt(Val(テキストファイルを読み込み(オフライン認証設定)))
        End Get
    End Property

    ''' <summary>
    ''' Activates this PC with the serial number for the installed subjects of its product (only those of
    ''' 科目ID when given). False, after a message, when the number is empty or not ten letters and digits
    ''' (hyphens dropped), when the service has no such serial, or it is unusable, expired or used up.
    ''' </summary>
    Public Shared Function 認証する(ByVal 入力 As String, ByVal 科目ID() As String, ByVal 認証理由 As String) As Boolean
        Dim シリアルNO As String = UCase(指定した文字を除去(If(入力, ""), "-", "―", " "))
        If シリアルNO = "" Then
            MsgBox("シリアルNOを入力してください", MsgBoxStyle.Exclamation)
            Return False
        End If
        If Not Regex.IsMatch(シリアルNO, "^[0-9A-Z]{10}$") Then
            MsgBox("シリアルNOが正しくありません", MsgBoxStyle.Exclamation)
            Return False
        End If

        Dim scr As New ServiceClientRun
        Dim シリアル As DalrorioCloudService.シリアル = Nothing
        While True
            Try
                シリアル = scr.RunFunc1(Of String, DalrorioCloudService.シリアル)(AddressOf DalrorioCloud.Service.GetシリアルByシリアルNO, シリアルNO, "シリアルNOを確認しています")
                If シリアル IsNot Nothing Then
                    シリアル.認証c = scr.RunFunc1(Of String, DalrorioCloudService.認証())(AddressOf DalrorioCloud.Service.Get認証ByシリアルNO, シリアルNO, "シリアルNOを確認しています")
                End If
                Exit While
            Catch ex As ServiceClientRunException
            End Try
        End While

        If シリアル Is Nothing Then
            MsgBox("このシリアルNOでは認証できません", MsgBoxStyle.Exclamation)
            Return False
        End If
        If シリアル.使用不可.GetValueOrDefault Then
            MsgBox("このシリアルNOは使用できません", MsgBoxStyle.Exclamation)
            Return False
        End If
        If シリアル.利用期限有効.GetValueOrDefault AndAlso シリアル.利用期限.GetValueOrDefault < Today Then
            MsgBox("このシリアルNOは利用期限を過ぎています", MsgBoxStyle.Exclamation)
            Return False
        End If
        Dim 製品 = Dalrorio.製品マスターc.FindBy製品ID(シリアル.製品ID.GetValueOrDefault)
        Dim 対象 = If(製品 Is Nothing, {}, 製品.科目ID).Where(Function(x) Dalrorio.科目c.FindBy科目ID(x) IsNot Nothing AndAlso
                                                                   (科目ID Is Nothing OrElse 科目ID.Contains(x))).ToArray
        If 対象.Length = 0 Then
            MsgBox("このシリアルNOで認証できる科目がインストールされていません", MsgBoxStyle.Exclamation)
            Return False
        End If

        ' A PC activated before keeps its activation; a new one takes one of the licences not in use.
        Dim 有効 = シリアル.認証c.Where(Function(x) Not x.認証取消.GetValueOrDefault).ToArray
        If Not 有効.Any(Function(x) x.PC名 = Dalrorio.ActivateManager.PC名) Then
            If 有効.Length >= シリアル.ライセンス数.GetValueOrDefault Then
                MsgBox("このシリアルNOのライセンス数を超えているため認証できません", MsgBoxStyle.Exclamation)
                Return False
            End If
            Dim PC = PC製造情報を取得する()
            Dim 認証 As New DalrorioCloudService.認証 With {
                .シリアル管理NO = シリアル.シリアル管理NO, .PC名 = Dalrorio.ActivateManager.PC名, .認証日 = Now,
                .認証方法 = 認証方法.ToString, .認証理由 = 認証理由, .認証取消 = False,
                .ユーザーによる認証取消有効 = Dalrorio.ユーザーによる認証取消有効,
                .IdentifyingNumber = PC("IdentifyingNumber"), .Name = PC("Name"), .Vendor = PC("Vendor"), .Version = PC("Version")}
            While True
                Try
                    If scr.RunFunc1(Of DalrorioCloudService.認証, DalrorioCloudService.認証)(AddressOf DalrorioCloud.Service.Add認証, 認証, "認証しています") Is Nothing Then Return False
                    Exit While
                Catch ex As ServiceClientRunException
                End Try
            End While
        End If

        Dalrorio.AdminActionManager.AdminAction実行("Activate " & String.Join(",", 対象) & " " & シリアルNO)
        Return True
    End Function

    ''' <summary>
    ''' Cancels this PC's activation of the serial numbers Act.ini records for the subjects on the service
    ''' (認証取消), then drops every Act.ini record of those serial numbers. ユーザーによる: the user's own cancel,
    ''' allowed only where the activation allows it. False, after a message, when nothing is activated or the
    ''' service gives no activation of this PC to cancel.
    ''' </summary>
    Public Shared Function 認証を取り消す(ByVal 科目ID() As String, ByVal ユーザーによる As Boolean) As Boolean
        Dim シリアルNOc = Dalrorio.認証c.Where(Function(x) 科目ID.Contains(x.SubjectID)).Select(Function(x) x.シリアルNO).Distinct.ToArray
        If シリアルNOc.Length = 0 Then
            MsgBox("ライセンス認証されている科目がありません", MsgBoxStyle.Exclamation)
            Return False
        End If

        Dim scr As New ServiceClientRun
        For Each シリアルNO In シリアルNOc
            Dim 認証c As DalrorioCloudService.認証() = Nothing
            While True
                Try
                    認証c = scr.RunFunc1(Of String, DalrorioCloudService.認証())(AddressOf DalrorioCloud.Service.Get認証ByシリアルNO, シリアルNO, "認証情報を確認しています")
                    Exit While
                Catch ex As ServiceClientRunException
                End Try
            End While
            Dim このPC = If(認証c, {}).FirstOrDefault(Function(x) x.PC名 = Dalrorio.ActivateManager.PC名 AndAlso Not x.認証取消.GetValueOrDefault)
            If このPC Is Nothing OrElse (ユーザーによる AndAlso Not このPC.ユーザーによる認証取消有効.GetValueOrDefault) Then
                MsgBox("ライセンス認証を取り消すことができませんでした", MsgBoxStyle.Exclamation)
                Return False
            End If
            このPC.認証取消 = True
            While True
                Try
                    scr.RunSub1(Of DalrorioCloudService.認証)(AddressOf DalrorioCloud.Service.Update認証, このPC, "認証を取り消しています")
                    Exit While
                Catch ex As ServiceClientRunException
                End Try
            End While
        Next

        Dim 対象 = Dalrorio.認証c.Where(Function(x) シリアルNOc.Contains(x.シリアルNO)).Select(Function(x) x.SubjectID)
        Dalrorio.AdminActionManager.AdminAction実行("Unactivate " & String.Join(",", 対象))
        Return True
    End Function

End Class
