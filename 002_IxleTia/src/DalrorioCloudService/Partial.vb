' Adds client-side computed members to the service data classes シリアル and 共有問題. For シリアル, it picks
' this PC's activation and the other PCs' revocable activations out of the 認証c array, and looks up
' the product and seller names in the master collections. It also formats the serial number for
' display. For 共有問題, it maps アプリケーション区分 values 0, 1 and 2 to an Office file name, kind and local
' path. The array getters turn Nothing into an empty array, so the LINQ queries built on them
' never get a null source.
Option Strict Off
Option Explicit On



Namespace DalrorioCloudService
Partial Public Class シリアル
    Private m_認証c As 認証()

    Public Property 認証c As 認証()
        Get
            ' Creating the empty array here means このPCの認証 and 取消可能な他のPCの認証c can run Where even
            ' when the array was never set or was set to Nothing.
            If Me.m_認証c Is Nothing Then Me.m_認証c = New 認証() {}
            Return Me.m_認証c
        End Get
        Set(value As 認証())
            Me.m_認証c = value
        End Set
    End Property
    Public ReadOnly Property このPCの認証 As 認証
        Get
            ' FirstOrDefault gives Nothing when no activation has this PC's name, and the first
            ' match when several do, so callers must check for Nothing.
            Return Me.認証c.Where(Function(x) x.PC名 = Dalrorio.ActivateManager.PC名).FirstOrDefault
        End Get
    End Property
    Public ReadOnly Property 取消可能な他のPCの認証c As 認証()
        Get
            ' Keeps only activations from other PCs that the user may revoke and that are not
            ' already revoked, so this PC's own activation is never offered.
            Return Me.認証c.Where(Function(x) x.PC名 <> Dalrorio.ActivateManager.PC名 AndAlso x.ユーザーによる認証取消有効 = True AndAlso x.認証取消 <> True).ToArray
        End Get
    End Property
    Public ReadOnly Property 製品名 As String
        Get
            ' The name is looked up in the product master on every read and is not cached, so it
            ' follows changes to 製品ID or the master.
            Return Dalrorio.製品マスターc.FindBy製品ID(製品ID).製品名
        End Get
    End Property
    Public ReadOnly Property 販売先名 As String
        Get
            Return Dalrorio.販売先マスターc.FindBy販売先ID(販売先ID).販売先名
        End Get
    End Property
    Public ReadOnly Property 管理NO As String
        Get
            Return CStr(シリアル管理NO)
        End Get
    End Property
    Public ReadOnly Property シリアルNO_表示用 As String
        Get
            ' Splits the serial into two five-character groups and upper-cases them, e.g.
            ' "abcde12345" becomes "ABCDE-12345"; a shorter serial such as "abc" gives "ABC-",
            ' because Mid returns what is left.
            Return UCase(Mid(シリアルNO, 1, 5)) & "-" & UCase(Mid(シリアルNO, 6, 5))
        End Get
    End Property
End Class
Partial Public Class 共有問題
    Private _共有解説c As 共有解説()

    Public ReadOnly Property Officeファイル名 As String
        Get
            ' For example, 科目ID "W01", 共有問題ID 7 and 区分 0 give "W01.7.docx". A 区分 that is Nothing
            ' makes every comparison fail, so it reaches the exception just like an unknown value.
            If Me.アプリケーション区分 = 0 Then Return Me.科目ID & "." & Me.共有問題ID & ".docx"
            If Me.アプリケーション区分 = 1 Then Return Me.科目ID & "." & Me.共有問題ID & ".xlsx"
            If Me.アプリケーション区分 = 2 Then Return Me.科目ID & "." & Me.共有問題ID & ".pptx"
            Throw New Exception("アプリケーション区分が不適切です")
        End Get
    End Property
    Public ReadOnly Property Officeファイル名_問題ID As String
        Get
            ' Same mapping as Officeファイル名, but keyed by 問題ID instead of 共有問題ID.
            If Me.アプリケーション区分 = 0 Then Return Me.科目ID & "." & Me.問題ID & ".docx"
            If Me.アプリケーション区分 = 1 Then Return Me.科目ID & "." & Me.問題ID & ".xlsx"
            If Me.アプリケーション区分 = 2 Then Return Me.科目ID & "." & Me.問題ID & ".pptx"
            Throw New Exception("アプリケーション区分が不適切です")
        End Get
    End Property
    Public ReadOnly Property Office区分 As String
        Get
            If Me.アプリケーション区分 = 0 Then Return "Word"
            If Me.アプリケーション区分 = 1 Then Return "Excel"
            If Me.アプリケーション区分 = 2 Then Return "PowerPoint"
            Throw New Exception("アプリケーション区分が不適切です")
        End Get
    End Property
    Public ReadOnly Property Officeファイル_ローカルパス As String
        Get
            ' Inherits Officeファイル名's exception when アプリケーション区分 is not 0, 1 or 2.
            Return Dalrorio.GetPath(DalrorioPath.SharedSubjects, "") & "\" & Me.Officeファイル名
        End Get
    End Property
    Public ReadOnly Property 共有_StartWith As String
        Get
            ' The trailing dot keeps prefix matches exact: "W01.7." matches "W01.7.xlsx" but not
            ' "W01.70.xlsx".
            Return Me.科目ID & "." & Me.共有問題ID & "."
        End Get
    End Property


    '共有プロセスで使用する、フラグの一時保存用変数
    Public Property Officeファイルのアップロードが必要 As Boolean
    Public Property 共有解説の同期が必要 As Boolean

    Public Property 共有解説c As 共有解説()
        Get
            ' Same lazy empty-array rule as 認証c, so callers can loop over it without a null check.
            If Me._共有解説c Is Nothing Then Me._共有解説c = New 共有解説() {}
            Return Me._共有解説c
        End Get
        Set(value As 共有解説())
            Me._共有解説c = value
        End Set
    End Property
End Class
'''<summary>
''' The subject and question a copied 問題 came from (custom and CAL subjects, as アイテム has them).
''' They have no DataMember, so they stay on this side like 共有問題's flags.
'''</summary>
Partial Public Class 問題
    Public Property 参照元の科目ID As String
    Public Property 参照元の問題ID As Integer?
End Class
End Namespace
