''' <summary>
''' psLearningItem---------------------------------------------------------------------------------
''' </summary>
<Serializable()>
Public Class psLearningItem

    '-----科目ID
    Public Property 科目ID As String

    '-----問題ID
    Public Property 問題ID As Integer

    '-----表示順
    Public Property 表示順 As Single

    '-----学習内容
    Public Property 学習内容 As String

    '-----問題文
    Public Property 問題文 As String

    Public Property 学習分野ID As Integer

    Public Property 学習分野 As String

End Class
''' <summary>
''' psMaserLevel----------------------------------------------------------------------------------
''' </summary>
Public Class psMaserLevel

    '-----科目ID
    Public Property 科目ID As String

    '-----利用者ID
    Public Property 利用者ID As Integer

    '-----問題ID
    Public Property 問題ID As String

    '-----習熟度
    Public Property 習熟度 As String

End Class
''' <summary>
''' Carries a psMasterLevelUser to handlers of that class's Complete event, which is typed by
''' psMasterLevelDownloaderEventHandler.
''' </summary>
Public Class psMasterLevelDownloaderEventArgs
    Inherits EventArgs

    Public Property psMasterLevelUser As psMasterLevelUser

    Public Sub New(ByVal m_psMasterLevelUser As psMasterLevelUser)
        psMasterLevelUser = m_psMasterLevelUser
    End Sub

End Class

Public Class psMasterLevelUser

    '-----▼ユーザーID
    Public Property UserID As Integer

    '-----▼終わっているか
    Public Property IsCompleted As Boolean

    Public Event Complete As psMasterLevelDownloaderEventHandler

    ''' <summary>
    ''' Being private, this constructor forces outside callers to supply a user ID.
    ''' </summary>
    Private Sub New()

    End Sub

    Public Sub New(ByVal m_UserID As Integer)
        UserID = m_UserID
    End Sub

    Public Sub Download()

    End Sub

End Class

Public Class psOfficeVersions
    Inherits CollectionBase

    ''' <summary>
    ''' Seeds five entries in fixed order: a localized entry with Key -1 first, then Keys 2 to 5, so
    ''' list position and Key differ (position 1 holds Key 2).
    ''' </summary>
    Public Sub New()

        Me.Add(New IxleTia.psOfficeVersion() With {.Key = -1, _
                                         .Value = CommonCode.GetResourceString("r161119174830062", "IxleTia.LocalizeResourceString")})
        Me.Add(New IxleTia.psOfficeVersion() With {.Key = 2, _
                                         .Value = "Office2007"})
        Me.Add(New IxleTia.psOfficeVersion() With {.Key = 3, _
                                         .Value = "Office2010"})
        Me.Add(New IxleTia.psOfficeVersion() With {.Key = 4, _
                                         .Value = "Office2013"})
        Me.Add(New IxleTia.psOfficeVersion() With {.Key = 5, _
                                         .Value = "Office2016"})
    End Sub

    ''' <summary>
    ''' Indexes by list position, not by Key; for example, Item(1) returns the Office2007 entry
    ''' whose Key is 2, so use FindByKey to look up by Key.
    ''' </summary>
    Default Public Property Item(ByVal ID As Integer) As psOfficeVersion
        Get
            Return CType(List.Item(ID), psOfficeVersion)
        End Get
        Set(ByVal value As psOfficeVersion)
            List.Item(ID) = value
        End Set
    End Property

    Public Sub Add(ByVal psOfficeVersion As psOfficeVersion)
        List.Add(psOfficeVersion)
    End Sub

    ''' <summary>
    ''' Removes by position and reports an out-of-range position as ArgumentException.
    ''' </summary>
    Public Sub Remove(ByVal ID As Integer)

        If CInt(ID) > (Count - 1) Or CInt(ID) < 0 Then
            Throw New ArgumentException("このIDはpsOfficeVersionsにありません")
        Else
            List.RemoveAt(ID)
        End If

    End Sub

    ''' <summary>
    ''' Scans in list order and returns the first entry whose Key matches, or Nothing; for example,
    ''' FindByKey(3) returns the Office2010 entry at position 2.
    ''' </summary>
    Public Function FindByKey(key As Integer) As psOfficeVersion

        Dim I As Integer

        For I = 0 To List.Count - 1

            If CType(List.Item(I), psOfficeVersion).Key.Equals(key) Then
                Return CType(List.Item(I), psOfficeVersion)
            End If

        Next

        Return Nothing

    End Function

