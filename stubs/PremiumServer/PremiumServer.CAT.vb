' The premium server's CAT/CAL operations (part of the small working replacement, see PremiumServer.vb):
' the CAT log an exam sends and the CAT settings it reads, the logs the CAT analysis tools download
' (by course, school or co-op unit and period), their ranking, deletion, and the co-op staff list.
' Logically deleted logs (削除 = True) are left out of every list but the deleted ones.
Partial Public Class PremiumService

#Region "CATログ"
    Public Function AddCATログ(NID As String, NPWD As String, CATログ As CATログ) As CATログ Implements IServiceCalled.AddCATログ
        Login(NID, NPWD)
        Return Add({CATログ}, Function(x) x.CATログID, Sub(x, n) x.CATログID = n)(0)
    End Function

    ''' <summary>Logs of the subject whose exam started from 開始日 up to (not including) 終了日, not deleted, in ID order.</summary>
    Private Shared Function 期間のCATログ(科目ID As String, 開始日 As Date, 終了日 As Date, 対象 As Func(Of CATログ, Boolean)) As IEnumerable(Of CATログ)
        Return Load(Of CATログ)().Where(Function(x) x.科目ID = 科目ID AndAlso Not x.削除.GetValueOrDefault AndAlso x.試験開始時間.HasValue AndAlso
                                           x.試験開始時間.Value >= 開始日 AndAlso x.試験開始時間.Value < 終了日 AndAlso 対象(x)).OrderBy(Function(x) x.CATログID)
    End Function

    Private Shared Function コースの利用者か(コースID() As Integer) As Func(Of CATログ, Boolean)
        If コースID Is Nothing Then Return Function(x) True
        Dim users = Load(Of 利用者)().Where(Function(u) u.コースID.HasValue AndAlso コースID.Contains(u.コースID.Value)).Select(Function(u) u.利用者ID).ToList
        Return Function(x) x.利用者ID.HasValue AndAlso users.Contains(x.利用者ID.Value)
    End Function

    Private Shared Function 集計単位か(スクールID As String, 集計単位1 As String, 集計単位2 As String) As Func(Of CATログ, Boolean)
        Return Function(x) x.スクールID = スクールID AndAlso (集計単位1 = "" OrElse x.集計単位1 = 集計単位1) AndAlso (集計単位2 = "" OrElse x.集計単位2 = 集計単位2)
    End Function

    Public Function GetCATログForCAT可視化ツール(NID As String, NPWD As String, 科目ID As String, コースID() As Integer, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As CATログ() Implements IServiceCalled.GetCATログForCAT可視化ツール
        Login(NID, NPWD)
        Return 期間のCATログ(科目ID, 開始日, 終了日, コースの利用者か(コースID)).Skip(Skip).Take(Take).ToArray
    End Function

    Public Function GetCATログForCAT可視化ツールByスクールID(NID As String, NPWD As String, 科目ID As String, スクールID As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As CATログ() Implements IServiceCalled.GetCATログForCAT可視化ツールByスクールID
        Login(NID, NPWD)
        Return 期間のCATログ(科目ID, 開始日, 終了日, Function(x) x.スクールID = スクールID).Skip(Skip).Take(Take).ToArray
    End Function

    Public Function GetCATログForCAT可視化ツールBy集計単位(NID As String, NPWD As String, 科目ID As String, スクールID As String, 集計単位1 As String, 集計単位2 As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As CATログ() Implements IServiceCalled.GetCATログForCAT可視化ツールBy集計単位
        Login(NID, NPWD)
        Return 期間のCATログ(科目ID, 開始日, 終了日, 集計単位か(スクールID, 集計単位1, 集計単位2)).Skip(Skip).Take(Take).ToArray
    End Function

    Public Function GetCATログForサマリーByスクールID(NID As String, NPWD As String, 科目ID As String, スクールID As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As CATログ() Implements IServiceCalled.GetCATログForサマリーByスクールID
        Return GetCATログForCAT可視化ツールByスクールID(NID, NPWD, 科目ID, スクールID, 開始日, 終了日, Skip, Take)
    End Function

    Public Function GetCATログForサマリーBy集計単位(NID As String, NPWD As String, 科目ID As String, スクールID As String, 集計単位1 As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As CATログ() Implements IServiceCalled.GetCATログForサマリーBy集計単位
        Return GetCATログForCAT可視化ツールBy集計単位(NID, NPWD, 科目ID, スクールID, 集計単位1, "", 開始日, 終了日, Skip, Take)
    End Function

    ''' <summary>The schools that have CAT logs of the subject.</summary>
    Public Function GetスクールForCATログ分析(NID As String, NPWD As String, 科目ID As String) As スクール() Implements IServiceCalled.GetスクールForCATログ分析
        Login(NID, NPWD)
        Dim ids = Load(Of CATログ)().Where(Function(x) x.科目ID = 科目ID).Select(Function(x) x.スクールID).Distinct.ToList
        Return Load(Of スクール)().Where(Function(x) ids.Contains(x.スクールID)).ToArray
    End Function

    ''' <summary>Each user's first and last CAT log per Office区分 in the period, with the user's study logs.</summary>
    Public Function GetCALログForCAL分析ツール(NID As String, NPWD As String, 科目ID As String, スクールID() As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As CALログForCAL分析ツール() Implements IServiceCalled.GetCALログForCAL分析ツール
        Login(NID, NPWD)
        Dim study = Load(Of 学習科目ログ)()
        Return 期間のCATログ(科目ID, 開始日, 終了日, Function(x) スクールID Is Nothing OrElse スクールID.Contains(x.スクールID)).
            GroupBy(Function(x) New With {Key x.利用者識別区分, Key x.スクールID, Key x.利用者ID, Key x.DalrorioUniqueKey, Key x.Office区分}).
            Select(Function(g) New CALログForCAL分析ツール With {.科目ID = 科目ID, .Office区分 = g.Key.Office区分,
                .利用者識別子 = 利用者識別子.Get利用者識別子FromCATログ(g.First), .CATログ_最初 = g.OrderBy(Function(x) x.試験開始時間).First, .CATログ_最後 = g.OrderBy(Function(x) x.試験開始時間).Last,
                .学習科目ログc = study.Where(Function(s) g.Key.利用者ID.HasValue AndAlso s.利用者ID.Equals(g.Key.利用者ID)).ToArray}).
            Skip(Skip).Take(Take).ToArray
    End Function

    Private Shared Sub 削除を設定(CATログIDc() As Integer, 削除 As Boolean)
        Dim all = Load(Of CATログ)()
        For Each x In all.Where(Function(y) CATログIDc.Contains(y.CATログID))
            x.削除 = 削除
        Next
        Save(all)
    End Sub

    ' Same declaration and body as helper admin22's PremiumServer.Admin.vb (one copy goes at merge).
    Public Sub DeleteRangeCATログ(NID As String, NPWD As String, CATログIDc() As Integer) Implements IServiceCalled.DeleteRangeCATログ
        Login(NID, NPWD)
        Dim all = Load(Of CATログ)()
        all.Where(Function(x) CATログIDc.Contains(x.CATログID)).ToList.ForEach(Sub(x) x.削除 = True)
        Save(all)
    End Sub

    Public Sub DeleteRangeCancelCATログ(NID As String, NPWD As String, CATログIDc() As Integer) Implements IServiceCalled.DeleteRangeCancelCATログ
        Login(NID, NPWD)
        削除を設定(CATログIDc, False)
    End Sub

    Public Sub DeleteRangePermanentlyCATログ(NID As String, NPWD As String, CATログIDc() As Integer) Implements IServiceCalled.DeleteRangePermanentlyCATログ
        Login(NID, NPWD)
        Remove(Of CATログ)(CATログIDc.Select(Function(x) CStr(x)), Function(x) CStr(x.CATログID))
    End Sub
#End Region

#Region "ランキング"
    ''' <summary>
    ''' The finished (not interrupted, not deleted) logs of the subject and Office区分 in order of 偏差値, each with its
    ''' ランク (equal 偏差値 share a rank); with 上位順位 the first that many ranks, with 上位割合 the top percentage.
    ''' </summary>
    Private Shared Function ランキング(科目ID As String, Office区分 As String, 対象 As Func(Of CATログ, Boolean), 上位割合 As Double?, 上位順位 As Integer?) As CATログ()
        Dim logs = Load(Of CATログ)().Where(Function(x) x.科目ID = 科目ID AndAlso x.Office区分 = Office区分 AndAlso x.試験終了区分 <> "中断" AndAlso Not x.削除.GetValueOrDefault AndAlso 対象(x)).
            OrderByDescending(Function(x) x.偏差値.GetValueOrDefault).ToArray
        For i = 0 To logs.Length - 1
            logs(i).ランク = If(i > 0 AndAlso logs(i).偏差値.Equals(logs(i - 1).偏差値), logs(i - 1).ランク, i + 1)
            logs(i).総数 = logs.Length
        Next
        If 上位順位.HasValue Then Return logs.Where(Function(x) x.ランク <= 上位順位.Value).ToArray
        If 上位割合.HasValue Then Return logs.Where(Function(x) x.ランク <= Math.Ceiling(logs.Length * 上位割合.Value / 100)).ToArray
        Return logs
    End Function

    Public Function GetCATログ_All(NID As String, NPWD As String, 科目ID As String, Office区分 As String, 上位割合 As Double?, 上位順位 As Integer?) As CATログ() Implements IServiceCalled.GetCATログ_All
        Login(NID, NPWD)
        Return ランキング(科目ID, Office区分, Function(x) True, 上位割合, 上位順位)
    End Function

    Public Function GetCATログ_スクールID(NID As String, NPWD As String, 科目ID As String, Office区分 As String, スクールID As String, 上位割合 As Double?, 上位順位 As Integer?) As CATログ() Implements IServiceCalled.GetCATログ_スクールID
        Login(NID, NPWD)
        Return ランキング(科目ID, Office区分, Function(x) x.スクールID = スクールID, 上位割合, 上位順位)
    End Function

    Public Function GetCATログ_コースID(NID As String, NPWD As String, 科目ID As String, Office区分 As String, コースID As Integer, 上位割合 As Double?, 上位順位 As Integer?) As CATログ() Implements IServiceCalled.GetCATログ_コースID
        Login(NID, NPWD)
        Return ランキング(科目ID, Office区分, コースの利用者か({コースID}), 上位割合, 上位順位)
    End Function

    Public Function GetCATログ_全国大学生協(NID As String, NPWD As String, 科目ID As String, Office区分 As String, 上位割合 As Double?, 上位順位 As Integer?) As CATログ() Implements IServiceCalled.GetCATログ_全国大学生協
        Login(NID, NPWD)
        Return ランキング(科目ID, Office区分, Function(x) x.スクール区分 = "Univcoop", 上位割合, 上位順位)
    End Function

    Public Function GetCATログ_大学生協事業連合(NID As String, NPWD As String, 科目ID As String, Office区分 As String, 集計単位1 As String, 上位割合 As Double?, 上位順位 As Integer?) As CATログ() Implements IServiceCalled.GetCATログ_大学生協事業連合
        Login(NID, NPWD)
        Return ランキング(科目ID, Office区分, Function(x) x.スクール区分 = "Univcoop" AndAlso x.集計単位1 = 集計単位1, 上位割合, 上位順位)
    End Function

    Public Function GetCATログ_大学生協会員生協(NID As String, NPWD As String, 科目ID As String, Office区分 As String, 集計単位2 As String, 上位割合 As Double?, 上位順位 As Integer?) As CATログ() Implements IServiceCalled.GetCATログ_大学生協会員生協
        Login(NID, NPWD)
        Return ランキング(科目ID, Office区分, Function(x) x.スクール区分 = "Univcoop" AndAlso x.集計単位2 = 集計単位2, 上位割合, 上位順位)
    End Function
#End Region

#Region "CAT環境設定"
    ''' <summary>The setting of the school and course, else of the school, else the common one (no school).</summary>
    Public Function GetCAT環境設定(NID As String, NPWD As String, スクールID As String, コースID As Integer?) As CAT環境設定 Implements IServiceCalled.GetCAT環境設定
        Login(NID, NPWD)
        Dim all = Load(Of CAT環境設定)()
        Return If(all.FirstOrDefault(Function(x) x.スクールID = スクールID AndAlso コースID.HasValue AndAlso x.コースID.Equals(コースID)),
               If(all.FirstOrDefault(Function(x) x.スクールID = スクールID AndAlso Not x.コースID.HasValue),
                  all.FirstOrDefault(Function(x) String.IsNullOrEmpty(x.スクールID))))
    End Function

    Public Function GetCAT環境設定All(NID As String, NPWD As String) As CAT環境設定() Implements IServiceCalled.GetCAT環境設定All
        Login(NID, NPWD)
        Return Load(Of CAT環境設定)().ToArray
    End Function

    Public Function AddCAT環境設定(NID As String, NPWD As String, CAT環境設定 As CAT環境設定) As CAT環境設定 Implements IServiceCalled.AddCAT環境設定
        Login(NID, NPWD)
        Return Add({CAT環境設定}, Function(x) x.CAT環境設定ID, Sub(x, n) x.CAT環境設定ID = n)(0)
    End Function

    Public Sub UpdateCAT環境設定(NID As String, NPWD As String, CAT環境設定 As CAT環境設定) Implements IServiceCalled.UpdateCAT環境設定
        Login(NID, NPWD)
        Replace({CAT環境設定}, Function(x) CStr(x.CAT環境設定ID))
    End Sub
