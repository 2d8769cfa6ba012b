''' <summary>
''' Keeps the mail templates for online buyers as an array keyed by Subject. The constructor reads
''' the array from the cloud registry value "OnlineShopMails", and every Add, Update and Delete
''' writes the whole array back through Save. CurrentMail looks CurrentSubject up again on each
''' read.
''' </summary>
Public Class オンライン購入者への送信メールModel
    Public Property オンライン購入者への送信メールc As オンライン購入者への送信メール()
    Public Property CurrentSubject As String
    Public ReadOnly Property CurrentMail As オンライン購入者への送信メール
        Get
            Return Find(CurrentSubject)
        End Get
    End Property
    '------------------------------------------------------------------------------------------------------
    Public Sub New()
        Dim ret As String = [Dalrorio].GetRegistryCloud(サブキー区分Cloud.Staff, "OnlineShopMails", "")
        ' An empty stored value starts an empty array rather than being deserialized.
        If ret = "" Then
            オンライン購入者への送信メールc = New オンライン購入者への送信メール() {}
        Else
            オンライン購入者への送信メールc = DataContract非シリアル化FromString(Of オンライン購入者への送信メール())(ret)
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------
    Public Function Find(subject As String) As オンライン購入者への送信メール
        ' Returns Nothing when no subject matches, or the first match when subjects repeat.
        Return オンライン購入者への送信メールc.Where(Function(x) x.Subject = subject).FirstOrDefault
    End Function
    '------------------------------------------------------------------------------------------------------
    Public Sub Add(obj As オンライン購入者への送信メール)
        配列の末尾に値を追加(オンライン購入者への送信メールc, obj)
        Save()
    End Sub
    '------------------------------------------------------------------------------------------------------
    Public Sub Update(obj As オンライン購入者への送信メール)
        ' Only Body is replaced, since Subject is the lookup key, so the subject must already
        ' exist.
        Find(obj.Subject).Body = obj.Body
        Save()
    End Sub
    '------------------------------------------------------------------------------------------------------
    Public Sub Delete(subject As String)
        配列の指定要素を削除(オンライン購入者への送信メールc, Function(x) x.Subject = subject)
        Save()
    End Sub
    '------------------------------------------------------------------------------------------------------
    Private Sub Save()
        ' The entire array is serialized and overwrites the stored value.
        Dim json = DataContractシリアル化ToString(オンライン購入者への送信メールc)
        [Dalrorio].SetRegistryCloud(サブキー区分Cloud.Staff, "OnlineShopMails", json)
    End Sub
End Class
