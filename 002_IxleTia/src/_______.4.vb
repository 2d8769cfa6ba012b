' Fixed list of seller master entries, created in the constructor with IDs 1 to 11 in order. Item
' and Remove work by list position, while FindBy販売先ID searches by seller ID.
Imports System    '<-[Version 12.0.0.0]

''' <summary>
''' 販売先マスターのコレクション
''' Version 2:週間ナレローを中止するため
''' </summary>
''' <remarks></remarks>
Public Class 販売先マスターc
    Inherits System.Collections.CollectionBase
    Public Sub New()
        MyBase.New()
        Add(New 販売先マスター With {.販売先ID = 1, .販売先名 = "株式会社サンプル教材"})
        Add(New 販売先マスター With {.販売先ID = 2, .販売先名 = "キャンパス購買会"})
        Add(New 販売先マスター With {.販売先ID = 3, .販売先名 = "みどり書籍流通"})
        Add(New 販売先マスター With {.販売先ID = 4, .販売先名 = "青葉書店"})
        Add(New 販売先マスター With {.販売先ID = 5, .販売先名 = "ソフトネット販売"})
        Add(New 販売先マスター With {.販売先ID = 6, .販売先名 = "ひかりITサービス"})
        Add(New 販売先マスター With {.販売先ID = 7, .販売先名 = "テキスト流通連合会"})
        Add(New 販売先マスター With {.販売先ID = 8, .販売先名 = "スクール福利ネットワーク"})
        Add(New 販売先マスター With {.販売先ID = 9, .販売先名 = "まなびサポート"})
        Add(New 販売先マスター With {.販売先ID = 10, .販売先名 = "ブリッジ商会"})
        Add(New 販売先マスター With {.販売先ID = 11, .販売先名 = "ケーエムディー"})
    End Sub
    ''' <summary>
    ''' ID here is a zero-based list position, so seller ID 1 sits at index 0.
    ''' </summary>
    Default Property Item(ByVal ID As Integer) As 販売先マスター
        Get
            Return DirectCast(List(ID), 販売先マスター)
        End Get
        Set(ByVal value As 販売先マスター)
            List(ID) = value
        End Set
    End Property
    Public Sub Add(ByVal 販売先マスター As 販売先マスター)
        List.Add(販売先マスター)
    End Sub

    Public Sub Remove(ByVal ID As Integer)
        ' A position outside 0 to Count−1 throws ArgumentException.
        If ID > (Me.Count - 1) Or ID < 0 Then
            Throw New ArgumentException("このIDは販売先マスターcにありません")
        End If
        List.RemoveAt(ID)
    End Sub

    '販売先マスターを返す
    Public Function FindBy販売先ID(ByVal 販売先ID As Integer) As 販売先マスター
        Dim Counter As Integer
        ' Linear scan that returns the first entry whose 販売先ID matches, or Nothing when none does.
        For Counter = 0 To List.Count - 1
            If DirectCast(List(Counter), 販売先マスター).販売先ID.Equals(販売先ID) Then
                Return DirectCast(List(Counter), 販売先マスター)
            End If
        Next
        Return Nothing
    End Function
End Class
