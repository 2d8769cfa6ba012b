' Extends the partial CATログ class with data-contract properties for an exclusion flag, a
' questionnaire ID, category, key/value dictionary and grade, plus two computed read-only values.
' 情報量 deserializes the detail-log string into CAT詳細ログ entries and totals their info, and 利用者識別子文字列
' builds a dotted identifier.
Imports System.Runtime.Serialization

Namespace psService
    Partial Public Class CATログ
#Region "内部データ"


        Private _対象外 As Boolean

        ''' <summary>
        ''' Only properties marked DataMember are part of the serialized contract, so the two
        ''' computed properties below are never serialized.
        ''' </summary>
        <DataMember()>
        Public Property 対象外() As Boolean
            Get
                Return Me._対象外
            End Get
            Set(ByVal value As Boolean)
                Me._対象外 = value
            End Set
        End Property

        Private _アンケートID As Integer

        <DataMember()>
        Public Property アンケートID() As Integer
            Get
                Return Me._アンケートID
            End Get
            Set(ByVal value As Integer)
                Me._アンケートID = value
            End Set
        End Property

        Private _アンケート区分 As String

        <DataMember()>
        Public Property アンケート区分() As String
            Get
                Return Me._アンケート区分
            End Get
            Set(ByVal value As String)
                Me._アンケート区分 = value
            End Set
        End Property

        Private _アンケートDic As Dictionary(Of String, String)

        <DataMember()>
        Public Property アンケートDic() As Dictionary(Of String, String)
            Get
                Return Me._アンケートDic
            End Get
            Set(ByVal value As Dictionary(Of String, String))
                Me._アンケートDic = value
            End Set
        End Property

        Private _学年 As String

        <DataMember()>
        Public Property 学年() As String
            Get
                Return Me._学年
            End Get
            Set(ByVal value As String)
                Me._学年 = value
            End Set
        End Property

        Public ReadOnly Property 情報量() As Double
            Get
                Dim detailsString As String = Me.CAT詳細ログ
                ' A Nothing or empty detail string returns 0 without attempting deserialization.
                If detailsString IsNot Nothing AndAlso detailsString <> "" Then
                    ' For example, entries with info 0.5 and 1.2 give 1.7.
                    Dim details = CommonCode.DataContract非シリアル化FromString(Of CAT詳細ログ())(detailsString)
                    Return details.Sum(Function(x) x.info)
                Else
                    Return 0
                End If
            End Get
        End Property

        Public ReadOnly Property 利用者識別子文字列() As String
            Get
                ' Joins four values with dots, such as "A.12.34.K"; a Nothing part concatenates as
                ' empty, leaving adjacent dots.
                Return 利用者識別区分 & "." & スクールID & "." & 利用者ID & "." & DalrorioUniqueKey
            End Get
        End Property
#End Region
    End Class
End Namespace
