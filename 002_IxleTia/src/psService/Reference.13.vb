Imports System.Runtime.Serialization

Namespace psService

    ''' <summary>
    ''' Data contracts of the premium service that the operations and their callers use but the
    ''' service reference lacks. Each carries the members the callers read and write; Name and
    ''' Namespace are the wire names, as in the generated contracts.
    ''' </summary>
    <DataContract(Name:="利用者", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>
    Partial Public Class 利用者
        ''' <summary>
        ''' No DataMember here sets a Name, so each wire element is named after its property.
        ''' Renaming a property breaks the match with the service's contract. 利用者ID is a plain
        ''' Integer, so an instance built without setting it sends 0.
        ''' </summary>
        <DataMember> Public Property 利用者ID As Integer
        <DataMember> Public Property スクールID As String
        <DataMember> Public Property 利用者ログインID As String
        <DataMember> Public Property 利用者名 As String
        <DataMember> Public Property 利用者パスワード As String
        <DataMember> Public Property 利用者メールアドレス1 As String
        <DataMember> Public Property 利用者メールアドレス2 As String
        <DataMember> Public Property 学部名 As String
        ''' <summary>
        ''' The nullable members can carry "no value" on the wire, which is kept apart from 0 or
        ''' False. A reader of コースID has to handle Nothing before it uses the number.
        ''' </summary>
        <DataMember> Public Property コースID As Integer?
        ''' <summary>
        ''' The dates are sent as they are set. The staff forms call ToLocalTime on service times
        ''' before they show them.
        ''' </summary>
        <DataMember> Public Property 登録日 As Date?
        <DataMember> Public Property メールサポート無効 As Boolean?
        <DataMember> Public Property ショートカットキー有効 As Boolean?
        <DataMember> Public Property ショートカットキー As String
        <DataMember> Public Property 購入チェック As Boolean?
        <DataMember> Public Property 購入チェック製品 As String
        <DataMember> Public Property 購入チェック済製品 As String
        ''' <summary>
        ''' This flag and 目標正答確率指定値 below are separate members. The flag can be False or Nothing
        ''' while the value is still set.
        ''' </summary>
        <DataMember> Public Property 目標正答確率指定有効 As Boolean?
        <DataMember> Public Property 目標正答確率指定値 As Double?
    End Class

    <DataContract(Name:="管理者", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>
    Partial Public Class 管理者
        ''' <summary>
        ''' Unlike 利用者, this ID is a plain Integer with no nullable form, so an unset one is sent as
        ''' 0.
        ''' </summary>
        <DataMember> Public Property 管理者ID As Integer
        <DataMember> Public Property スクールID As String
        <DataMember> Public Property 管理者ログインID As String
        <DataMember> Public Property 管理者名 As String
        <DataMember> Public Property 管理者パスワード As String
        <DataMember> Public Property 管理者メールアドレス1 As String
        <DataMember> Public Property 管理者メールアドレス2 As String
        ''' <summary>0 運用権限あり, 1 運用権限なし, 2 アシスタント.</summary>
        <DataMember> Public Property 管理者区分 As Integer?
        ''' <summary>
        ''' 利用月数, two lines down, also decides PS利用権有効.
        ''' </summary>
        <DataMember> Public Property 登録日 As Date?
        ''' <summary>
        ''' Any value here, including 0, makes PS利用権有効 True. Only Nothing makes it False.
        ''' </summary>
        <DataMember> Public Property 利用月数 As Integer?
        <DataMember> Public Property 問題募集科目同意日 As Date?

        ''' <summary>An administrator registered under a PS利用権 grant carries its 利用月数.</summary>
        Public ReadOnly Property PS利用権有効 As Boolean
            Get
                ' Without a DataMember attribute this property is not serialized. It is worked out
                ' again on each read from whatever 利用月数 holds now, so 利用月数 = 0 gives True and
                ' Nothing gives False.
                Return 利用月数.HasValue
            End Get
        End Property

        ''' <summary>
        ''' A new pair is built on each read from the current login ID and name. Either part can be
        ''' Nothing, and the property is not sent on the wire.
        ''' </summary>
        Public ReadOnly Property 管理者ログインID名前 As KeyValuePair(Of String, String)
            Get
                Return New KeyValuePair(Of String, String)(管理者ログインID, 管理者名)
            End Get
        End Property
    End Class

    <DataContract(Name:="アクセス", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>
    Partial Public Class アクセス
        ''' <summary>
        ''' psアクセス管理 collects these IDs from the selected rows and passes them to Cleanupアクセス and
        ''' Deleteアクセス.
        ''' </summary>
        <DataMember> Public Property AccessID As Integer
        ''' <summary>"Accessing" while the session is open.</summary>
        <DataMember> Public Property Status As String
    End Class

    <DataContract(Name:="カスタム科目", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>
    Partial Public Class カスタム科目
        ''' <summary>
        ''' Subject IDs are strings in this contract and in ポイントサマリー, 試験ログ and カスタム問題. The other IDs
        ''' are Integers.
        ''' </summary>
        <DataMember> Public Property 科目ID As String
        <DataMember> Public Property スクールID As String
        <DataMember> Public Property 科目名 As String
        <DataMember> Public Property 試験 As Boolean?
        <DataMember> Public Property 試験時間_分 As Integer?
        ''' <summary>
        ''' カスタム問題 is declared outside the psService namespace. Its DataContract Namespace is the
        ''' same as the others, so serialization is not affected.
        ''' </summary>
        <DataMember> Public Property カスタム問題c As カスタム問題()
    End Class

    <DataContract(Name:="ポイントサマリー", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>
    Partial Public Class ポイントサマリー
        ''' <summary>
        ''' 利用者ID together with 科目ID is the pair that ポイントサマリー修正 takes to recount one summary.
        ''' </summary>
        <DataMember> Public Property 利用者ID As Integer
        <DataMember> Public Property 科目ID As String
        <DataMember> Public Property クリア As Integer?
        <DataMember> Public Property A As Integer?
        <DataMember> Public Property B As Integer?
        <DataMember> Public Property ボーナスポイント As Integer?
    End Class

    <DataContract(Name:="講座単元利用者", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>
    Partial Public Class 講座単元利用者
        ''' <summary>
        ''' All three IDs are non-nullable, so an unset one is sent as 0. 出席 is the only member that
        ''' can be left without a value.
        ''' </summary>
        <DataMember> Public Property 講座ID As Integer
        <DataMember> Public Property 単元ID As Integer
        <DataMember> Public Property 利用者ID As Integer
        <DataMember> Public Property 出席 As Boolean?
    End Class

    <DataContract(Name:="学習計画", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>
    Partial Public Class 学習計画
        <DataMember> Public Property 学習計画ID As Integer
        <DataMember> Public Property 利用者ID As Integer
        <DataMember> Public Property 作成日 As Date?
        <DataMember> Public Property 提出済 As Boolean?
        <DataMember> Public Property 提出日 As Date?
    End Class

    <DataContract(Name:="試験ログ", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>
    Partial Public Class 試験ログ
        ''' <summary>
        ''' 利用者ID is nullable here, unlike in the other contracts, so a log can arrive without a
        ''' user.
        ''' </summary>
        <DataMember> Public Property 試験ログID As Integer
        <DataMember> Public Property 利用者ID As Integer?
        <DataMember> Public Property 科目ID As String
        <DataMember> Public Property 問題数 As Integer?
        <DataMember> Public Property 正答数 As Integer?
        <DataMember> Public Property 試験実施回数 As Integer?
        <DataMember> Public Property 試験実施時間_秒 As Integer?
        <DataMember> Public Property 試験時間_分 As Integer?
        ''' <summary>
        ''' 試験終了区分 is free text. Nothing in this file limits its values.
        ''' </summary>
        <DataMember> Public Property 試験終了区分 As String
        <DataMember> Public Property 試験開始時間 As Date?
        <DataMember> Public Property 試験終了時間 As Date?
        <DataMember> Public Property 試験詳細ログ As String
    End Class

    <DataContract(Name:="グループポイントサマリー", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>
    Partial Public Class グループポイントサマリー
    End Class

    <DataContract(Name:="ErrorLogData", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>
    Partial Public Class ErrorLogData
        ''' <summary>
        ''' The RowKey of each entry is what DeleteErrorLogs takes to choose which logs to delete.
        ''' </summary>
        <DataMember> Public Property PartitionKey As String
        <DataMember> Public Property RowKey As String
        ''' <summary>
        ''' ErrorTime is a plain Date, so an entry built without it is sent as Date.MinValue.
        ''' </summary>
        <DataMember> Public Property ErrorTime As Date
        <DataMember> Public Property Message As String
        <DataMember> Public Property InnerException As String
        <DataMember> Public Property Source As String
        <DataMember> Public Property StackTrace As String
        <DataMember> Public Property TargetSite As String
    End Class

    <DataContract(Name:="LoginLogData", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>
    Partial Public Class LoginLogData
        ''' <summary>
        ''' DeleteLoginLogs takes RowKey values, in the same way that DeleteErrorLogs does for error
        ''' logs.
        ''' </summary>
        <DataMember> Public Property PartitionKey As String
        <DataMember> Public Property RowKey As String
        ''' <summary>
        ''' LoginTime is a plain Date, as ErrorTime is, so an unset value is sent as Date.MinValue.
        ''' </summary>
        <DataMember> Public Property LoginTime As Date
        <DataMember> Public Property SchoolID As String
        <DataMember> Public Property SchoolName As String
        <DataMember> Public Property LoginID As String
        <DataMember> Public Property LoginName As String
        <DataMember> Public Property LoginType As String
        <DataMember> Public Property AdministratorType As String
        <DataMember> Public Property CurrentVersion As String
        <DataMember> Public Property ProgramVersion As String
        <DataMember> Public Property EndpointAddress As String
        <DataMember> Public Property EndpointBinding As String
    End Class

    <DataContract(Name:="レジストリ", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>
    Partial Public Class レジストリ
        ''' <summary>
        ''' サブキー区分 and レジストリ名 are the two strings that Getレジストリ and Deleteレジストリ take to find one
        ''' entry. 値 is kept as text whatever it holds.
        ''' </summary>
        <DataMember> Public Property サブキー区分 As String
        <DataMember> Public Property レジストリ名 As String
        <DataMember> Public Property 値 As String
    End Class

    ''' <summary>
    ''' The class has no members of its own and only groups the nested constant class.
    ''' </summary>
    Public Class 自動採番クラス
        ''' <summary>Values of CATログ.利用者識別区分.</summary>
        Public Class 利用者識別区分
            ''' <summary>
            ''' The constant's value is the same as its name.
            ''' </summary>
            Public Const CAT_利用者 As String = "CAT_利用者"
        End Class
    End Class

End Namespace

''' <summary>One question of a カスタム科目, taken from 科目ID/問題ID and shown as カスタム問題ID.</summary>
<DataContract(Name:="カスタム問題", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>
Public Class カスタム問題
    ''' <summary>
    ''' 科目ID together with 問題ID names the question. 表示順 is a plain Integer, so an unset one is sent
    ''' as 0.
    ''' </summary>
    <DataMember> Public Property カスタム問題ID As Integer
    <DataMember> Public Property 科目ID As String
    <DataMember> Public Property 問題ID As Integer
    <DataMember> Public Property 表示順 As Integer
End Class
