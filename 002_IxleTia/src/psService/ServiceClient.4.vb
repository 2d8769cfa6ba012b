Namespace psService
    
    Partial Public Class ServiceClient
        Inherits System.ServiceModel.ClientBase(Of IxleTia.psService.IService)
        Implements IxleTia.psService.IService
        
        ''' <summary>
        ''' Asynchronous query for CATログ records by 科目ID and an array of コースID values. The array
        ''' goes to the channel as given, so Nothing and an empty array are neither told apart nor
        ''' rejected here, and Skip and Take are not clamped.
        ''' </summary>
        Public Function GetCATログForCATログ分析_削除Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal コースID() As Integer, ByVal Skip As Integer, ByVal Take As Integer) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログForCATログ分析_削除Async
            ' The channel's Task is returned directly, without Await, so this method adds no
            ' continuation of its own. The caller receives the CATログ array only by awaiting the
            ' returned Task.
            Return MyBase.Channel.GetCATログForCATログ分析_削除Async(NID, NPWD, 科目ID, コースID, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Blocking form keyed by a single スクールID string instead of a コースID array. The calling
        ''' thread waits until the channel returns the CATログ array or raises an exception, such as a
        ''' timeout or a fault.
        ''' </summary>
        Public Function GetCATログForCATログ分析ByスクールID_削除(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID As String, ByVal Skip As Integer, ByVal Take As Integer) As CATログ() Implements IxleTia.psService.IService.GetCATログForCATログ分析ByスクールID_削除
            ' Paging values pass through untouched. For example, Skip 200 and Take 100 reach the
            ' channel as 200 and 100, and a negative value would be sent as well, because nothing
            ' here checks ranges.
            Return MyBase.Channel.GetCATログForCATログ分析ByスクールID_削除(NID, NPWD, 科目ID, スクールID, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Task-based counterpart of GetCATログForCATログ分析ByスクールID_削除, with the same parameters in the
        ''' same order. Moving a caller between the two needs only an Await, not any change to the
        ''' arguments.
        ''' </summary>
        Public Function GetCATログForCATログ分析ByスクールID_削除Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID As String, ByVal Skip As Integer, ByVal Take As Integer) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログForCATログ分析ByスクールID_削除Async
            Return MyBase.Channel.GetCATログForCATログ分析ByスクールID_削除Async(NID, NPWD, 科目ID, スクールID, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Narrows the スクールID query by 集計単位1 and 集計単位2, which come before the paging pair. 科目ID,
        ''' スクールID and both 集計単位 values are all String, so a call that swaps any of them still
        ''' compiles and sends the wrong value.
        ''' </summary>
        Public Function GetCATログForCATログ分析By集計単位_削除(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID As String, ByVal 集計単位1 As String, ByVal 集計単位2 As String, ByVal Skip As Integer, ByVal Take As Integer) As CATログ() Implements IxleTia.psService.IService.GetCATログForCATログ分析By集計単位_削除
            ' The eight arguments are forwarded in declared order. Because several of them share a
            ' type, reordering them here would send values to the wrong parameters without any
            ' compiler error.
            Return MyBase.Channel.GetCATログForCATログ分析By集計単位_削除(NID, NPWD, 科目ID, スクールID, 集計単位1, 集計単位2, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Asynchronous version of the 集計単位 query, with the same eight positional parameters. The
        ''' returned Task completes with the CATログ array that the channel produces.
        ''' </summary>
        Public Function GetCATログForCATログ分析By集計単位_削除Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID As String, ByVal 集計単位1 As String, ByVal 集計単位2 As String, ByVal Skip As Integer, ByVal Take As Integer) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログForCATログ分析By集計単位_削除Async
            Return MyBase.Channel.GetCATログForCATログ分析By集計単位_削除Async(NID, NPWD, 科目ID, スクールID, 集計単位1, 集計単位2, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Returns a スクール array selected by 科目ID alone. There is no Skip or Take, so whatever the
        ''' service returns comes back in this single call.
        ''' </summary>
        Public Function GetスクールForCATログ分析(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As スクール() Implements IxleTia.psService.IService.GetスクールForCATログ分析
            Return MyBase.Channel.GetスクールForCATログ分析(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Task form of GetスクールForCATログ分析. The three strings are forwarded unchanged, and the スクール
        ''' array is the Task's result.
        ''' </summary>
        Public Function GetスクールForCATログ分析Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of スクール()) Implements IxleTia.psService.IService.GetスクールForCATログ分析Async
            Return MyBase.Channel.GetスクールForCATログ分析Async(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Takes the same arguments as GetCATログForCAT可視化ツール except 開始日 and 終了日. It is the variant
        ''' to call when there is no date range to send.
        ''' </summary>
        Public Function GetCATログForCAT可視化ツール_期間指定なし(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal コースID() As Integer, ByVal Skip As Integer, ByVal Take As Integer) As CATログ() Implements IxleTia.psService.IService.GetCATログForCAT可視化ツール_期間指定なし
            Return MyBase.Channel.GetCATログForCAT可視化ツール_期間指定なし(NID, NPWD, 科目ID, コースID, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of the query without dates. Awaiting it yields the same CATログ array
        ''' type as the blocking form, and the コースID array and paging values are forwarded
        ''' unchanged.
        ''' </summary>
        Public Function GetCATログForCAT可視化ツール_期間指定なしAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal コースID() As Integer, ByVal Skip As Integer, ByVal Take As Integer) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログForCAT可視化ツール_期間指定なしAsync
            Return MyBase.Channel.GetCATログForCAT可視化ツール_期間指定なしAsync(NID, NPWD, 科目ID, コースID, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Adds 開始日 and 終了日 between the コースID array and the paging pair. Nothing here checks that
        ''' 開始日 is on or before 終了日, so a reversed range is sent as given and its meaning is left to
        ''' the service.
        ''' </summary>
        Public Function GetCATログForCAT可視化ツール(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal コースID() As Integer, ByVal 開始日 As Date, ByVal 終了日 As Date, ByVal Skip As Integer, ByVal Take As Integer) As CATログ() Implements IxleTia.psService.IService.GetCATログForCAT可視化ツール
            ' Date values carry their time of day, and it is forwarded with them. If only whole
            ' days matter, the caller must truncate before calling.
            Return MyBase.Channel.GetCATログForCAT可視化ツール(NID, NPWD, 科目ID, コースID, 開始日, 終了日, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Task form of the date-range query, with the same parameter order as
        ''' GetCATログForCAT可視化ツール. It adds no behaviour beyond returning the channel's Task.
        ''' </summary>
        Public Function GetCATログForCAT可視化ツールAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal コースID() As Integer, ByVal 開始日 As Date, ByVal 終了日 As Date, ByVal Skip As Integer, ByVal Take As Integer) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログForCAT可視化ツールAsync
            Return MyBase.Channel.GetCATログForCAT可視化ツールAsync(NID, NPWD, 科目ID, コースID, 開始日, 終了日, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Keys the date-range query on one スクールID string rather than a コースID array. The dates stay
        ''' in the middle and Skip and Take stay last.
        ''' </summary>
        Public Function GetCATログForCAT可視化ツールByスクールID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID As String, ByVal 開始日 As Date, ByVal 終了日 As Date, ByVal Skip As Integer, ByVal Take As Integer) As CATログ() Implements IxleTia.psService.IService.GetCATログForCAT可視化ツールByスクールID
            Return MyBase.Channel.GetCATログForCAT可視化ツールByスクールID(NID, NPWD, 科目ID, スクールID, 開始日, 終了日, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Asynchronous counterpart of GetCATログForCAT可視化ツールByスクールID. The CATログ array is obtained by
        ''' awaiting the returned Task.
        ''' </summary>
        Public Function GetCATログForCAT可視化ツールByスクールIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID As String, ByVal 開始日 As Date, ByVal 終了日 As Date, ByVal Skip As Integer, ByVal Take As Integer) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログForCAT可視化ツールByスクールIDAsync
            Return MyBase.Channel.GetCATログForCAT可視化ツールByスクールIDAsync(NID, NPWD, 科目ID, スクールID, 開始日, 終了日, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Widest query in this group, with ten parameters: スクールID, both 集計単位 strings, the date
        ''' range and the paging pair. For example, 集計単位2 Nothing, Skip 0 and Take 500 reach the
        ''' channel exactly as given, with Nothing still Nothing.
        ''' </summary>
        Public Function GetCATログForCAT可視化ツールBy集計単位(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID As String, ByVal 集計単位1 As String, ByVal 集計単位2 As String, ByVal 開始日 As Date, ByVal 終了日 As Date, ByVal Skip As Integer, ByVal Take As Integer) As CATログ() Implements IxleTia.psService.IService.GetCATログForCAT可視化ツールBy集計単位
            Return MyBase.Channel.GetCATログForCAT可視化ツールBy集計単位(NID, NPWD, 科目ID, スクールID, 集計単位1, 集計単位2, 開始日, 終了日, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Task form of the ten-parameter query, in the same positional order. Any change to the
        ''' order must be made on both forms to keep them consistent for callers.
        ''' </summary>
        Public Function GetCATログForCAT可視化ツールBy集計単位Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID As String, ByVal 集計単位1 As String, ByVal 集計単位2 As String, ByVal 開始日 As Date, ByVal 終了日 As Date, ByVal Skip As Integer, ByVal Take As Integer) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログForCAT可視化ツールBy集計単位Async
            Return MyBase.Channel.GetCATログForCAT可視化ツールBy集計単位Async(NID, NPWD, 科目ID, スクールID, 集計単位1, 集計単位2, 開始日, 終了日, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Date-range and paging query by スクールID for the サマリー set. Its parameter list matches
        ''' GetCATログForCAT可視化ツールByスクールID, so the only difference is which channel member is called.
        ''' </summary>
        Public Function GetCATログForサマリーByスクールID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID As String, ByVal 開始日 As Date, ByVal 終了日 As Date, ByVal Skip As Integer, ByVal Take As Integer) As CATログ() Implements IxleTia.psService.IService.GetCATログForサマリーByスクールID
            Return MyBase.Channel.GetCATログForサマリーByスクールID(NID, NPWD, 科目ID, スクールID, 開始日, 終了日, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Asynchronous サマリー query by スクールID. The eight arguments go through unchanged, and the
        ''' CATログ array is the Task's result.
        ''' </summary>
        Public Function GetCATログForサマリーByスクールIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID As String, ByVal 開始日 As Date, ByVal 終了日 As Date, ByVal Skip As Integer, ByVal Take As Integer) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログForサマリーByスクールIDAsync
            Return MyBase.Channel.GetCATログForサマリーByスクールIDAsync(NID, NPWD, 科目ID, スクールID, 開始日, 終了日, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Unlike GetCATログForCAT可視化ツールBy集計単位, this takes 集計単位1 but no 集計単位2, so it has nine
        ''' parameters instead of ten. Callers moving between the two must drop or add that
        ''' argument.
        ''' </summary>
        Public Function GetCATログForサマリーBy集計単位(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID As String, ByVal 集計単位1 As String, ByVal 開始日 As Date, ByVal 終了日 As Date, ByVal Skip As Integer, ByVal Take As Integer) As CATログ() Implements IxleTia.psService.IService.GetCATログForサマリーBy集計単位
            Return MyBase.Channel.GetCATログForサマリーBy集計単位(NID, NPWD, 科目ID, スクールID, 集計単位1, 開始日, 終了日, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Task form of the nine-parameter サマリー query. 集計単位1 sits between スクールID and 開始日, just as
        ''' in the blocking form.
        ''' </summary>
        Public Function GetCATログForサマリーBy集計単位Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID As String, ByVal 集計単位1 As String, ByVal 開始日 As Date, ByVal 終了日 As Date, ByVal Skip As Integer, ByVal Take As Integer) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログForサマリーBy集計単位Async
            Return MyBase.Channel.GetCATログForサマリーBy集計単位Async(NID, NPWD, 科目ID, スクールID, 集計単位1, 開始日, 終了日, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Takes 得点 and 試験実施時間 as Integer values alongside 科目ID and Office区分. There is no Skip or
        ''' Take, so the whole CATログ array comes back in one call.
        ''' </summary>
        Public Function GetCATログ_ランク検証(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分 As String, ByVal 得点 As Integer, ByVal 試験実施時間 As Integer) As CATログ() Implements IxleTia.psService.IService.GetCATログ_ランク検証
            Return MyBase.Channel.GetCATログ_ランク検証(NID, NPWD, 科目ID, Office区分, 得点, 試験実施時間)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of GetCATログ_ランク検証. The two integers are forwarded as given, including
        ''' zero or negative values, since nothing here checks them.
        ''' </summary>
        Public Function GetCATログ_ランク検証Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分 As String, ByVal 得点 As Integer, ByVal 試験実施時間 As Integer) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログ_ランク検証Async
            Return MyBase.Channel.GetCATログ_ランク検証Async(NID, NPWD, 科目ID, Office区分, 得点, 試験実施時間)
        End Function
        
        ''' <summary>
        ''' Four-argument query with no paging and no 上位割合 or 上位順位, unlike GetCATログ_All. Office区分 is
        ''' a free string passed through unchanged.
        ''' </summary>
        Public Function GetCATログ_All_中断した試験を含む(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分 As String) As CATログ() Implements IxleTia.psService.IService.GetCATログ_All_中断した試験を含む
            Return MyBase.Channel.GetCATログ_All_中断した試験を含む(NID, NPWD, 科目ID, Office区分)
        End Function
        
        ''' <summary>
        ''' Task form of GetCATログ_All_中断した試験を含む. Its result type is the same CATログ array as the
        ''' blocking call.
        ''' </summary>
        Public Function GetCATログ_All_中断した試験を含むAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分 As String) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログ_All_中断した試験を含むAsync
            Return MyBase.Channel.GetCATログ_All_中断した試験を含むAsync(NID, NPWD, 科目ID, Office区分)
        End Function
        
        ''' <summary>
        ''' 上位割合 and 上位順位 are nullable, so a caller may send Nothing for either. Both go to the
        ''' channel untouched: for example, 上位割合 Nothing and 上位順位 10 arrive as Nothing and 10. This
        ''' class does not decide what happens when both are set.
        ''' </summary>
        Public Function GetCATログ_All(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分 As String, ByVal 上位割合 As System.Nullable(Of Double), ByVal 上位順位 As System.Nullable(Of Integer)) As CATログ() Implements IxleTia.psService.IService.GetCATログ_All
            Return MyBase.Channel.GetCATログ_All(NID, NPWD, 科目ID, Office区分, 上位割合, 上位順位)
        End Function
        
        ''' <summary>
        ''' Asynchronous GetCATログ_All, with the same two nullable limits. Nothing is not replaced by
        ''' a default such as zero before sending.
        ''' </summary>
        Public Function GetCATログ_AllAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分 As String, ByVal 上位割合 As System.Nullable(Of Double), ByVal 上位順位 As System.Nullable(Of Integer)) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログ_AllAsync
            Return MyBase.Channel.GetCATログ_AllAsync(NID, NPWD, 科目ID, Office区分, 上位割合, 上位順位)
        End Function
        
        ''' <summary>
        ''' Same six parameters as GetCATログ_All, including the nullable 上位割合 and 上位順位. Only the
        ''' channel member that receives them differs.
        ''' </summary>
        Public Function GetCATログ_全国大学生(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分 As String, ByVal 上位割合 As System.Nullable(Of Double), ByVal 上位順位 As System.Nullable(Of Integer)) As CATログ() Implements IxleTia.psService.IService.GetCATログ_全国大学生
            Return MyBase.Channel.GetCATログ_全国大学生(NID, NPWD, 科目ID, Office区分, 上位割合, 上位順位)
        End Function
        
        ''' <summary>
        ''' Task form of GetCATログ_全国大学生. The nullable limits are forwarded with or without values,
        ''' exactly as the caller supplied them.
        ''' </summary>
        Public Function GetCATログ_全国大学生Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分 As String, ByVal 上位割合 As System.Nullable(Of Double), ByVal 上位順位 As System.Nullable(Of Integer)) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログ_全国大学生Async
            Return MyBase.Channel.GetCATログ_全国大学生Async(NID, NPWD, 科目ID, Office区分, 上位割合, 上位順位)
        End Function
        
        ''' <summary>
        ''' Again the six-parameter shape of GetCATログ_All, sent to a different channel member. A
        ''' Double such as 0.1 for 上位割合 is sent as 0.1, with no scaling to or from a percentage
        ''' here.
        ''' </summary>
        Public Function GetCATログ_全国大学生協(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分 As String, ByVal 上位割合 As System.Nullable(Of Double), ByVal 上位順位 As System.Nullable(Of Integer)) As CATログ() Implements IxleTia.psService.IService.GetCATログ_全国大学生協
            Return MyBase.Channel.GetCATログ_全国大学生協(NID, NPWD, 科目ID, Office区分, 上位割合, 上位順位)
        End Function
        
        ''' <summary>
        ''' Task form of GetCATログ_全国大学生協, with identical parameter order. The CATログ array is the
        ''' Task's result.
        ''' </summary>
        Public Function GetCATログ_全国大学生協Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分 As String, ByVal 上位割合 As System.Nullable(Of Double), ByVal 上位順位 As System.Nullable(Of Integer)) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログ_全国大学生協Async
            Return MyBase.Channel.GetCATログ_全国大学生協Async(NID, NPWD, 科目ID, Office区分, 上位割合, 上位順位)
        End Function
        
        ''' <summary>
        ''' Inserts 集計単位1 between Office区分 and the nullable limits, giving seven parameters. Only
        ''' 集計単位1 is taken here, not 集計単位2.
        ''' </summary>
        Public Function GetCATログ_大学生協事業連合(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分 As String, ByVal 集計単位1 As String, ByVal 上位割合 As System.Nullable(Of Double), ByVal 上位順位 As System.Nullable(Of Integer)) As CATログ() Implements IxleTia.psService.IService.GetCATログ_大学生協事業連合
            Return MyBase.Channel.GetCATログ_大学生協事業連合(NID, NPWD, 科目ID, Office区分, 集計単位1, 上位割合, 上位順位)
        End Function
        
        ''' <summary>
        ''' Asynchronous version of GetCATログ_大学生協事業連合. 集計単位1 is forwarded as a plain string, with no
        ''' trimming or check for Nothing.
        ''' </summary>
        Public Function GetCATログ_大学生協事業連合Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分 As String, ByVal 集計単位1 As String, ByVal 上位割合 As System.Nullable(Of Double), ByVal 上位順位 As System.Nullable(Of Integer)) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログ_大学生協事業連合Async
            Return MyBase.Channel.GetCATログ_大学生協事業連合Async(NID, NPWD, 科目ID, Office区分, 集計単位1, 上位割合, 上位順位)
        End Function
        
        ''' <summary>
        ''' Mirrors GetCATログ_大学生協事業連合 but takes 集計単位2 in the same position instead of 集計単位1. Both
        ''' are String, so passing the wrong one compiles and is sent without complaint.
        ''' </summary>
        Public Function GetCATログ_大学生協会員生協(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分 As String, ByVal 集計単位2 As String, ByVal 上位割合 As System.Nullable(Of Double), ByVal 上位順位 As System.Nullable(Of Integer)) As CATログ() Implements IxleTia.psService.IService.GetCATログ_大学生協会員生協
            Return MyBase.Channel.GetCATログ_大学生協会員生協(NID, NPWD, 科目ID, Office区分, 集計単位2, 上位割合, 上位順位)
        End Function
        
        ''' <summary>
        ''' Task form of GetCATログ_大学生協会員生協, with 集計単位2 still fifth.
        ''' </summary>
        Public Function GetCATログ_大学生協会員生協Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分 As String, ByVal 集計単位2 As String, ByVal 上位割合 As System.Nullable(Of Double), ByVal 上位順位 As System.Nullable(Of Integer)) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログ_大学生協会員生協Async
            Return MyBase.Channel.GetCATログ_大学生協会員生協Async(NID, NPWD, 科目ID, Office区分, 集計単位2, 上位割合, 上位順位)
        End Function
        
        ''' <summary>
        ''' Filters by a スクールID string in fifth position, ahead of the two nullable limits. The
        ''' shape matches the 集計単位 variants except for which string is supplied.
        ''' </summary>
        Public Function GetCATログ_スクールID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分 As String, ByVal スクールID As String, ByVal 上位割合 As System.Nullable(Of Double), ByVal 上位順位 As System.Nullable(Of Integer)) As CATログ() Implements IxleTia.psService.IService.GetCATログ_スクールID
            Return MyBase.Channel.GetCATログ_スクールID(NID, NPWD, 科目ID, Office区分, スクールID, 上位割合, 上位順位)
        End Function
        
        ''' <summary>
        ''' Task form of GetCATログ_スクールID. スクールID is forwarded without any conversion.
        ''' </summary>
        Public Function GetCATログ_スクールIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分 As String, ByVal スクールID As String, ByVal 上位割合 As System.Nullable(Of Double), ByVal 上位順位 As System.Nullable(Of Integer)) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログ_スクールIDAsync
            Return MyBase.Channel.GetCATログ_スクールIDAsync(NID, NPWD, 科目ID, Office区分, スクールID, 上位割合, 上位順位)
        End Function
        
        ''' <summary>
        ''' Here コースID is a single Integer, not the array used by the CAT可視化ツール queries. A caller
        ''' holding several course IDs needs one call per ID with this method.
        ''' </summary>
        Public Function GetCATログ_コースID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分 As String, ByVal コースID As Integer, ByVal 上位割合 As System.Nullable(Of Double), ByVal 上位順位 As System.Nullable(Of Integer)) As CATログ() Implements IxleTia.psService.IService.GetCATログ_コースID
            Return MyBase.Channel.GetCATログ_コースID(NID, NPWD, 科目ID, Office区分, コースID, 上位割合, 上位順位)
        End Function
        
        ''' <summary>
        ''' Task form of GetCATログ_コースID, with the same single Integer コースID and nullable limits.
        ''' </summary>
        Public Function GetCATログ_コースIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分 As String, ByVal コースID As Integer, ByVal 上位割合 As System.Nullable(Of Double), ByVal 上位順位 As System.Nullable(Of Integer)) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログ_コースIDAsync
            Return MyBase.Channel.GetCATログ_コースIDAsync(NID, NPWD, 科目ID, Office区分, コースID, 上位割合, 上位順位)
        End Function
        
        ''' <summary>
        ''' Looks up a UserLoginInfo by SchoolID and LoginID strings, with NID and NPWD first as in
        ''' the other calls. Whatever the channel returns, including Nothing, is handed straight
        ''' back.
        ''' </summary>
        Public Function GetUserLoginInfo(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal LoginID As String) As UserLoginInfo Implements IxleTia.psService.IService.GetUserLoginInfo
            Return MyBase.Channel.GetUserLoginInfo(NID, NPWD, SchoolID, LoginID)
        End Function
        
        ''' <summary>
        ''' Task form of GetUserLoginInfo. The four strings are forwarded unchanged, and the
        ''' UserLoginInfo is the Task's result.
        ''' </summary>
        Public Function GetUserLoginInfoAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal LoginID As String) As System.Threading.Tasks.Task(Of UserLoginInfo) Implements IxleTia.psService.IService.GetUserLoginInfoAsync
            Return MyBase.Channel.GetUserLoginInfoAsync(NID, NPWD, SchoolID, LoginID)
        End Function
        
        ''' <summary>
        ''' Has the same four string parameters as GetUserLoginInfo but yields an
        ''' AdministratorLoginInfo from a different channel member. The two calls are therefore not
        ''' interchangeable, although their parameter lists match.
        ''' </summary>
        Public Function GetAdministratorLoginInfo(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal LoginID As String) As AdministratorLoginInfo Implements IxleTia.psService.IService.GetAdministratorLoginInfo
            Return MyBase.Channel.GetAdministratorLoginInfo(NID, NPWD, SchoolID, LoginID)
        End Function
        
        ''' <summary>
        ''' Task form of GetAdministratorLoginInfo, with identical argument order.
        ''' </summary>
        Public Function GetAdministratorLoginInfoAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal LoginID As String) As System.Threading.Tasks.Task(Of AdministratorLoginInfo) Implements IxleTia.psService.IService.GetAdministratorLoginInfoAsync
            Return MyBase.Channel.GetAdministratorLoginInfoAsync(NID, NPWD, SchoolID, LoginID)
        End Function
        
        ''' <summary>
        ''' SchoolID is an Integer here, while most SchoolID parameters in this class are String. A
        ''' caller holding the string form must convert it before calling.
        ''' </summary>
        Public Function GetOperatorToolData(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As Integer) As OperatorToolData Implements IxleTia.psService.IService.GetOperatorToolData
            Return MyBase.Channel.GetOperatorToolData(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Task form of GetOperatorToolData, keeping the Integer SchoolID. The OperatorToolData
        ''' object is the Task's result.
        ''' </summary>
        Public Function GetOperatorToolDataAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As Integer) As System.Threading.Tasks.Task(Of OperatorToolData) Implements IxleTia.psService.IService.GetOperatorToolDataAsync
            Return MyBase.Channel.GetOperatorToolDataAsync(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Takes only NID and NPWD and returns a スクール array. No filtering, sorting or paging is
        ''' applied in this class.
        ''' </summary>
        Public Function GetSchools(ByVal NID As String, ByVal NPWD As String) As スクール() Implements IxleTia.psService.IService.GetSchools
            Return MyBase.Channel.GetSchools(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Task form of GetSchools. It returns the channel's Task without awaiting it.
        ''' </summary>
        Public Function GetSchoolsAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of スクール()) Implements IxleTia.psService.IService.GetSchoolsAsync
            Return MyBase.Channel.GetSchoolsAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Single スクール lookup by a string SchoolID. GetMaxSchoolID returns an Integer, so comparing
        ''' the two requires a conversion in the caller.
        ''' </summary>
        Public Function GetSchool(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As スクール Implements IxleTia.psService.IService.GetSchool
            Return MyBase.Channel.GetSchool(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Task form of GetSchool. The result may be whatever the channel produces, including
        ''' Nothing, with no check here.
        ''' </summary>
        Public Function GetSchoolAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As System.Threading.Tasks.Task(Of スクール) Implements IxleTia.psService.IService.GetSchoolAsync
            Return MyBase.Channel.GetSchoolAsync(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' This is a Sub, so the blocking form returns no value. Success is signalled only by
        ''' returning without an exception.
        ''' </summary>
        Public Sub UpdateSchool(ByVal NID As String, ByVal NPWD As String, ByVal School As スクール) Implements IxleTia.psService.IService.UpdateSchool
            MyBase.Channel.UpdateSchool(NID, NPWD, School)
        End Sub
        
        ''' <summary>
        ''' Returns a plain Task with no result. Awaiting it is the only way to learn whether the
        ''' update call completed or failed.
        ''' </summary>
        Public Function UpdateSchoolAsync(ByVal NID As String, ByVal NPWD As String, ByVal School As スクール) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.UpdateSchoolAsync
            Return MyBase.Channel.UpdateSchoolAsync(NID, NPWD, School)
        End Function
        
        ''' <summary>
        ''' Unlike UpdateSchool, this returns a スクール. Callers should read from the returned object,
        ''' which is the channel's result and not necessarily the instance they passed in.
        ''' </summary>
        Public Function AddSchool(ByVal NID As String, ByVal NPWD As String, ByVal School As スクール) As スクール Implements IxleTia.psService.IService.AddSchool
            Return MyBase.Channel.AddSchool(NID, NPWD, School)
        End Function
        
        ''' <summary>
        ''' Task form of AddSchool. It yields the スクール that the channel returns.
        ''' </summary>
        Public Function AddSchoolAsync(ByVal NID As String, ByVal NPWD As String, ByVal School As スクール) As System.Threading.Tasks.Task(Of スクール) Implements IxleTia.psService.IService.AddSchoolAsync
            Return MyBase.Channel.AddSchoolAsync(NID, NPWD, School)
        End Function
        
        ''' <summary>
        ''' Takes a String array of IDs, so several schools can be named in one call. The array is
        ''' forwarded as given, with no removal of duplicates and no check for Nothing or an empty
        ''' array.
        ''' </summary>
        Public Sub DeleteSchools(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID() As String) Implements IxleTia.psService.IService.DeleteSchools
            MyBase.Channel.DeleteSchools(NID, NPWD, SchoolID)
        End Sub
        
        ''' <summary>
        ''' Task form of DeleteSchools, returning a Task with no result. Completion of the Task is
        ''' the only signal that the call finished.
        ''' </summary>
        Public Function DeleteSchoolsAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID() As String) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteSchoolsAsync
            Return MyBase.Channel.DeleteSchoolsAsync(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Returns an Integer, whereas SchoolID parameters elsewhere in this class are mostly
        ''' String. A caller reusing this value as a SchoolID for those methods must convert it.
        ''' </summary>
        Public Function GetMaxSchoolID(ByVal NID As String, ByVal NPWD As String) As Integer Implements IxleTia.psService.IService.GetMaxSchoolID
            Return MyBase.Channel.GetMaxSchoolID(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Task form of GetMaxSchoolID. It yields the Integer when awaited.
        ''' </summary>
        Public Function GetMaxSchoolIDAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of Integer) Implements IxleTia.psService.IService.GetMaxSchoolIDAsync
            Return MyBase.Channel.GetMaxSchoolIDAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Returns the 年度 array for one string SchoolID, with no paging.
        ''' </summary>
        Public Function GetYearsBySchoolID(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As 年度() Implements IxleTia.psService.IService.GetYearsBySchoolID
            Return MyBase.Channel.GetYearsBySchoolID(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Task form of GetYearsBySchoolID. Its parameters and order are the same.
        ''' </summary>
        Public Function GetYearsBySchoolIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As System.Threading.Tasks.Task(Of 年度()) Implements IxleTia.psService.IService.GetYearsBySchoolIDAsync
            Return MyBase.Channel.GetYearsBySchoolIDAsync(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Takes SchoolID as a String and Year as an Integer. The name Year means a plain number
        ''' here, while UpdateYear and AddYear use the same name for a 年度 object.
        ''' </summary>
        Public Function GetYearByYear(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal Year As Integer) As 年度 Implements IxleTia.psService.IService.GetYearByYear
            Return MyBase.Channel.GetYearByYear(NID, NPWD, SchoolID, Year)
        End Function
        
        ''' <summary>
        ''' Task form of GetYearByYear. It yields a single 年度.
        ''' </summary>
        Public Function GetYearByYearAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal Year As Integer) As System.Threading.Tasks.Task(Of 年度) Implements IxleTia.psService.IService.GetYearByYearAsync
            Return MyBase.Channel.GetYearByYearAsync(NID, NPWD, SchoolID, Year)
        End Function
        
        ''' <summary>
        ''' Sends a whole 年度 object and returns nothing. A failure shows up only as an exception
        ''' from the call.
        ''' </summary>
        Public Sub UpdateYear(ByVal NID As String, ByVal NPWD As String, ByVal Year As 年度) Implements IxleTia.psService.IService.UpdateYear
            MyBase.Channel.UpdateYear(NID, NPWD, Year)
        End Sub
        
        ''' <summary>
        ''' Task form of UpdateYear, with no result value.
        ''' </summary>
        Public Function UpdateYearAsync(ByVal NID As String, ByVal NPWD As String, ByVal Year As 年度) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.UpdateYearAsync
            Return MyBase.Channel.UpdateYearAsync(NID, NPWD, Year)
        End Function
        
        ''' <summary>
        ''' Returns a 年度 from the channel, in contrast to UpdateYear, which returns nothing. Callers
        ''' that need the stored record should use this return value.
        ''' </summary>
        Public Function AddYear(ByVal NID As String, ByVal NPWD As String, ByVal Year As 年度) As 年度 Implements IxleTia.psService.IService.AddYear
            Return MyBase.Channel.AddYear(NID, NPWD, Year)
        End Function
        
        ''' <summary>
        ''' Task form of AddYear. It yields the 年度 that the channel returns.
        ''' </summary>
        Public Function AddYearAsync(ByVal NID As String, ByVal NPWD As String, ByVal Year As 年度) As System.Threading.Tasks.Task(Of 年度) Implements IxleTia.psService.IService.AddYearAsync
            Return MyBase.Channel.AddYearAsync(NID, NPWD, Year)
        End Function
        
        ''' <summary>
        ''' YearID() holds Integer IDs, whereas DeleteSchools takes String IDs. The array is
        ''' forwarded unchanged, including duplicates or an empty array.
        ''' </summary>
        Public Sub DeleteYears(ByVal NID As String, ByVal NPWD As String, ByVal YearID() As Integer) Implements IxleTia.psService.IService.DeleteYears
            MyBase.Channel.DeleteYears(NID, NPWD, YearID)
        End Sub
        
        ''' <summary>
        ''' Task form of DeleteYears, returning a Task with no result.
        ''' </summary>
        Public Function DeleteYearsAsync(ByVal NID As String, ByVal NPWD As String, ByVal YearID() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteYearsAsync
            Return MyBase.Channel.DeleteYearsAsync(NID, NPWD, YearID)
        End Function
        
        ''' <summary>
        ''' Returns a 学部 array using only NID and NPWD. GetDepartments, by contrast, narrows the
        ''' result by SchoolID.
        ''' </summary>
        Public Function GetDepartmentsAll(ByVal NID As String, ByVal NPWD As String) As 学部() Implements IxleTia.psService.IService.GetDepartmentsAll
            Return MyBase.Channel.GetDepartmentsAll(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Task form of GetDepartmentsAll.
        ''' </summary>
        Public Function GetDepartmentsAllAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of 学部()) Implements IxleTia.psService.IService.GetDepartmentsAllAsync
            Return MyBase.Channel.GetDepartmentsAllAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Returns the 学部 array for one string SchoolID.
        ''' </summary>
        Public Function GetDepartments(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As 学部() Implements IxleTia.psService.IService.GetDepartments
            Return MyBase.Channel.GetDepartments(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Task form of GetDepartments, with the same three string parameters.
        ''' </summary>
        Public Function GetDepartmentsAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As System.Threading.Tasks.Task(Of 学部()) Implements IxleTia.psService.IService.GetDepartmentsAsync
            Return MyBase.Channel.GetDepartmentsAsync(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Sub form of adding a 学部, so nothing comes back. A caller that needs the added record
        ''' must call AddDepartmentReturn instead.
        ''' </summary>
        Public Sub AddDepartment(ByVal NID As String, ByVal NPWD As String, ByVal Department As 学部) Implements IxleTia.psService.IService.AddDepartment
            MyBase.Channel.AddDepartment(NID, NPWD, Department)
        End Sub
        
        ''' <summary>
        ''' Task form of AddDepartment. It has no result value, only completion.
        ''' </summary>
        Public Function AddDepartmentAsync(ByVal NID As String, ByVal NPWD As String, ByVal Department As 学部) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.AddDepartmentAsync
            Return MyBase.Channel.AddDepartmentAsync(NID, NPWD, Department)
        End Function
        
        ''' <summary>
        ''' Takes the same parameters as AddDepartment but is a Function returning a 学部, obtained
        ''' through its own channel member, AddDepartmentReturn.
        ''' </summary>
        Public Function AddDepartmentReturn(ByVal NID As String, ByVal NPWD As String, ByVal Department As 学部) As 学部 Implements IxleTia.psService.IService.AddDepartmentReturn
            Return MyBase.Channel.AddDepartmentReturn(NID, NPWD, Department)
        End Function
        
        ''' <summary>
        ''' Task form of AddDepartmentReturn. It yields a 学部 when awaited.
        ''' </summary>
        Public Function AddDepartmentReturnAsync(ByVal NID As String, ByVal NPWD As String, ByVal Department As 学部) As System.Threading.Tasks.Task(Of 学部) Implements IxleTia.psService.IService.AddDepartmentReturnAsync
            Return MyBase.Channel.AddDepartmentReturnAsync(NID, NPWD, Department)
        End Function
        
        ''' <summary>
        ''' Takes an Integer DepartmentID array, forwarded unchanged.
        ''' </summary>
        Public Sub DeleteDepartments(ByVal NID As String, ByVal NPWD As String, ByVal DepartmentID() As Integer) Implements IxleTia.psService.IService.DeleteDepartments
            MyBase.Channel.DeleteDepartments(NID, NPWD, DepartmentID)
        End Sub
        
        ''' <summary>
        ''' Task form of DeleteDepartments, with no result value.
        ''' </summary>
        Public Function DeleteDepartmentsAsync(ByVal NID As String, ByVal NPWD As String, ByVal DepartmentID() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteDepartmentsAsync
            Return MyBase.Channel.DeleteDepartmentsAsync(NID, NPWD, DepartmentID)
        End Function
        
        ''' <summary>
        ''' Returns all 科目 records that the channel supplies for NID and NPWD.
        ''' </summary>
        Public Function GetSubjects(ByVal NID As String, ByVal NPWD As String) As 科目() Implements IxleTia.psService.IService.GetSubjects
            Return MyBase.Channel.GetSubjects(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Task form of GetSubjects.
        ''' </summary>
        Public Function GetSubjectsAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of 科目()) Implements IxleTia.psService.IService.GetSubjectsAsync
            Return MyBase.Channel.GetSubjectsAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' SubjectID is a String here, while GetCustomSubject takes an Integer SubjectID. IDs from
        ''' the two families are therefore not interchangeable.
        ''' </summary>
        Public Function GetSubject(ByVal NID As String, ByVal NPWD As String, ByVal SubjectID As String) As 科目 Implements IxleTia.psService.IService.GetSubject
            Return MyBase.Channel.GetSubject(NID, NPWD, SubjectID)
        End Function
        
        ''' <summary>
        ''' Task form of GetSubject. It yields a single 科目.
        ''' </summary>
        Public Function GetSubjectAsync(ByVal NID As String, ByVal NPWD As String, ByVal SubjectID As String) As System.Threading.Tasks.Task(Of 科目) Implements IxleTia.psService.IService.GetSubjectAsync
            Return MyBase.Channel.GetSubjectAsync(NID, NPWD, SubjectID)
        End Function
        
        ''' <summary>
        ''' Updates a single 科目 and returns nothing.
        ''' </summary>
        Public Sub UpdateSubject(ByVal NID As String, ByVal NPWD As String, ByVal Subject As 科目) Implements IxleTia.psService.IService.UpdateSubject
            MyBase.Channel.UpdateSubject(NID, NPWD, Subject)
        End Sub
        
        ''' <summary>
        ''' Task form of UpdateSubject, with no result value.
        ''' </summary>
        Public Function UpdateSubjectAsync(ByVal NID As String, ByVal NPWD As String, ByVal Subject As 科目) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.UpdateSubjectAsync
            Return MyBase.Channel.UpdateSubjectAsync(NID, NPWD, Subject)
        End Function
        
        ''' <summary>
        ''' Batch update with a 科目 array. The parameter is spelled Subjecst, and callers using
        ''' named-argument syntax must use that exact spelling.
        ''' </summary>
        Public Sub UpdateRangeSubject(ByVal NID As String, ByVal NPWD As String, ByVal Subjecst() As 科目) Implements IxleTia.psService.IService.UpdateRangeSubject
            MyBase.Channel.UpdateRangeSubject(NID, NPWD, Subjecst)
        End Sub
        
        ''' <summary>
        ''' Task form of UpdateRangeSubject. The array is forwarded as given.
        ''' </summary>
        Public Function UpdateRangeSubjectAsync(ByVal NID As String, ByVal NPWD As String, ByVal Subjecst() As 科目) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.UpdateRangeSubjectAsync
            Return MyBase.Channel.UpdateRangeSubjectAsync(NID, NPWD, Subjecst)
        End Function
        
        ''' <summary>
        ''' Adds one 科目 and returns the 科目 that the channel yields.
        ''' </summary>
        Public Function AddSubject(ByVal NID As String, ByVal NPWD As String, ByVal Subject As 科目) As 科目 Implements IxleTia.psService.IService.AddSubject
            Return MyBase.Channel.AddSubject(NID, NPWD, Subject)
        End Function
        
        ''' <summary>
        ''' Task form of AddSubject.
        ''' </summary>
        Public Function AddSubjectAsync(ByVal NID As String, ByVal NPWD As String, ByVal Subject As 科目) As System.Threading.Tasks.Task(Of 科目) Implements IxleTia.psService.IService.AddSubjectAsync
            Return MyBase.Channel.AddSubjectAsync(NID, NPWD, Subject)
        End Function
        
        ''' <summary>
        ''' Batch add that takes an array and returns an array. This class does not pair result
        ''' entries with input entries, so any mapping between them rests on the reply's content.
        ''' </summary>
        Public Function AddRangeSubject(ByVal NID As String, ByVal NPWD As String, ByVal Subjects() As 科目) As 科目() Implements IxleTia.psService.IService.AddRangeSubject
            Return MyBase.Channel.AddRangeSubject(NID, NPWD, Subjects)
        End Function
        
        ''' <summary>
        ''' Task form of AddRangeSubject. It yields the 科目 array when awaited.
        ''' </summary>
        Public Function AddRangeSubjectAsync(ByVal NID As String, ByVal NPWD As String, ByVal Subjects() As 科目) As System.Threading.Tasks.Task(Of 科目()) Implements IxleTia.psService.IService.AddRangeSubjectAsync
            Return MyBase.Channel.AddRangeSubjectAsync(NID, NPWD, Subjects)
        End Function
        
        ''' <summary>
        ''' Takes a String SubjectID array, matching the String key used by GetSubject.
        ''' </summary>
        Public Sub DeleteSubjects(ByVal NID As String, ByVal NPWD As String, ByVal SubjectID() As String) Implements IxleTia.psService.IService.DeleteSubjects
            MyBase.Channel.DeleteSubjects(NID, NPWD, SubjectID)
        End Sub
        
        ''' <summary>
        ''' Task form of DeleteSubjects, with no result value.
        ''' </summary>
        Public Function DeleteSubjectsAsync(ByVal NID As String, ByVal NPWD As String, ByVal SubjectID() As String) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteSubjectsAsync
            Return MyBase.Channel.DeleteSubjectsAsync(NID, NPWD, SubjectID)
        End Function
        
        ''' <summary>
        ''' Returns the 科目テンプレート array for NID and NPWD, with no filter.
        ''' </summary>
        Public Function GetSubjectTemplates(ByVal NID As String, ByVal NPWD As String) As 科目テンプレート() Implements IxleTia.psService.IService.GetSubjectTemplates
            Return MyBase.Channel.GetSubjectTemplates(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Task form of GetSubjectTemplates.
        ''' </summary>
        Public Function GetSubjectTemplatesAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of 科目テンプレート()) Implements IxleTia.psService.IService.GetSubjectTemplatesAsync
            Return MyBase.Channel.GetSubjectTemplatesAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Updates one 科目テンプレート and returns nothing.
        ''' </summary>
        Public Sub UpdateSubjectTemplate(ByVal NID As String, ByVal NPWD As String, ByVal SubjectTemplate As 科目テンプレート) Implements IxleTia.psService.IService.UpdateSubjectTemplate
            MyBase.Channel.UpdateSubjectTemplate(NID, NPWD, SubjectTemplate)
        End Sub
        
        ''' <summary>
        ''' Task form of UpdateSubjectTemplate.
        ''' </summary>
        Public Function UpdateSubjectTemplateAsync(ByVal NID As String, ByVal NPWD As String, ByVal SubjectTemplate As 科目テンプレート) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.UpdateSubjectTemplateAsync
            Return MyBase.Channel.UpdateSubjectTemplateAsync(NID, NPWD, SubjectTemplate)
        End Function
        
        ''' <summary>
        ''' Adding a 科目テンプレート is a Sub, so unlike AddSubject no object comes back to the caller.
        ''' </summary>
        Public Sub AddSubjectTemplate(ByVal NID As String, ByVal NPWD As String, ByVal SubjectTemplate As 科目テンプレート) Implements IxleTia.psService.IService.AddSubjectTemplate
            MyBase.Channel.AddSubjectTemplate(NID, NPWD, SubjectTemplate)
        End Sub
        
        ''' <summary>
        ''' Task form of AddSubjectTemplate. It has no result, only completion.
        ''' </summary>
        Public Function AddSubjectTemplateAsync(ByVal NID As String, ByVal NPWD As String, ByVal SubjectTemplate As 科目テンプレート) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.AddSubjectTemplateAsync
            Return MyBase.Channel.AddSubjectTemplateAsync(NID, NPWD, SubjectTemplate)
        End Function
        
        ''' <summary>
        ''' Deletion by a String ID array, forwarded unchanged.
        ''' </summary>
        Public Sub DeleteSubjectTemplates(ByVal NID As String, ByVal NPWD As String, ByVal SubjectTemplateID() As String) Implements IxleTia.psService.IService.DeleteSubjectTemplates
            MyBase.Channel.DeleteSubjectTemplates(NID, NPWD, SubjectTemplateID)
        End Sub
        
        ''' <summary>
        ''' Task form of DeleteSubjectTemplates.
        ''' </summary>
        Public Function DeleteSubjectTemplatesAsync(ByVal NID As String, ByVal NPWD As String, ByVal SubjectTemplateID() As String) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteSubjectTemplatesAsync
            Return MyBase.Channel.DeleteSubjectTemplatesAsync(NID, NPWD, SubjectTemplateID)
        End Function
        
        ''' <summary>
        ''' Returns the カスタム科目 array for one string SchoolID, whereas GetCustomSubjects takes no
        ''' filter.
        ''' </summary>
        Public Function GetCustomSubjectsBySchoolID(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As カスタム科目() Implements IxleTia.psService.IService.GetCustomSubjectsBySchoolID
            Return MyBase.Channel.GetCustomSubjectsBySchoolID(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Task form of GetCustomSubjectsBySchoolID.
        ''' </summary>
        Public Function GetCustomSubjectsBySchoolIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As System.Threading.Tasks.Task(Of カスタム科目()) Implements IxleTia.psService.IService.GetCustomSubjectsBySchoolIDAsync
            Return MyBase.Channel.GetCustomSubjectsBySchoolIDAsync(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Returns all カスタム科目 records, given only NID and NPWD.
        ''' </summary>
        Public Function GetCustomSubjects(ByVal NID As String, ByVal NPWD As String) As カスタム科目() Implements IxleTia.psService.IService.GetCustomSubjects
            Return MyBase.Channel.GetCustomSubjects(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Task form of GetCustomSubjects.
        ''' </summary>
        Public Function GetCustomSubjectsAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of カスタム科目()) Implements IxleTia.psService.IService.GetCustomSubjectsAsync
            Return MyBase.Channel.GetCustomSubjectsAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Takes an Integer SubjectID, in contrast to the String SubjectID of GetSubject.
        ''' </summary>
        Public Function GetCustomSubject(ByVal NID As String, ByVal NPWD As String, ByVal SubjectID As Integer) As カスタム科目 Implements IxleTia.psService.IService.GetCustomSubject
            Return MyBase.Channel.GetCustomSubject(NID, NPWD, SubjectID)
        End Function
        
        ''' <summary>
        ''' Task form of GetCustomSubject. It yields a single カスタム科目.
        ''' </summary>
        Public Function GetCustomSubjectAsync(ByVal NID As String, ByVal NPWD As String, ByVal SubjectID As Integer) As System.Threading.Tasks.Task(Of カスタム科目) Implements IxleTia.psService.IService.GetCustomSubjectAsync
            Return MyBase.Channel.GetCustomSubjectAsync(NID, NPWD, SubjectID)
        End Function
        
        ''' <summary>
        ''' Updates one カスタム科目 and returns nothing.
        ''' </summary>
        Public Sub UpdateCustomSubject(ByVal NID As String, ByVal NPWD As String, ByVal Subject As カスタム科目) Implements IxleTia.psService.IService.UpdateCustomSubject
            MyBase.Channel.UpdateCustomSubject(NID, NPWD, Subject)
        End Sub
        
        ''' <summary>
        ''' Task form of UpdateCustomSubject.
        ''' </summary>
        Public Function UpdateCustomSubjectAsync(ByVal NID As String, ByVal NPWD As String, ByVal Subject As カスタム科目) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.UpdateCustomSubjectAsync
            Return MyBase.Channel.UpdateCustomSubjectAsync(NID, NPWD, Subject)
        End Function
        
        ''' <summary>
        ''' Batch update whose parameter is named Subjects, unlike the Subjecst spelling used by
        ''' UpdateRangeSubject.
        ''' </summary>
        Public Sub UpdateRangeCustomSubjects(ByVal NID As String, ByVal NPWD As String, ByVal Subjects() As カスタム科目) Implements IxleTia.psService.IService.UpdateRangeCustomSubjects
            MyBase.Channel.UpdateRangeCustomSubjects(NID, NPWD, Subjects)
        End Sub
        
        ''' <summary>
        ''' Task form of UpdateRangeCustomSubjects, with no result value.
        ''' </summary>
        Public Function UpdateRangeCustomSubjectsAsync(ByVal NID As String, ByVal NPWD As String, ByVal Subjects() As カスタム科目) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.UpdateRangeCustomSubjectsAsync
            Return MyBase.Channel.UpdateRangeCustomSubjectsAsync(NID, NPWD, Subjects)
        End Function
        
        ''' <summary>
        ''' Adds one カスタム科目 and returns the カスタム科目 that the channel yields.
        ''' </summary>
        Public Function AddCustomSubject(ByVal NID As String, ByVal NPWD As String, ByVal Subject As カスタム科目) As カスタム科目 Implements IxleTia.psService.IService.AddCustomSubject
            Return MyBase.Channel.AddCustomSubject(NID, NPWD, Subject)
        End Function
        
        ''' <summary>
        ''' Task form of AddCustomSubject.
        ''' </summary>
        Public Function AddCustomSubjectAsync(ByVal NID As String, ByVal NPWD As String, ByVal Subject As カスタム科目) As System.Threading.Tasks.Task(Of カスタム科目) Implements IxleTia.psService.IService.AddCustomSubjectAsync
            Return MyBase.Channel.AddCustomSubjectAsync(NID, NPWD, Subject)
        End Function
        
        ''' <summary>
        ''' Batch add that takes an array and returns an array. No pairing between input and output
        ''' entries happens here.
        ''' </summary>
        Public Function AddRangeCustomSubjects(ByVal NID As String, ByVal NPWD As String, ByVal Subjects() As カスタム科目) As カスタム科目() Implements IxleTia.psService.IService.AddRangeCustomSubjects
            Return MyBase.Channel.AddRangeCustomSubjects(NID, NPWD, Subjects)
        End Function
        
        ''' <summary>
        ''' Task form of AddRangeCustomSubjects.
        ''' </summary>
        Public Function AddRangeCustomSubjectsAsync(ByVal NID As String, ByVal NPWD As String, ByVal Subjects() As カスタム科目) As System.Threading.Tasks.Task(Of カスタム科目()) Implements IxleTia.psService.IService.AddRangeCustomSubjectsAsync
            Return MyBase.Channel.AddRangeCustomSubjectsAsync(NID, NPWD, Subjects)
        End Function
        
        ''' <summary>
        ''' Takes Integer IDs, matching the Integer key of GetCustomSubject.
        ''' </summary>
        Public Sub DeleteCustomSubjects(ByVal NID As String, ByVal NPWD As String, ByVal SubjectID() As Integer) Implements IxleTia.psService.IService.DeleteCustomSubjects
            MyBase.Channel.DeleteCustomSubjects(NID, NPWD, SubjectID)
        End Sub
        
        ''' <summary>
        ''' Task form of DeleteCustomSubjects, with no result value.
        ''' </summary>
        Public Function DeleteCustomSubjectsAsync(ByVal NID As String, ByVal NPWD As String, ByVal SubjectID() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteCustomSubjectsAsync
            Return MyBase.Channel.DeleteCustomSubjectsAsync(NID, NPWD, SubjectID)
        End Function
        
        ''' <summary>
        ''' Returns all コース records for NID and NPWD.
        ''' </summary>
        Public Function GetCourses(ByVal NID As String, ByVal NPWD As String) As コース() Implements IxleTia.psService.IService.GetCourses
            Return MyBase.Channel.GetCourses(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Task form of GetCourses.
        ''' </summary>
        Public Function GetCoursesAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of コース()) Implements IxleTia.psService.IService.GetCoursesAsync
            Return MyBase.Channel.GetCoursesAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Returns the コース array for one string SchoolID.
        ''' </summary>
        Public Function GetCoursesBySchoolID(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As コース() Implements IxleTia.psService.IService.GetCoursesBySchoolID
            Return MyBase.Channel.GetCoursesBySchoolID(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Task form of GetCoursesBySchoolID.
        ''' </summary>
        Public Function GetCoursesBySchoolIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As System.Threading.Tasks.Task(Of コース()) Implements IxleTia.psService.IService.GetCoursesBySchoolIDAsync
            Return MyBase.Channel.GetCoursesBySchoolIDAsync(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Looks up a single コース by an Integer CourseID.
        ''' </summary>
        Public Function GetCourseByCourseID(ByVal NID As String, ByVal NPWD As String, ByVal CourseID As Integer) As コース Implements IxleTia.psService.IService.GetCourseByCourseID
            Return MyBase.Channel.GetCourseByCourseID(NID, NPWD, CourseID)
        End Function
        
        ''' <summary>
        ''' Task form of GetCourseByCourseID.
        ''' </summary>
        Public Function GetCourseByCourseIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal CourseID As Integer) As System.Threading.Tasks.Task(Of コース) Implements IxleTia.psService.IService.GetCourseByCourseIDAsync
            Return MyBase.Channel.GetCourseByCourseIDAsync(NID, NPWD, CourseID)
        End Function
        
        ''' <summary>
        ''' Updates one コース and returns nothing.
        ''' </summary>
        Public Sub UpdateCourse(ByVal NID As String, ByVal NPWD As String, ByVal Course As コース) Implements IxleTia.psService.IService.UpdateCourse
            MyBase.Channel.UpdateCourse(NID, NPWD, Course)
        End Sub
        
        ''' <summary>
        ''' Task form of UpdateCourse.
        ''' </summary>
        Public Function UpdateCourseAsync(ByVal NID As String, ByVal NPWD As String, ByVal Course As コース) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.UpdateCourseAsync
            Return MyBase.Channel.UpdateCourseAsync(NID, NPWD, Course)
        End Function
        
        ''' <summary>
        ''' AddCourse is a Sub that returns nothing. AddCourseReturn is the variant that hands back
        ''' the コース.
        ''' </summary>
        Public Sub AddCourse(ByVal NID As String, ByVal NPWD As String, ByVal Course As コース) Implements IxleTia.psService.IService.AddCourse
            MyBase.Channel.AddCourse(NID, NPWD, Course)
        End Sub
        
        ''' <summary>
        ''' Task form of AddCourse. It has no result, only completion.
        ''' </summary>
        Public Function AddCourseAsync(ByVal NID As String, ByVal NPWD As String, ByVal Course As コース) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.AddCourseAsync
            Return MyBase.Channel.AddCourseAsync(NID, NPWD, Course)
        End Function
        
        ''' <summary>
        ''' Takes the same parameters as AddCourse but returns a コース through its own channel member.
        ''' </summary>
        Public Function AddCourseReturn(ByVal NID As String, ByVal NPWD As String, ByVal Course As コース) As コース Implements IxleTia.psService.IService.AddCourseReturn
            Return MyBase.Channel.AddCourseReturn(NID, NPWD, Course)
        End Function
        
        ''' <summary>
        ''' Task form of AddCourseReturn. It yields a コース when awaited.
        ''' </summary>
        Public Function AddCourseReturnAsync(ByVal NID As String, ByVal NPWD As String, ByVal Course As コース) As System.Threading.Tasks.Task(Of コース) Implements IxleTia.psService.IService.AddCourseReturnAsync
            Return MyBase.Channel.AddCourseReturnAsync(NID, NPWD, Course)
        End Function
        
        ''' <summary>
        ''' Takes an Integer CourseID array, forwarded unchanged.
        ''' </summary>
        Public Sub DeleteCourses(ByVal NID As String, ByVal NPWD As String, ByVal CourseID() As Integer) Implements IxleTia.psService.IService.DeleteCourses
            MyBase.Channel.DeleteCourses(NID, NPWD, CourseID)
        End Sub
        
        ''' <summary>
        ''' Task form of DeleteCourses, with no result value.
        ''' </summary>
        Public Function DeleteCoursesAsync(ByVal NID As String, ByVal NPWD As String, ByVal CourseID() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteCoursesAsync
            Return MyBase.Channel.DeleteCoursesAsync(NID, NPWD, CourseID)
        End Function
        
        ''' <summary>
        ''' Returns all メールメッセージ records for NID and NPWD.
        ''' </summary>
        Public Function GetMailMessages(ByVal NID As String, ByVal NPWD As String) As メールメッセージ() Implements IxleTia.psService.IService.GetMailMessages
            Return MyBase.Channel.GetMailMessages(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Task form of GetMailMessages.
        ''' </summary>
        Public Function GetMailMessagesAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of メールメッセージ()) Implements IxleTia.psService.IService.GetMailMessagesAsync
            Return MyBase.Channel.GetMailMessagesAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Takes MailMessageID as a String, unlike the Integer keys used for courses.
        ''' </summary>
        Public Function GetMailMessage(ByVal NID As String, ByVal NPWD As String, ByVal MailMessageID As String) As メールメッセージ Implements IxleTia.psService.IService.GetMailMessage
            Return MyBase.Channel.GetMailMessage(NID, NPWD, MailMessageID)
        End Function
        
        ''' <summary>
        ''' Task form of GetMailMessage. It yields a single メールメッセージ.
        ''' </summary>
        Public Function GetMailMessageAsync(ByVal NID As String, ByVal NPWD As String, ByVal MailMessageID As String) As System.Threading.Tasks.Task(Of メールメッセージ) Implements IxleTia.psService.IService.GetMailMessageAsync
            Return MyBase.Channel.GetMailMessageAsync(NID, NPWD, MailMessageID)
        End Function
        
        ''' <summary>
        ''' Updates one メールメッセージ and returns nothing.
        ''' </summary>
        Public Sub UpdateMailMessage(ByVal NID As String, ByVal NPWD As String, ByVal MailMessage As メールメッセージ) Implements IxleTia.psService.IService.UpdateMailMessage
            MyBase.Channel.UpdateMailMessage(NID, NPWD, MailMessage)
        End Sub
        
        ''' <summary>
        ''' Task form of UpdateMailMessage.
        ''' </summary>
        Public Function UpdateMailMessageAsync(ByVal NID As String, ByVal NPWD As String, ByVal MailMessage As メールメッセージ) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.UpdateMailMessageAsync
            Return MyBase.Channel.UpdateMailMessageAsync(NID, NPWD, MailMessage)
        End Function
        
        ''' <summary>
        ''' Adding a メールメッセージ is a Sub, so no object comes back to the caller.
        ''' </summary>
        Public Sub AddMailMessage(ByVal NID As String, ByVal NPWD As String, ByVal MailMessage As メールメッセージ) Implements IxleTia.psService.IService.AddMailMessage
            MyBase.Channel.AddMailMessage(NID, NPWD, MailMessage)
        End Sub
        
        ''' <summary>
        ''' Task form of AddMailMessage. It has no result, only completion.
        ''' </summary>
        Public Function AddMailMessageAsync(ByVal NID As String, ByVal NPWD As String, ByVal MailMessage As メールメッセージ) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.AddMailMessageAsync
            Return MyBase.Channel.AddMailMessageAsync(NID, NPWD, MailMessage)
        End Function
        
        ''' <summary>
        ''' Deletion by a String ID array, forwarded unchanged.
        ''' </summary>
        Public Sub DeleteMailMessages(ByVal NID As String, ByVal NPWD As String, ByVal MailMessageID() As String) Implements IxleTia.psService.IService.DeleteMailMessages
            MyBase.Channel.DeleteMailMessages(NID, NPWD, MailMessageID)
        End Sub
        
        ''' <summary>
        ''' Task form of DeleteMailMessages.
        ''' </summary>
        Public Function DeleteMailMessagesAsync(ByVal NID As String, ByVal NPWD As String, ByVal MailMessageID() As String) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteMailMessagesAsync
            Return MyBase.Channel.DeleteMailMessagesAsync(NID, NPWD, MailMessageID)
        End Function
        
        ''' <summary>
        ''' Takes an Integer CourseID, the same key type as GetCourseByCourseID, and returns a
        ''' コースメールメッセージ array. It is blocking, so the calling thread waits for the reply.
        ''' </summary>
        Public Function GetCourseMailMessages(ByVal NID As String, ByVal NPWD As String, ByVal CourseID As Integer) As コースメールメッセージ() Implements IxleTia.psService.IService.GetCourseMailMessages
            Return MyBase.Channel.GetCourseMailMessages(NID, NPWD, CourseID)
        End Function
        
    End Class
    
End Namespace
