''' <summary>
''' Pairs a key of any type with display text, so a list item carries its key while only the
''' text is shown.
''' </summary>
Public Class MyBindingData(Of T)
    ''' <summary>
    ''' キー
    ''' </summary>
    Public Property Key As T

    ''' <summary>
    ''' 表示値
    ''' </summary>
    ''' <value>文字列</value>
    ''' <returns>文字列</returns>
    Public Property Value As String

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="_Key">キー</param>
    ''' <param name="_Value">表示値</param>
    Sub New(_Key As T, _Value As String)
        Me.Key = _Key
        Me.Value = _Value
    End Sub

    ''' <summary>
    ''' 文字列化
    ''' </summary>
    ''' <returns>文字列</returns>
    Overrides Function ToString() As String
        ' List controls with no DisplayMember set show this text for the item.
        Return Me.Value
    End Function

End Class
