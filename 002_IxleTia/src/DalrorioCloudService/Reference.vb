Option Strict On
Option Explicit On


Namespace DalrorioCloudService
    
    '''<summary>
    '''There are no comments for アイテム in the schema.
    '''The data contract part of アイテム is in 004_ValraDex/src/DalrorioCloudService/Reference.2.vb;
    '''this part holds what this program adds.
    '''</summary>
    Partial Public Class アイテム
        
        ''' <summary>
        ''' The data-contract serializer builds instances without calling this constructor, so
        ''' nothing added here would apply to objects received from the service.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''目標正答確率を達成するために必要な能力値を示す
        '''</summary>
        Public ReadOnly Property 目標正答確率能力値 As Double
            Get
                With Me
                    ' Both 難易度 and 識別力 must be set. Calling .Value on an empty Nullable throws
                    ' InvalidOperationException, so this property and the two built on it fail for
                    ' items without these values.
                    Return Dalrorio.CALManager.目標正答確率能力値(.難易度.Value, .識別力.Value)
                End With
            End Get
        End Property

        '''<summary>
        '''目標正答確率を達成するために必要な偏差値を示す
        '''</summary>
        Public ReadOnly Property 目標正答確率偏差値 As Double
            Get
                ' Maps the ability value to a scale of 50 plus 10 points per unit, e.g. 0.5 gives
                ' 55 and -1.2 gives 38.
                Return 目標正答確率能力値 * 10 + 50
            End Get
        End Property

        '''<summary>
        '''CAL対象となるアイテムかどうかを示す
        '''</summary>
        Public ReadOnly Property CAL対象かどうか As Boolean
            Get
                ' The comparison is inclusive, so an item exactly at the threshold counts as a CAL
                ' target.
                Return 目標正答確率偏差値 >= Dalrorio.CALManager.基準CAT偏差値
            End Get
        End Property

        ''' <summary>
        ''' 指定された能力値にてのアイテムの情報量を算出する
        ''' </summary>
        Public Function GetInfo(_theta As Double) As Double

            '断定処理！
            Dim CorrectLogProbability = -1 * Me.識別力 * (_theta - Me.難易度)
            '解答確率
            GetInfo = 1 / (1 + Math.Exp(CorrectLogProbability.Value))
            '情報量
            GetInfo = (Me.識別力 * Me.識別力 * GetInfo * (1 - GetInfo)).Value

        End Function
    End Class
    
    '''<summary>
    '''There are no comments for アップデート in the schema.
    '''The data contract part of アップデート is in 004_ValraDex/src/DalrorioCloudService/Reference.5.vb;
    '''this part holds what this program adds.
    '''</summary>
    Partial Public Class アップデート
        
        ''' <summary>
        ''' Without DataMember this flag is never sent to or read from the service, and it is False
        ''' on every record received. It raises no PropertyChanged. As an auto-property of a
        ''' Serializable class, its field is still included in binary serialization.
        ''' </summary>
        Public Property 同期済 As Boolean

        ''' <summary>
        ''' The data-contract serializer does not run this, so received objects get only what the
        ''' wire carries.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub
    End Class
End Namespace