End Class

Public Class psOfficeVersion

    Public Property Key As Integer
    Public Property Value As String

End Class


''' <summary>
''' Keeps one unlock record per subject, and IsUnlocked can let a record expire after
''' AutomaticLockMinites minutes when AutomaticLock is set.
''' </summary>
Public Class psTestUnlocks

    Public Property AutomaticLock As Boolean = True
    Public Property AutomaticLockMinites As Integer = 90

    Public Unlocks As New List(Of psTestUnlock)

    Public Sub Unlock(SubjectID As String)

        ' Only the first record for the subject is used, and unlocking it again restarts its timer
        ' instead of adding a second record.
        Dim Unlock = (From x In Unlocks Where x.SubjectID = SubjectID).FirstOrDefault

        If Unlock Is Nothing Then
            Unlock = New psTestUnlock()
            ' Stored in UTC because IsUnlocked compares it with a server time passed in UTC.
            Unlock.UnlockedTime = DateTime.UtcNow
            Unlock.SubjectID = SubjectID

            Unlocks.Add(Unlock)
        Else
            Unlock.UnlockedTime = DateTime.UtcNow
        End If

    End Sub

    Public Sub Lock(SubjectID As String)
        Dim Unlock = (From x In Unlocks Where x.SubjectID = SubjectID).FirstOrDefault

        If Unlock IsNot Nothing Then
            Unlocks.Remove(Unlock)
        End If

    End Sub

    ''' <summary>
    ''' DateDiff counts whole minute boundaries, so a subject unlocked at 10:00 UTC is still open at
    ''' 11:29 (89 &lt; 90) but closed at 11:30 (90); an expired record stays in Unlocks until Lock
    ''' removes it.
    ''' </summary>
    Public Function IsUnlocked(SubjectID As String, ServerTimeUtc As Date) As Boolean
        Dim Unlock = (From x In Unlocks Where x.SubjectID = SubjectID).FirstOrDefault

        If Unlock IsNot Nothing Then
            If AutomaticLock Then
                If DateDiff(DateInterval.Minute, Unlock.UnlockedTime, ServerTimeUtc) < AutomaticLockMinites Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        Else
            Return False
        End If

    End Function

End Class

Public Class psTestUnlock

    Public Property SubjectID As String
    Public Property UnlockedTime As DateTime

End Class

Public Class psOfficeUnlocks


    Public Unlocks As New List(Of psOfficeUnlock)

    ''' <summary>
    ''' Get-or-create: it never returns Nothing, because a missing subject gets a new record with
    ''' every flag False, which is added to Unlocks before being returned.
    ''' </summary>
    Public Function FindBySubjectID(SubjectID As String) As psOfficeUnlock

        Dim Unlock = (From x In Unlocks Where x.SubjectID = SubjectID).FirstOrDefault

        If Unlock Is Nothing Then
            Dim NewUnlock As New psOfficeUnlock()
            NewUnlock.SubjectID = SubjectID
            Unlocks.Add(NewUnlock)

            Return NewUnlock
        Else
            Return Unlock
        End If
    End Function

End Class

Public Class psOfficeUnlock

    Public Property SubjectID As String

    Public Property OfficeUnlockEnabled As Boolean = False
    Public Property WordUnlock As Boolean = False
    Public Property ExcelUnlock As Boolean = False
    Public Property PowerPointUnlock As Boolean = False

    ''' <summary>
    ''' Checks the flags in Word, Excel, PowerPoint order and ignores OfficeUnlockEnabled; for
    ''' example, Word and PowerPoint set passes "Word" then "PowerPoint".
    ''' </summary>
    Public Function GetOffice区分c() As String()

        ' Starts as a zero-length array, so when no flag is set the caller gets an empty array
        ' rather than Nothing.
        Dim Items(-1) As String

        If WordUnlock = True Then 配列の末尾に値を追加(Of String)(Items, "Word")
        If ExcelUnlock = True Then 配列の末尾に値を追加(Of String)(Items, "Excel")
        If PowerPointUnlock = True Then 配列の末尾に値を追加(Of String)(Items, "PowerPoint")

        Return Items

    End Function
End Class
