' The premium server's operations for ps管理ツール (the administration tool) and its dialogs: faculties,
' users, courses, the learning data of a course's users (learning logs, points, clears, bonuses, exam and
' CAT logs; DeleteRangeCATログ is in PremiumServer.CAT.vb), study plans and their templates, schedules and custom subjects. Part of the replacement
' server described in PremiumServer.vb; the data stays in its XML files.
Partial Public Class PremiumService

    ''' <summary>IDs of the users whose コースID is the course.</summary>
    Private Shared Function コースの利用者ID(ByVal コースID As Integer) As List(Of Integer)
        ' Each public operation calls Login with the caller's NID and NPWD before it touches data.
        ' It then works on whole lists read by Load(Of T) and written back through Save, Replace,
        ' Remove or Add. Course-scoped reads first gather the course's user IDs with this helper
        ' and keep only the records whose user is among them. 科目指定 reads an empty or Nothing
        ' subject array as every subject. Deleting clears or bonuses also sets the matching クリア or
        ' ボーナスポイント field of the user's ポイントサマリー rows to 0, and deleting plans or templates also
        ' removes their child task lists. AddCustomSubject takes the highest existing 科目ID and
        ' adds 1, so with IDs 90001 and 90004 the new subject gets 90005.
        Return Load(Of 利用者)().Where(Function(x) x.コースID.HasValue AndAlso x.コースID.Value = コースID).Select(Function(x) x.利用者ID).ToList
    End Function

    ''' <summary>Nothing or an empty list of subjects means every subject.</summary>
    Private Shared Function 科目指定(ByVal 科目ID() As String, ByVal id As String) As Boolean
        Return 科目ID Is Nothing OrElse 科目ID.Length = 0 OrElse 科目ID.Contains(id)
    End Function

#Region "学部・利用者・コース"
    Public Sub DeleteUsers(NID As String, NPWD As String, UserID() As Integer) Implements IServiceCalled.DeleteUsers
        Login(NID, NPWD)
        Remove(Of 利用者)(UserID.Select(Function(x) CStr(x)), Function(x) CStr(x.利用者ID))
    End Sub

    Public Sub UpdateCourse(NID As String, NPWD As String, Course As コース) Implements IServiceCalled.UpdateCourse
        Login(NID, NPWD)
        Replace({Course}, Function(x) CStr(x.コースID))
    End Sub
#End Region

#Region "学習データ"
    Public Function GetRangeポイントサマリーByコースID(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As ポイントサマリー() Implements IServiceCalled.GetRangeポイントサマリーByコースID
        Login(NID, NPWD)
        Dim users = コースの利用者ID(コースID)
        Return Load(Of ポイントサマリー)().Where(Function(x) users.Contains(x.利用者ID) AndAlso 科目指定(科目ID, x.科目ID)).ToArray
    End Function

    Public Function Get学習科目ログByコースID(NID As String, NPWD As String, コースID As Integer) As 学習科目ログ() Implements IServiceCalled.Get学習科目ログByコースID
        Login(NID, NPWD)
        Dim users = コースの利用者ID(コースID)
        Return Load(Of 学習科目ログ)().Where(Function(x) x.利用者ID.HasValue AndAlso users.Contains(x.利用者ID.Value)).ToArray
    End Function

    Public Function Set学習科目ログ2Return(NID As String, NPWD As String, 学習科目ログ As 学習科目ログ) As 学習科目ログ Implements IServiceCalled.Set学習科目ログ2Return
        Login(NID, NPWD)
        Return Add({学習科目ログ}, Function(x) x.学習科目ログID, Sub(x, n) x.学習科目ログID = n)(0)
    End Function

    Public Sub Delete学習科目ログ(NID As String, NPWD As String, 利用者ID() As Integer) Implements IServiceCalled.Delete学習科目ログ
        Login(NID, NPWD)
        Dim all = Load(Of 学習科目ログ)()
        all.RemoveAll(Function(x) x.利用者ID.HasValue AndAlso 利用者ID.Contains(x.利用者ID.Value))
        Save(all)
    End Sub

    Public Function GetクリアByコースID(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As クリア() Implements IServiceCalled.GetクリアByコースID
        Login(NID, NPWD)
        Dim users = コースの利用者ID(コースID)
        Return Load(Of クリア)().Where(Function(x) x.利用者ID.HasValue AndAlso users.Contains(x.利用者ID.Value) AndAlso 科目指定(科目ID, x.科目ID)).ToArray
    End Function

    Public Sub Deleteクリア(NID As String, NPWD As String, 利用者ID As Integer, 科目ID() As String) Implements IServiceCalled.Deleteクリア
        Login(NID, NPWD)
        Dim all = Load(Of クリア)()
        all.RemoveAll(Function(x) x.利用者ID.Equals(利用者ID) AndAlso 科目指定(科目ID, x.科目ID))
        Save(all)
        ' The user's points no longer count the removed clears.
        Dim p = Load(Of ポイントサマリー)()
        p.Where(Function(x) x.利用者ID = 利用者ID AndAlso 科目指定(科目ID, x.科目ID)).ToList.ForEach(Sub(x) x.クリア = 0)
        Save(p)
    End Sub

    Public Sub Deleteボーナス(NID As String, NPWD As String, 利用者ID As Integer, 科目ID() As String) Implements IServiceCalled.Deleteボーナス
        Login(NID, NPWD)
        Dim all = Load(Of ボーナス)()
        all.RemoveAll(Function(x) x.利用者ID.Equals(利用者ID) AndAlso 科目指定(科目ID, x.科目ID))
        Save(all)
        Dim p = Load(Of ポイントサマリー)()
        p.Where(Function(x) x.利用者ID = 利用者ID AndAlso 科目指定(科目ID, x.科目ID)).ToList.ForEach(Sub(x) x.ボーナスポイント = 0)
        Save(p)
    End Sub

    Public Function Get試験ログByコースID(NID As String, NPWD As String, コースID As Integer) As 試験ログ() Implements IServiceCalled.Get試験ログByコースID
        Login(NID, NPWD)
        Dim users = コースの利用者ID(コースID)
        Return Load(Of 試験ログ)().Where(Function(x) x.利用者ID.HasValue AndAlso users.Contains(x.利用者ID.Value)).ToArray
    End Function

    ''' <summary>The course's logs that are not deleted (DeleteRangeCATログ marks them 削除).</summary>
    Public Function GetCATログByコースID_科目ID(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As CATログ() Implements IServiceCalled.GetCATログByコースID_科目ID
        Login(NID, NPWD)
        Dim users = コースの利用者ID(コースID)
        Return Load(Of CATログ)().Where(Function(x) x.利用者ID.HasValue AndAlso users.Contains(x.利用者ID.Value) AndAlso 科目指定(科目ID, x.科目ID) AndAlso Not x.削除.GetValueOrDefault).ToArray
    End Function
#End Region

#Region "学習計画・テンプレート・スケジュール"
    Public Function Get学習計画ByコースID(NID As String, NPWD As String, コースID As Integer) As 学習計画() Implements IServiceCalled.Get学習計画ByコースID
        Login(NID, NPWD)
        Dim users = コースの利用者ID(コースID)
        Return Load(Of 学習計画)().Where(Function(x) users.Contains(x.利用者ID)).ToArray
    End Function

    Public Sub Update学習計画(NID As String, NPWD As String, 学習計画 As 学習計画) Implements IServiceCalled.Update学習計画
        Login(NID, NPWD)
        Replace({学習計画}, Function(x) CStr(x.学習計画ID))
    End Sub

    ''' <summary>The plans go with their tasks.</summary>
    Public Sub DeleteRange学習計画(NID As String, NPWD As String, 学習計画cID() As Integer) Implements IServiceCalled.DeleteRange学習計画
        Login(NID, NPWD)
        Remove(Of 学習計画)(学習計画cID.Select(Function(x) CStr(x)), Function(x) CStr(x.学習計画ID))
        Dim tasks = Load(Of 学習計画タスク)()
        tasks.RemoveAll(Function(x) x.学習計画ID.HasValue AndAlso 学習計画cID.Contains(x.学習計画ID.Value))
        Save(tasks)
    End Sub

    Public Function GetRange学習計画タスク(NID As String, NPWD As String, 学習計画cID() As Integer) As 学習計画タスク() Implements IServiceCalled.GetRange学習計画タスク
        Login(NID, NPWD)
        Return Load(Of 学習計画タスク)().Where(Function(x) x.学習計画ID.HasValue AndAlso 学習計画cID.Contains(x.学習計画ID.Value)).ToArray
    End Function

    Public Function Get学習計画テンプレート(NID As String, NPWD As String, コースID As Integer) As 学習計画テンプレート() Implements IServiceCalled.Get学習計画テンプレート
        Login(NID, NPWD)
        Return Load(Of 学習計画テンプレート)().Where(Function(x) x.コースID.Equals(コースID)).ToArray
    End Function

    Public Function Add学習計画テンプレート(NID As String, NPWD As String, 学習計画テンプレート As 学習計画テンプレート) As 学習計画テンプレート Implements IServiceCalled.Add学習計画テンプレート
        Login(NID, NPWD)
        Return Add({学習計画テンプレート}, Function(x) x.学習計画テンプレートID, Sub(x, n) x.学習計画テンプレートID = n)(0)
    End Function

    Public Sub Update学習計画テンプレート(NID As String, NPWD As String, 学習計画テンプレート As 学習計画テンプレート) Implements IServiceCalled.Update学習計画テンプレート
        Login(NID, NPWD)
        Replace({学習計画テンプレート}, Function(x) CStr(x.学習計画テンプレートID))
    End Sub

    ''' <summary>The templates go with their task templates.</summary>
    Public Sub DeleteRange学習計画テンプレート(NID As String, NPWD As String, 学習計画テンプレートcID() As Integer) Implements IServiceCalled.DeleteRange学習計画テンプレート
        Login(NID, NPWD)
        Remove(Of 学習計画テンプレート)(学習計画テンプレートcID.Select(Function(x) CStr(x)), Function(x) CStr(x.学習計画テンプレートID))
        Dim tasks = Load(Of 学習計画タスクテンプレート)()
        tasks.RemoveAll(Function(x) x.学習計画テンプレートID.HasValue AndAlso 学習計画テンプレートcID.Contains(x.学習計画テンプレートID.Value))
        Save(tasks)
    End Sub

    Public Function GetRange学習計画タスクテンプレート(NID As String, NPWD As String, 学習計画テンプレートcID() As Integer) As 学習計画タスクテンプレート() Implements IServiceCalled.GetRange学習計画タスクテンプレート
        Login(NID, NPWD)
        Return Load(Of 学習計画タスクテンプレート)().Where(Function(x) x.学習計画テンプレートID.HasValue AndAlso 学習計画テンプレートcID.Contains(x.学習計画テンプレートID.Value)).ToArray
    End Function

    Public Function AddRange学習計画タスクテンプレート(NID As String, NPWD As String, 学習計画タスクテンプレートc() As 学習計画タスクテンプレート) As 学習計画タスクテンプレート() Implements IServiceCalled.AddRange学習計画タスクテンプレート
        Login(NID, NPWD)
        Return Add(学習計画タスクテンプレートc, Function(x) x.学習計画タスクテンプレートID, Sub(x, n) x.学習計画タスクテンプレートID = n)
    End Function

    Public Sub DeleteRange学習計画タスクテンプレート(NID As String, NPWD As String, 学習計画タスクテンプレートcID() As Integer) Implements IServiceCalled.DeleteRange学習計画タスクテンプレート
        Login(NID, NPWD)
        Remove(Of 学習計画タスクテンプレート)(学習計画タスクテンプレートcID.Select(Function(x) CStr(x)), Function(x) CStr(x.学習計画タスクテンプレートID))
    End Sub

    Public Function Getスケジュール(NID As String, NPWD As String, コースID As Integer) As スケジュール() Implements IServiceCalled.Getスケジュール
        Login(NID, NPWD)
        Return Load(Of スケジュール)().Where(Function(x) x.コースID.Equals(コースID)).ToArray
    End Function

    Public Function Addスケジュール(NID As String, NPWD As String, スケジュール As スケジュール) As スケジュール Implements IServiceCalled.Addスケジュール
        Login(NID, NPWD)
        Return Add({スケジュール}, Function(x) x.スケジュールID, Sub(x, n) x.スケジュールID = n)(0)
    End Function

    Public Sub Updateスケジュール(NID As String, NPWD As String, スケジュール As スケジュール) Implements IServiceCalled.Updateスケジュール
        Login(NID, NPWD)
        Replace({スケジュール}, Function(x) CStr(x.スケジュールID))
    End Sub

    Public Sub DeleteRangeスケジュール(NID As String, NPWD As String, スケジュールID() As Integer) Implements IServiceCalled.DeleteRangeスケジュール
        Login(NID, NPWD)
        Remove(Of スケジュール)(スケジュールID.Select(Function(x) CStr(x)), Function(x) CStr(x.スケジュールID))
    End Sub
#End Region

#Region "カスタム科目"
    Public Function GetCustomSubjectsBySchoolID(NID As String, NPWD As String, SchoolID As String) As カスタム科目() Implements IServiceCalled.GetCustomSubjectsBySchoolID
        Login(NID, NPWD)
        Return Load(Of カスタム科目)().Where(Function(x) x.スクールID = SchoolID).ToArray
    End Function

    ''' <summary>Custom subject IDs are numbers (DeleteCustomSubjects takes them as Integer), from 90001 on.</summary>
    Public Function AddCustomSubject(NID As String, NPWD As String, Subject As カスタム科目) As カスタム科目 Implements IServiceCalled.AddCustomSubject
        Login(NID, NPWD)
        Dim all = Load(Of カスタム科目)()
        Subject.科目ID = CStr(all.Select(Function(x) CInt(x.科目ID)).DefaultIfEmpty(90000).Max + 1)
        all.Add(Subject)
        Save(all)
        Return Subject
    End Function

    Public Sub UpdateCustomSubject(NID As String, NPWD As String, Subject As カスタム科目) Implements IServiceCalled.UpdateCustomSubject
        Login(NID, NPWD)
        Replace({Subject}, Function(x) x.科目ID)
    End Sub

    Public Sub DeleteCustomSubjects(NID As String, NPWD As String, SubjectID() As Integer) Implements IServiceCalled.DeleteCustomSubjects
        Login(NID, NPWD)
        Remove(Of カスタム科目)(SubjectID.Select(Function(x) CStr(x)), Function(x) x.科目ID)
    End Sub
#End Region

End Class
