' Describes one task of a study plan as a WCF data contract, and works out its goal status and
' points from the shared collections of whichever side is signed in. The serialized members are
' the plan, the plan ID, the task ID, the due date and the subject ID, and each setter raises
' PropertyChanged only when the value changes. Every derived value starts from psApp.ログイン区分, which
' selects the psApp or ps管理ツール collections. From there it finds the parent plan by 学習計画ID and the
' point summary by 科目ID and that plan's user. The unserialized 回目 and 問題数 default to 0 and feed
' most of the goal and point results.
Imports System.ServiceModel
Imports System.Runtime.Serialization
Imports System.ComponentModel

Namespace psService
    ''' <summary>
    ''' 学習計画サービスのためのデータコントラクトクラス
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"),
     DataContract(Name:="学習計画タスク", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>
    Public Class 学習計画タスク
        Implements IExtensibleDataObject, INotifyPropertyChanged

        ''' <summary>
        ''' Kept out of binary serialization, while the data contract serializer reaches this value
        ''' through ExtensionData.
        ''' </summary>
        <System.NonSerialized()>
        Private extensionDataField As ExtensionDataObject

        ''' <summary>
        ''' The serializer reads and writes these backing fields through the DataMember properties
        ''' below.
        ''' </summary>
        <OptionalField()>
        Private 学習計画Field As 学習計画

        <OptionalField()>
        Private 学習計画IDField As Nullable(Of Integer)

        <OptionalField()>
        Private 学習計画タスクIDField As Integer

        <OptionalField()>
        Private 期日Field As Nullable(Of DateTime)

        <OptionalField()>
        Private 科目IDField As String

        Private ReadOnly Property Parent() As 学習計画
            Get
                ' Looks up the plan in the collection of the signed-in side, so the same task
                ' resolves against user data or admin-tool data. An unknown login type throws
                ' instead of guessing.
                Select Case psApp.ログイン区分
                    Case ログイン区分.利用者
                        Return psApp.学習計画c.Where(Function(x) x.学習計画ID = 学習計画ID).FirstOrDefault
                    Case ログイン区分.管理者
                        Return ps管理ツール.学習計画c.Where(Function(x) x.学習計画ID = 学習計画ID).FirstOrDefault
                    Case Else
                        Throw New Exception("ログイン区分が不適切です")
                End Select
            End Get
        End Property
        Public ReadOnly Property ポイントサマリー() As ポイントサマリー
            Get
                ' The dictionary maps a subject ID to the summaries of every user for that
                ' subject.
                Dim 辞書 As Dictionary(Of String, ポイントサマリー())
                Select Case psApp.ログイン区分
                    Case ログイン区分.利用者
                        辞書 = psApp.ポイントサマリー科目c
                    Case ログイン区分.管理者
                        辞書 = ps管理ツール.ポイントサマリー科目c
                    Case Else
                        Throw New Exception("ログイン区分が不適切です")
                End Select
                ' Returns Nothing when the subject has no entry or when no summary belongs to the
                ' parent plan's user.
                If 辞書.ContainsKey(科目ID) Then
                    Return 辞書(科目ID).Where(Function(x) x.利用者ID = Parent.利用者ID).FirstOrDefault
                Else
                    Return Nothing
                End If
            End Get
        End Property
        Private ReadOnly Property クリア数() As Integer
            Get
                ' The null-conditional yields Nothing when there is no summary, and 0 is passed to
                ' NothingToAnyValue for that case.
                Return NothingToAnyValue(Of Integer)(ポイントサマリー?.クリア, 0)
            End Get
        End Property
        Public ReadOnly Property クリアポイント合計() As Integer
            Get
                ' For example, 2 clears of a 10-question task give 2 * 10 * 3 = 60.
                Return クリア数 * 問題数 * 3
            End Get
        End Property
        Public ReadOnly Property 目標達成() As Boolean
            Get
                ' The goal counts as met once the clear count reaches this task's 回目. For example,
                ' 回目 3 is met at 3 or more clears.
                If クリア数 < 回目 Then
                    Return False
                Else
                    Return True
                End If
            End Get
        End Property
        Public ReadOnly Property 目標達成日() As Nullable(Of DateTime)
            Get
                ' The clear records come from the same side that Parent and ポイントサマリー use.
                Dim クリアc() As クリア
                Select Case psApp.ログイン区分
                    Case ログイン区分.利用者
                        クリアc = psApp.クリアc
                    Case ログイン区分.管理者
                        クリアc = ps管理ツール.クリアc
                    Case Else
                        Throw New Exception("ログイン区分が不適切です")
                End Select
                Dim n As Integer = 1
                ' Walks this user's clears of the subject from oldest to newest, counting from 1,
                ' and returns the date of the 回目-th one. With fewer clears, or with 回目 of 0 or
                ' less, nothing matches and the result is Nothing.
                For Each 要素 In クリアc.Where(Function(x) x.科目ID = 科目ID AndAlso x.利用者ID = Parent.利用者ID).OrderBy(Function(x) x.クリア日)
                    If 回目 = n Then
                        Return 要素.クリア日
                    End If
                    n = n + 1
                Next
                Return Nothing
            End Get
        End Property
        Public ReadOnly Property 目標達成は期日前かどうか() As Boolean
            Get
                ' Without an achievement date the goal is not treated as met before the due date.
                ' Without a due date any achievement counts as on time.
                If 目標達成日.HasValue = False Then Return False
                If 期日.HasValue = False Then Return True
                ' DateDiff counts day boundaries from the achievement to the due date. For
                ' example, achieved on the 3rd and due on the 5th gives 2, which means on time.
                ' The same day gives 0, which is also on time.
                Return (DateDiff(DateInterval.Day, DateTime.Parse(目標達成日), DateTime.Parse(期日)) >= 0)
            End Get
        End Property
        Public ReadOnly Property 本日は目標期日前かどうか() As Boolean
            Get
                If 期日.HasValue = False Then Return True
                ' A task with no due date is always treated as still before its due date.
                Return (DateDiff(DateInterval.Day, Today, DateTime.Parse(期日)) >= 0)
            End Get
        End Property
        Public ReadOnly Property 本日の目標期日まで残り日数() As Integer
            Get
                ' Returns the day difference while today is on or before the due date, so a due
                ' date of tomorrow gives 1. Past the due date (or with none) it returns 0.
                If 期日.HasValue AndAlso 本日は目標期日前かどうか Then
                    Return DateDiff(DateInterval.Day, Today, DateTime.Parse(期日))
                Else
                    Return 0
                End If
            End Get
        End Property
        Public ReadOnly Property 目標達成ステータス() As 目標達成ステータス区分
            Get
                ' Met goals are judged by the date of achievement and unmet goals by today. If the
                ' summary's count says met but fewer than 回目 clear records exist, 目標達成日 is Nothing
                ' and the status falls to 達成期日後.
                If 目標達成 Then
                    If 目標達成は期日前かどうか Then
                        Return 目標達成ステータス区分.達成期日前
                    Else
                        Return 目標達成ステータス区分.達成期日後
                    End If
                Else
                    If 本日は目標期日前かどうか Then
                        Return 目標達成ステータス区分.未達成期日前
                    Else
                        Return 目標達成ステータス区分.未達成期日後
                    End If
                End If
            End Get
        End Property
        Public ReadOnly Property 目標達成ステータス文字列表現() As String
            Get
                ' Joins an achieved or not-achieved text with a before-due or after-due text in
                ' full-width parentheses. Each resource key is shared by the two cases it stands
                ' for. Any other value gives an empty string.
                Select Case 目標達成ステータス
                    Case 目標達成ステータス区分.達成期日前
                        Return GetResourceString("r161120110008226", "IxleTia.LocalizeResourceString") & "（" & GetResourceString("r161122160946966", "IxleTia.LocalizeResourceString") & "）"
                    Case 目標達成ステータス区分.達成期日後
                        Return GetResourceString("r161120110008226", "IxleTia.LocalizeResourceString") & "（" & GetResourceString("r161122161001449", "IxleTia.LocalizeResourceString") & "）"
                    Case 目標達成ステータス区分.未達成期日前
                        Return GetResourceString("r161122160931585", "IxleTia.LocalizeResourceString") & "（" & GetResourceString("r161122160946966", "IxleTia.LocalizeResourceString") & "）"
                    Case 目標達成ステータス区分.未達成期日後
                        Return GetResourceString("r161122160931585", "IxleTia.LocalizeResourceString") & "（" & GetResourceString("r161122161001449", "IxleTia.LocalizeResourceString") & "）"
                    Case Else
                        Return ""
                End Select
            End Get
        End Property
        Public ReadOnly Property 目標達成率() As Single
            Get
                ' Avoids dividing by zero when 問題数 is 0.
                If 目標ポイント = 0 Then Return 0
                ' VB's / on Integers yields a Double, so the ratio is not truncated. The total
                ' includes A, B and bonus points, so the rate can exceed 100. For example, a total
                ' of 45 against a target of 30 gives 150.0.
                Return Math.Round(ポイント合計 / 目標ポイント * 100, 1)
            End Get
        End Property
        Public ReadOnly Property ポイントA() As Integer
            Get
                Dim _A As Integer = NothingToAnyValue(Of Integer)(ポイントサマリー?.A, 0)
                ' Awards A * 2 only to the task whose 回目 equals the clear count or is the next
                ' one. For example, with 2 clears, tasks 2 and 3 get it and tasks 1 and 4 get 0.
                If クリア数 = 回目 Then
                    Return _A * 2
                ElseIf クリア数 > 回目 Then
                    Return 0
                Else
                    If 回目 = クリア数 + 1 Then
                        Return _A * 2
                    End If
                End If
                Return 0
            End Get
        End Property
        Public ReadOnly Property ポイントB() As Integer
            Get
                Dim _A As Integer = NothingToAnyValue(Of Integer)(ポイントサマリー?.A, 0)
                Dim _B As Integer = NothingToAnyValue(Of Integer)(ポイントサマリー?.B, 0)
                ' Uses the same rule as ポイントA, but awards A + B once.
                If クリア数 = 回目 Then
                    Return (_A + _B) * 1
                ElseIf クリア数 > 回目 Then
                    Return 0
                Else
                    If 回目 = クリア数 + 1 Then
                        Return (_A + _B) * 1
                    End If
                End If
                Return 0
            End Get
        End Property
        Public ReadOnly Property クリアポイント() As Integer
            Get
                ' Once this task's clear is reached, it earns the full 問題数 * 3, the same value as
                ' 目標ポイント.
                If クリア数 >= 回目 Then
                    Return 問題数 * 3
                Else
                    Return 0
                End If
            End Get
        End Property
        Public ReadOnly Property 目標達成ポイント() As Integer
            Get
                ' Matches ポイント合計 except that the bonus points are left out.
                Return ポイントA + ポイントB + クリアポイント
            End Get
        End Property
        Public ReadOnly Property ボーナスポイント() As Integer
            Get
                ' The bonus comes straight from the summary, so every task of the same subject and
                ' user reports the same value.
                Return NothingToAnyValue(Of Integer)(ポイントサマリー?.ボーナスポイント, 0)
            End Get
        End Property
        Public ReadOnly Property ポイント合計() As Integer
            Get
                Return ポイントA + ポイントB + クリアポイント + ボーナスポイント
            End Get
        End Property
        ''' <summary>
        ''' These auto-properties carry no DataMember, so the data contract serializer skips them
        ''' and they raise no PropertyChanged.
        ''' </summary>
        Public Property 現在のタスクかどうか() As Boolean
        Public Property 総回数() As Integer
        Public Property 回目() As Integer
        Public Property 問題数() As Integer
        Public ReadOnly Property 目標ポイント() As Integer
            Get
                Return 問題数 * 3
            End Get
        End Property

        ''' <summary>
        ''' Holds data members that this contract does not declare, so that they survive a round
        ''' trip through the serializer.
        ''' </summary>
        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(value As ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <DataMember()>
        Public Property 学習計画() As 学習計画
            Get
                Return Me.学習計画Field
            End Get
            Set(value As 学習計画)
                ' For reference types the check is by identity, so assigning an equal but distinct
                ' instance still notifies.
                If (Object.ReferenceEquals(Me.学習計画Field, value) <> True) Then
                    Me.学習計画Field = value
                    Me.RaisePropertyChanged("学習計画")
                End If
            End Set
        End Property

        <DataMember()>
        Public Property 学習計画ID() As Nullable(Of Integer)
            Get
                Return Me.学習計画IDField
            End Get
            Set(value As Nullable(Of Integer))
                ' Nullable Equals treats two empty values as equal, so setting Nothing again
                ' raises no event.
                If (Me.学習計画IDField.Equals(value) <> True) Then
                    Me.学習計画IDField = value
                    Me.RaisePropertyChanged("学習計画ID")
                End If
            End Set
        End Property

        <DataMember()>
        Public Property 学習計画タスクID() As Integer
            Get
                Return Me.学習計画タスクIDField
            End Get
            Set(value As Integer)
                If (Me.学習計画タスクIDField.Equals(value) <> True) Then
                    Me.学習計画タスクIDField = value
                    Me.RaisePropertyChanged("学習計画タスクID")
                End If
            End Set
        End Property

        <DataMember()>
        Public Property 期日() As Nullable(Of DateTime)
            Get
                Return Me.期日Field
            End Get
            Set(value As Nullable(Of DateTime))
                If (Me.期日Field.Equals(value) <> True) Then
                    Me.期日Field = value
                    Me.RaisePropertyChanged("期日")
                End If
            End Set
        End Property

        <DataMember()>
        Public Property 科目ID() As String
            Get
                Return Me.科目IDField
            End Get
            Set(value As String)
                ' Two equal strings that are different instances still count as a change here.
                If (Object.ReferenceEquals(Me.科目IDField, value) <> True) Then
                    Me.科目IDField = value
                    Me.RaisePropertyChanged("科目ID")
                End If
            End Set
        End Property

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Only the changed stored property is named. Derived values such as 目標達成ステータス are not
        ''' announced, so bindings must re-read them themselves.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' With no handlers attached, RaiseEvent does nothing.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