#End Region

#Region "大学生協スタッフ"
    ''' <summary>The staff of the federation (事業連合) and member co-op (会員生協); an empty value matches every one.</summary>
    Public Function Get大学生協スタッフ(NID As String, NPWD As String, 事業連合 As String, 会員生協 As String) As 大学生協スタッフ() Implements IServiceCalled.Get大学生協スタッフ
        Login(NID, NPWD)
        Return Load(Of 大学生協スタッフ)().Where(Function(x) (String.IsNullOrEmpty(事業連合) OrElse x.事業連合 = 事業連合) AndAlso (String.IsNullOrEmpty(会員生協) OrElse x.会員生協 = 会員生協)).ToArray
    End Function

    Public Function Add大学生協スタッフ(NID As String, NPWD As String, 大学生協スタッフ As 大学生協スタッフ) As 大学生協スタッフ Implements IServiceCalled.Add大学生協スタッフ
        Login(NID, NPWD)
        Return Add({大学生協スタッフ}, Function(x) x.大学生協スタッフID, Sub(x, n) x.大学生協スタッフID = n)(0)
    End Function

    Public Sub Update大学生協スタッフ(NID As String, NPWD As String, 大学生協スタッフ As 大学生協スタッフ) Implements IServiceCalled.Update大学生協スタッフ
        Login(NID, NPWD)
        Replace({大学生協スタッフ}, Function(x) CStr(x.大学生協スタッフID))
    End Sub

    Public Sub Delete大学生協スタッフ(NID As String, NPWD As String, 大学生協スタッフID As Integer) Implements IServiceCalled.Delete大学生協スタッフ
        Login(NID, NPWD)
        Remove(Of 大学生協スタッフ)({CStr(大学生協スタッフID)}, Function(x) CStr(x.大学生協スタッフID))
    End Sub
#End Region

#Region "Task forms"
    Public Function AddCATログAsync(NID As String, NPWD As String, CATログ As CATログ) As Task(Of CATログ) Implements IServiceCalled.AddCATログAsync
        Return Task.FromResult(AddCATログ(NID, NPWD, CATログ))
    End Function
    Public Function GetCATログForCAT可視化ツールAsync(NID As String, NPWD As String, 科目ID As String, コースID() As Integer, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As Task(Of CATログ()) Implements IServiceCalled.GetCATログForCAT可視化ツールAsync
        Return Task.FromResult(GetCATログForCAT可視化ツール(NID, NPWD, 科目ID, コースID, 開始日, 終了日, Skip, Take))
    End Function
    Public Function GetCATログForCAT可視化ツールByスクールIDAsync(NID As String, NPWD As String, 科目ID As String, スクールID As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As Task(Of CATログ()) Implements IServiceCalled.GetCATログForCAT可視化ツールByスクールIDAsync
        Return Task.FromResult(GetCATログForCAT可視化ツールByスクールID(NID, NPWD, 科目ID, スクールID, 開始日, 終了日, Skip, Take))
    End Function
    Public Function GetCATログForCAT可視化ツールBy集計単位Async(NID As String, NPWD As String, 科目ID As String, スクールID As String, 集計単位1 As String, 集計単位2 As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As Task(Of CATログ()) Implements IServiceCalled.GetCATログForCAT可視化ツールBy集計単位Async
        Return Task.FromResult(GetCATログForCAT可視化ツールBy集計単位(NID, NPWD, 科目ID, スクールID, 集計単位1, 集計単位2, 開始日, 終了日, Skip, Take))
    End Function
    Public Function GetCATログForサマリーByスクールIDAsync(NID As String, NPWD As String, 科目ID As String, スクールID As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As Task(Of CATログ()) Implements IServiceCalled.GetCATログForサマリーByスクールIDAsync
        Return Task.FromResult(GetCATログForサマリーByスクールID(NID, NPWD, 科目ID, スクールID, 開始日, 終了日, Skip, Take))
    End Function
    Public Function GetCATログForサマリーBy集計単位Async(NID As String, NPWD As String, 科目ID As String, スクールID As String, 集計単位1 As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As Task(Of CATログ()) Implements IServiceCalled.GetCATログForサマリーBy集計単位Async
        Return Task.FromResult(GetCATログForサマリーBy集計単位(NID, NPWD, 科目ID, スクールID, 集計単位1, 開始日, 終了日, Skip, Take))
    End Function
    Public Function GetスクールForCATログ分析Async(NID As String, NPWD As String, 科目ID As String) As Task(Of スクール()) Implements IServiceCalled.GetスクールForCATログ分析Async
        Return Task.FromResult(GetスクールForCATログ分析(NID, NPWD, 科目ID))
    End Function
    Public Function GetCALログForCAL分析ツールAsync(NID As String, NPWD As String, 科目ID As String, スクールID() As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As Task(Of CALログForCAL分析ツール()) Implements IServiceCalled.GetCALログForCAL分析ツールAsync
        Return Task.FromResult(GetCALログForCAL分析ツール(NID, NPWD, 科目ID, スクールID, 開始日, 終了日, Skip, Take))
    End Function
    Public Function DeleteRangeCATログAsync(NID As String, NPWD As String, CATログIDc() As Integer) As Task Implements IServiceCalled.DeleteRangeCATログAsync
        DeleteRangeCATログ(NID, NPWD, CATログIDc)
        Return Task.FromResult(0)
    End Function
    Public Function DeleteRangeCancelCATログAsync(NID As String, NPWD As String, CATログIDc() As Integer) As Task Implements IServiceCalled.DeleteRangeCancelCATログAsync
        DeleteRangeCancelCATログ(NID, NPWD, CATログIDc)
        Return Task.FromResult(0)
    End Function
    Public Function DeleteRangePermanentlyCATログAsync(NID As String, NPWD As String, CATログIDc() As Integer) As Task Implements IServiceCalled.DeleteRangePermanentlyCATログAsync
        DeleteRangePermanentlyCATログ(NID, NPWD, CATログIDc)
        Return Task.FromResult(0)
    End Function
    Public Function GetCATログ_AllAsync(NID As String, NPWD As String, 科目ID As String, Office区分 As String, 上位割合 As Double?, 上位順位 As Integer?) As Task(Of CATログ()) Implements IServiceCalled.GetCATログ_AllAsync
        Return Task.FromResult(GetCATログ_All(NID, NPWD, 科目ID, Office区分, 上位割合, 上位順位))
    End Function
    Public Function GetCATログ_スクールIDAsync(NID As String, NPWD As String, 科目ID As String, Office区分 As String, スクールID As String, 上位割合 As Double?, 上位順位 As Integer?) As Task(Of CATログ()) Implements IServiceCalled.GetCATログ_スクールIDAsync
        Return Task.FromResult(GetCATログ_スクールID(NID, NPWD, 科目ID, Office区分, スクールID, 上位割合, 上位順位))
    End Function
    Public Function GetCATログ_コースIDAsync(NID As String, NPWD As String, 科目ID As String, Office区分 As String, コースID As Integer, 上位割合 As Double?, 上位順位 As Integer?) As Task(Of CATログ()) Implements IServiceCalled.GetCATログ_コースIDAsync
        Return Task.FromResult(GetCATログ_コースID(NID, NPWD, 科目ID, Office区分, コースID, 上位割合, 上位順位))
    End Function
    Public Function GetCATログ_全国大学生協Async(NID As String, NPWD As String, 科目ID As String, Office区分 As String, 上位割合 As Double?, 上位順位 As Integer?) As Task(Of CATログ()) Implements IServiceCalled.GetCATログ_全国大学生協Async
        Return Task.FromResult(GetCATログ_全国大学生協(NID, NPWD, 科目ID, Office区分, 上位割合, 上位順位))
    End Function
    Public Function GetCATログ_大学生協事業連合Async(NID As String, NPWD As String, 科目ID As String, Office区分 As String, 集計単位1 As String, 上位割合 As Double?, 上位順位 As Integer?) As Task(Of CATログ()) Implements IServiceCalled.GetCATログ_大学生協事業連合Async
        Return Task.FromResult(GetCATログ_大学生協事業連合(NID, NPWD, 科目ID, Office区分, 集計単位1, 上位割合, 上位順位))
    End Function
    Public Function GetCATログ_大学生協会員生協Async(NID As String, NPWD As String, 科目ID As String, Office区分 As String, 集計単位2 As String, 上位割合 As Double?, 上位順位 As Integer?) As Task(Of CATログ()) Implements IServiceCalled.GetCATログ_大学生協会員生協Async
        Return Task.FromResult(GetCATログ_大学生協会員生協(NID, NPWD, 科目ID, Office区分, 集計単位2, 上位割合, 上位順位))
    End Function
    Public Function GetCAT環境設定Async(NID As String, NPWD As String, スクールID As String, コースID As Integer?) As Task(Of CAT環境設定) Implements IServiceCalled.GetCAT環境設定Async
        Return Task.FromResult(GetCAT環境設定(NID, NPWD, スクールID, コースID))
    End Function
    Public Function GetCAT環境設定AllAsync(NID As String, NPWD As String) As Task(Of CAT環境設定()) Implements IServiceCalled.GetCAT環境設定AllAsync
        Return Task.FromResult(GetCAT環境設定All(NID, NPWD))
    End Function
    Public Function AddCAT環境設定Async(NID As String, NPWD As String, CAT環境設定 As CAT環境設定) As Task(Of CAT環境設定) Implements IServiceCalled.AddCAT環境設定Async
        Return Task.FromResult(AddCAT環境設定(NID, NPWD, CAT環境設定))
    End Function
    Public Function UpdateCAT環境設定Async(NID As String, NPWD As String, CAT環境設定 As CAT環境設定) As Task Implements IServiceCalled.UpdateCAT環境設定Async
        UpdateCAT環境設定(NID, NPWD, CAT環境設定)
        Return Task.FromResult(0)
    End Function
    Public Function Get大学生協スタッフAsync(NID As String, NPWD As String, 事業連合 As String, 会員生協 As String) As Task(Of 大学生協スタッフ()) Implements IServiceCalled.Get大学生協スタッフAsync
        Return Task.FromResult(Get大学生協スタッフ(NID, NPWD, 事業連合, 会員生協))
    End Function
    Public Function Add大学生協スタッフAsync(NID As String, NPWD As String, 大学生協スタッフ As 大学生協スタッフ) As Task(Of 大学生協スタッフ) Implements IServiceCalled.Add大学生協スタッフAsync
        Return Task.FromResult(Add大学生協スタッフ(NID, NPWD, 大学生協スタッフ))
    End Function
    Public Function Update大学生協スタッフAsync(NID As String, NPWD As String, 大学生協スタッフ As 大学生協スタッフ) As Task Implements IServiceCalled.Update大学生協スタッフAsync
        Update大学生協スタッフ(NID, NPWD, 大学生協スタッフ)
        Return Task.FromResult(0)
    End Function
    Public Function Delete大学生協スタッフAsync(NID As String, NPWD As String, 大学生協スタッフID As Integer) As Task Implements IServiceCalled.Delete大学生協スタッフAsync
        Delete大学生協スタッフ(NID, NPWD, 大学生協スタッフID)
        Return Task.FromResult(0)
    End Function
#End Region
End Class
