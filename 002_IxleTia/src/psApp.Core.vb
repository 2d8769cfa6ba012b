' psApp members that the standalone path uses: the premium switch, the login kind and the names of
' the per-user learning data files.
Partial Public Class psApp

    ''' <summary>On while a premium-system session runs (cleared for standalone use).</summary>
    Public Shared Property プレミアムシステム有効 As Boolean

    ''' <summary>The premium setting made at install (psInitialSettings: AdminActionDatabase.xml or HKLM).</summary>
    Public Shared ReadOnly Property プレミアムシステム有効_初期値 As Boolean
        Get
            Dim v As String = Dalrorio.AdminActionManager.AdminAction読み込み("psプレミアムシステム有効_初期値", "False")
            Return v <> "" AndAlso CBool(v)
        End Get
    End Property

    Public Shared Property ログイン区分 As ログイン区分

    ''' <summary>Standalone start: no premium session.</summary>
    Public Shared Sub 初期設定_未ログイン()
        ログイン区分 = ログイン区分.未ログイン
        プレミアムシステム有効 = False
    End Sub

    ''' <summary>File name of a subject's learning data: &lt;科目ID&gt;.&lt;type&gt;.xml.</summary>
    Public Shared Function GetLocalFileName(ByVal 科目ID As String, ByVal データ種別 As psDataType) As String
        Return 科目ID & "." & データ種別.ToString & ".xml"
    End Function

#Region "習熟度の同期"
    ''' <summary>Mastery changes go to the premium server only for a logged-in user; standalone keeps them local.</summary>
    Friend Shared ReadOnly Property 習熟度を送信する As Boolean
        Get
            Return プレミアムシステム有効 AndAlso ログイン区分 = ログイン区分.利用者 AndAlso 利用者 IsNot Nothing
        End Get
    End Property

    Public Shared Sub Set習熟度(ByVal 科目ID As String, ByVal 問題ID As Integer, ByVal 習熟度 As String)
        If Not 習熟度を送信する Then Exit Sub
        Dim k As New psService.習熟度 With {.利用者ID = 利用者.利用者ID, .科目ID = 科目ID, .問題ID = 問題ID, .習熟度レベル = 習熟度}
        ServiceClientRun.再試行(Sub(srv) srv.RunSub1(Of psService.習熟度)(AddressOf Service.Set習熟度, k, ""))
    End Sub

    Public Shared Sub SetRange習熟度(ByVal 科目ID As String, ByVal 習熟度 As Dictionary(Of Integer, String))
        If Not 習熟度を送信する Then Exit Sub
        Dim c = 習熟度.Select(Function(x) New psService.習熟度 With {.利用者ID = 利用者.利用者ID, .科目ID = 科目ID, .問題ID = x.Key, .習熟度レベル = x.Value}).ToArray
        ServiceClientRun.再試行(Sub(srv) srv.RunSub1(Of psService.習熟度())(AddressOf Service.SetRange習熟度, c, ""))
    End Sub

    Public Shared Sub Delete習熟度(ByVal 科目ID As String)
        If Not 習熟度を送信する Then Exit Sub
        ServiceClientRun.再試行(Sub(srv) srv.RunSub2(Of Integer, String)(AddressOf Service.Delete習熟度, 利用者.利用者ID, 科目ID, ""))
    End Sub

    ''' <summary>Records a clear of the subject (and its bonus points, when given) for the logged-in user.</summary>
    Public Shared Sub クリア(ByVal 科目ID As String, ByVal ボーナスポイント As Integer?)
        If Not 習熟度を送信する Then Exit Sub
        ServiceClientRun.再試行(Sub(srv) srv.RunFunc2(Of Integer, String, psService.クリア)(AddressOf Service.Addクリア, 利用者.利用者ID, 科目ID, ""))
        ' 科目.クリア, which ポイントサマリー_アップロード sends at the end of the run, counts it.
        Dalrorio.科目c.FindBy科目ID(科目ID).クリア += 1
        If ボーナスポイント IsNot Nothing Then
            Dim b As New psService.ボーナス With {.利用者ID = 利用者.利用者ID, .科目ID = 科目ID, .ボーナスポイント = ボーナスポイント, .ボーナス日 = Now}
            ServiceClientRun.再試行(Sub(srv) srv.RunFunc1(Of psService.ボーナス, psService.ボーナス)(AddressOf Service.Addボーナス, b, ""))
        End If
    End Sub
#End Region

End Class
