''' <summary>
''' Only members marked DataMember are serialized. No name is given, so each property name is the
''' stored name, and renaming one breaks data saved earlier. Nothing is set up in a constructor, so
''' collections stay Nothing until assigned or deserialized; callers should check them before use.
''' Dates missing from the data keep the default DateTime.
''' </summary>
<Runtime.Serialization.DataContract()> _
Public Class CAL習熟度分析ツールModel
    ''' <summary>
    ''' スクール選択項目
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Runtime.Serialization.DataMember()> _
    Public Property スクール As KeyValuePair(Of String, String)
    ''' <summary>
    ''' コース情報のリスト
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Runtime.Serialization.DataMember()> _
    Public Property コースc As Dictionary(Of Integer, String)
    ''' <summary>
    ''' CAT科目のID
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Runtime.Serialization.DataMember()> _
    Public Property 科目ID_CAT As String
    ''' <summary>
    ''' CAL科目のID
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Runtime.Serialization.DataMember()> _
    Public Property 科目ID_CAL As String()
    ''' <summary>
    ''' ダウンロード時刻
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Runtime.Serialization.DataMember()> _
    Public Property ダウンロード時刻 As DateTime
    ''' <summary>
    ''' 開始日
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Runtime.Serialization.DataMember()> _
    Public Property 開始日 As DateTime
    ''' <summary>
    ''' 終了日
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Runtime.Serialization.DataMember()> _
    Public Property 終了日 As DateTime
    ''' <summary>
    ''' 利用者_CALコレクション
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Runtime.Serialization.DataMember()> _
    Public Property 利用者_CALc As 利用者_CAL()
    ''' <summary>
    ''' CATログコレクション
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Runtime.Serialization.DataMember()> _
    Public Property CATログc As psService.CATログ()
    ''' <summary>
    ''' アイテムのコレクション
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Runtime.Serialization.DataMember()> _
    Public Property アイテムc As DalrorioCloudService.アイテム()
    ''' <summary>
    ''' 問題のコレクション
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Runtime.Serialization.DataMember()> _
    Public Property 問題c As DalrorioCloudService.問題()
    ''' <summary>
    ''' 習熟度のコレクション
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Runtime.Serialization.DataMember()> _
    Public Property 習熟度c As psService.習熟度()
End Class
''' <summary>
''' Serialized under the same rule: property names are the stored names. 利用者ID is an Integer, so a
''' record without it reads back as 0, not Nothing.
''' </summary>
<Global.System.Runtime.Serialization.DataContractAttribute()> _
Public Class 利用者_CAL
    ''' <summary>
    ''' 利用者のID
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property 利用者ID As Integer

    ''' <summary>
    ''' 利用者のログインID
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property 利用者ログインID As String

    ''' <summary>
    ''' 利用者名
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property 利用者名 As String
End Class
