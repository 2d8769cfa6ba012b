Imports System.ServiceModel

Namespace psService

    ''' <summary>The CAT/CAL operations the program calls (CAT exam log and settings, CAT/CAL analysis tools, ranking, co-op staff), as declared in IService.</summary>
    Partial Public Interface IServiceCalled
        ''' <summary>
        ''' AddCATログ returns a CATログ. The argument is sent by value, so values the service sets when
        ''' adding reach the caller only through this return.
        ''' </summary>
        <OperationContract> Function AddCATログ(NID As String, NPWD As String, CATログ As CATログ) As CATログ
        <OperationContract> Function AddCATログAsync(NID As String, NPWD As String, CATログ As CATログ) As Task(Of CATログ)
        ''' <summary>
        ''' コースID is Integer? here, so Nothing is a legal value and is sent as nil, unlike the plain
        ''' Integer コースID parameters elsewhere in this contract. スクールID is a String and can likewise
        ''' be sent as Nothing.
        ''' </summary>
        <OperationContract> Function GetCAT環境設定(NID As String, NPWD As String, スクールID As String, コースID As Integer?) As CAT環境設定
        <OperationContract> Function GetCAT環境設定Async(NID As String, NPWD As String, スクールID As String, コースID As Integer?) As Task(Of CAT環境設定)
        ''' <summary>
        ''' GetCAT環境設定All takes only NID and NPWD and returns an array of CAT環境設定, with no filter in
        ''' the contract.
        ''' </summary>
        <OperationContract> Function GetCAT環境設定All(NID As String, NPWD As String) As CAT環境設定()
        <OperationContract> Function GetCAT環境設定AllAsync(NID As String, NPWD As String) As Task(Of CAT環境設定())
        <OperationContract> Sub UpdateCAT環境設定(NID As String, NPWD As String, CAT環境設定 As CAT環境設定)
        <OperationContract> Function UpdateCAT環境設定Async(NID As String, NPWD As String, CAT環境設定 As CAT環境設定) As Task
        ''' <summary>
        ''' Add and Update are separate operations. UpdateCAT環境設定 is a Sub with nothing to read
        ''' back, while AddCAT環境設定 returns a CAT環境設定 that carries back any values the service sets.
        ''' </summary>
        <OperationContract> Function AddCAT環境設定(NID As String, NPWD As String, CAT環境設定 As CAT環境設定) As CAT環境設定
        <OperationContract> Function AddCAT環境設定Async(NID As String, NPWD As String, CAT環境設定 As CAT環境設定) As Task(Of CAT環境設定)
        ''' <summary>
        ''' The CAT可視化ツール reads take 開始日 and 終了日 as Date values plus Skip and Take Integers. The
        ''' contract fixes no range, default or order for any of them, so those rules belong
        ''' entirely to the service. This form scopes by a コースID array, the next by one スクールID
        ''' string, and the one after by スクールID with 集計単位1 and 集計単位2.
        ''' </summary>
        <OperationContract> Function GetCATログForCAT可視化ツール(NID As String, NPWD As String, 科目ID As String, コースID() As Integer, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As CATログ()
        <OperationContract> Function GetCATログForCAT可視化ツールAsync(NID As String, NPWD As String, 科目ID As String, コースID() As Integer, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As Task(Of CATログ())
        <OperationContract> Function GetCATログForCAT可視化ツールByスクールID(NID As String, NPWD As String, 科目ID As String, スクールID As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As CATログ()
        <OperationContract> Function GetCATログForCAT可視化ツールByスクールIDAsync(NID As String, NPWD As String, 科目ID As String, スクールID As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As Task(Of CATログ())
        <OperationContract> Function GetCATログForCAT可視化ツールBy集計単位(NID As String, NPWD As String, 科目ID As String, スクールID As String, 集計単位1 As String, 集計単位2 As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As CATログ()
        <OperationContract> Function GetCATログForCAT可視化ツールBy集計単位Async(NID As String, NPWD As String, 科目ID As String, スクールID As String, 集計単位1 As String, 集計単位2 As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As Task(Of CATログ())
        <OperationContract> Function GetCATログForサマリーByスクールID(NID As String, NPWD As String, 科目ID As String, スクールID As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As CATログ()
        <OperationContract> Function GetCATログForサマリーByスクールIDAsync(NID As String, NPWD As String, 科目ID As String, スクールID As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As Task(Of CATログ())
        ''' <summary>
        ''' The サマリー reads mirror the 可視化ツール reads, except that this 集計単位 form takes only 集計単位1.
        ''' </summary>
        <OperationContract> Function GetCATログForサマリーBy集計単位(NID As String, NPWD As String, 科目ID As String, スクールID As String, 集計単位1 As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As CATログ()
        <OperationContract> Function GetCATログForサマリーBy集計単位Async(NID As String, NPWD As String, 科目ID As String, スクールID As String, 集計単位1 As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As Task(Of CATログ())
        ''' <summary>
        ''' GetスクールForCATログ分析 takes only a 科目ID and returns スクール records rather than logs.
        ''' </summary>
        <OperationContract> Function GetスクールForCATログ分析(NID As String, NPWD As String, 科目ID As String) As スクール()
        <OperationContract> Function GetスクールForCATログ分析Async(NID As String, NPWD As String, 科目ID As String) As Task(Of スクール())
        ''' <summary>
        ''' Unlike the CATログ reads, GetCALログForCAL分析ツール takes an array of スクールID and returns its own
        ''' type, CALログForCAL分析ツール.
        ''' </summary>
        <OperationContract> Function GetCALログForCAL分析ツール(NID As String, NPWD As String, 科目ID As String, スクールID() As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As CALログForCAL分析ツール()
        <OperationContract> Function GetCALログForCAL分析ツールAsync(NID As String, NPWD As String, 科目ID As String, スクールID() As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As Task(Of CALログForCAL分析ツール())
        ''' <summary>
        ''' DeleteRangeCATログ, DeleteRangePermanentlyCATログ and DeleteRangeCancelCATログ share the same
        ''' parameter list, an Integer array of CATログ IDs. The compiler therefore cannot catch a
        ''' call to the wrong one, and only the operation name distinguishes them on the wire.
        ''' </summary>
        <OperationContract> Sub DeleteRangeCATログ(NID As String, NPWD As String, CATログIDc() As Integer)
        <OperationContract> Function DeleteRangeCATログAsync(NID As String, NPWD As String, CATログIDc() As Integer) As Task
        <OperationContract> Sub DeleteRangePermanentlyCATログ(NID As String, NPWD As String, CATログIDc() As Integer)
        <OperationContract> Function DeleteRangePermanentlyCATログAsync(NID As String, NPWD As String, CATログIDc() As Integer) As Task
        <OperationContract> Sub DeleteRangeCancelCATログ(NID As String, NPWD As String, CATログIDc() As Integer)
        <OperationContract> Function DeleteRangeCancelCATログAsync(NID As String, NPWD As String, CATログIDc() As Integer) As Task
        ''' <summary>
        ''' 上位割合 and 上位順位 are both nullable, so either or both can be sent as Nothing, which
        ''' serializes as nil. The contract does not say how the service combines them. 科目ID and
        ''' Office区分 lead every GetCATログ_ form.
        ''' </summary>
        <OperationContract> Function GetCATログ_All(NID As String, NPWD As String, 科目ID As String, Office区分 As String, 上位割合 As Double?, 上位順位 As Integer?) As CATログ()
        <OperationContract> Function GetCATログ_AllAsync(NID As String, NPWD As String, 科目ID As String, Office区分 As String, 上位割合 As Double?, 上位順位 As Integer?) As Task(Of CATログ())
        ''' <summary>
        ''' The GetCATログ_ forms differ only in the scope parameter placed after Office区分. That
        ''' parameter is a スクールID String here and an Integer コースID in the next form. 全国大学生協 takes
        ''' none, 大学生協事業連合 takes 集計単位1, and 大学生協会員生協 takes 集計単位2.
        ''' </summary>
        <OperationContract> Function GetCATログ_スクールID(NID As String, NPWD As String, 科目ID As String, Office区分 As String, スクールID As String, 上位割合 As Double?, 上位順位 As Integer?) As CATログ()
        <OperationContract> Function GetCATログ_スクールIDAsync(NID As String, NPWD As String, 科目ID As String, Office区分 As String, スクールID As String, 上位割合 As Double?, 上位順位 As Integer?) As Task(Of CATログ())
        <OperationContract> Function GetCATログ_コースID(NID As String, NPWD As String, 科目ID As String, Office区分 As String, コースID As Integer, 上位割合 As Double?, 上位順位 As Integer?) As CATログ()
        <OperationContract> Function GetCATログ_コースIDAsync(NID As String, NPWD As String, 科目ID As String, Office区分 As String, コースID As Integer, 上位割合 As Double?, 上位順位 As Integer?) As Task(Of CATログ())
        <OperationContract> Function GetCATログ_全国大学生協(NID As String, NPWD As String, 科目ID As String, Office区分 As String, 上位割合 As Double?, 上位順位 As Integer?) As CATログ()
        <OperationContract> Function GetCATログ_全国大学生協Async(NID As String, NPWD As String, 科目ID As String, Office区分 As String, 上位割合 As Double?, 上位順位 As Integer?) As Task(Of CATログ())
        <OperationContract> Function GetCATログ_大学生協事業連合(NID As String, NPWD As String, 科目ID As String, Office区分 As String, 集計単位1 As String, 上位割合 As Double?, 上位順位 As Integer?) As CATログ()
        <OperationContract> Function GetCATログ_大学生協事業連合Async(NID As String, NPWD As String, 科目ID As String, Office区分 As String, 集計単位1 As String, 上位割合 As Double?, 上位順位 As Integer?) As Task(Of CATログ())
        <OperationContract> Function GetCATログ_大学生協会員生協(NID As String, NPWD As String, 科目ID As String, Office区分 As String, 集計単位2 As String, 上位割合 As Double?, 上位順位 As Integer?) As CATログ()
        <OperationContract> Function GetCATログ_大学生協会員生協Async(NID As String, NPWD As String, 科目ID As String, Office区分 As String, 集計単位2 As String, 上位割合 As Double?, 上位順位 As Integer?) As Task(Of CATログ())
        ''' <summary>
        ''' Get大学生協スタッフ filters by the 事業連合 and 会員生協 strings. Add returns a 大学生協スタッフ, Update sends
        ''' one by value with no reply data, and Delete takes a single Integer ID rather than an
        ''' array.
        ''' </summary>
        <OperationContract> Function Get大学生協スタッフ(NID As String, NPWD As String, 事業連合 As String, 会員生協 As String) As 大学生協スタッフ()
        <OperationContract> Function Get大学生協スタッフAsync(NID As String, NPWD As String, 事業連合 As String, 会員生協 As String) As Task(Of 大学生協スタッフ())
        <OperationContract> Function Add大学生協スタッフ(NID As String, NPWD As String, 大学生協スタッフ As 大学生協スタッフ) As 大学生協スタッフ
        <OperationContract> Function Add大学生協スタッフAsync(NID As String, NPWD As String, 大学生協スタッフ As 大学生協スタッフ) As Task(Of 大学生協スタッフ)
        <OperationContract> Sub Update大学生協スタッフ(NID As String, NPWD As String, 大学生協スタッフ As 大学生協スタッフ)
        <OperationContract> Function Update大学生協スタッフAsync(NID As String, NPWD As String, 大学生協スタッフ As 大学生協スタッフ) As Task
        <OperationContract> Sub Delete大学生協スタッフ(NID As String, NPWD As String, 大学生協スタッフID As Integer)
        <OperationContract> Function Delete大学生協スタッフAsync(NID As String, NPWD As String, 大学生協スタッフID As Integer) As Task
    End Interface

End Namespace
