''' <summary>
''' ローカライズコントロールのプロパティ
''' </summary>
<Runtime.Serialization.DataContract([Namespace]:="IxleTia")>
Public Class LocalizeControlProperty

    ''' <summary>
    ''' ID
    ''' </summary>
    Public ReadOnly Property ID As String
        Get
            ' Joins the five naming parts with dots, so "Form1", "Button", "btnOk" and two empty
            ' sub parts give "Form1.Button.btnOk..". Text is not part of the ID, so two entries
            ' that differ only in Text are treated as the same.
            Return Me.FormName & "." & Me.MainControlType & "." & Me.MainControlName & "." & Me.SubControlType & "." & Me.SubControlName
        End Get
    End Property

    ''' <summary>
    ''' フォーム名
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property FormName As String

    ''' <summary>
    ''' メインコントロールの型
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property MainControlType As String

    ''' <summary>
    ''' メインコントロールの名前
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property MainControlName As String

    ''' <summary>
    ''' サブコントロールの型
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property SubControlType As String

    ''' <summary>
    ''' サブコントロールの名前
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property SubControlName As String


    ''' <summary>
    ''' テキスト
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property Text As String

    ''' <summary>
    ''' ContainsKeyに使われる続く2つのメソッドでは、
    ''' 同じかどうかを判定するためにIDを使っています。
    ''' </summary>
    Public Overrides Function Equals(obj As Object) As Boolean
        ' Runtime types must match exactly, so an instance of a derived type never equals a base
        ' instance.
        If obj Is Nothing OrElse Not Me.GetType() Is obj.GetType() Then
            Return False
        End If

        ' Equality rests on the ID alone.
        Return ID = CType(obj, LocalizeControlProperty).ID
    End Function

    Public Overrides Function GetHashCode() As Integer
        ' The hash comes from the same ID, so equal objects hash alike, as dictionary lookups and
        ' ContainsKey require.
        Return ID.GetHashCode()
    End Function


End Class

''' <summary>
''' ローカライズコントロールのプロパティを複数保持するクラス
''' シリアライズに失敗したため使用しない方が良い。
''' </summary>
<Runtime.Serialization.DataContract([Namespace]:="IxleTia")>
Public Class LocalizeControlsProperties

    ''' <summary>
    ''' プロパティ郡
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property Properties As LocalizeControlProperty()

End Class
