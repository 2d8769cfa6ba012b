' Gives every IService operation a client-side method that hands its arguments, unchanged and in
' the same order, to the channel owned by the ClientBase base class, and returns whatever that
' channel returns. Operations come in pairs: a blocking form that yields the result or nothing,
' and an Async form that returns the channel's Task without awaiting it. The class keeps no fields
' of its own. The only state it touches is the base class's channel, whose opening, closing and
' faulted state ClientBase manages. Once that client has faulted, further calls through it fail
' and a new ServiceClient is needed. No argument is checked and no exception is caught, so every
' service fault, timeout or communication error reaches the caller.
Option Strict On
Option Explicit On

Imports System.Threading.Tasks

Namespace psService
    
    Partial Public Class ServiceClient
        Inherits System.ServiceModel.ClientBase(Of IxleTia.psService.IService)
        Implements IxleTia.psService.IService
        
        ''' <summary>
        ''' Returns the channel's Task(Of コースメールメッセージ()) as it is. The array, or any fault from the
        ''' service, is seen only by the code that awaits or waits on this Task, never inside this
        ''' method.
        ''' </summary>
        Public Function GetCourseMailMessagesAsync(ByVal NID As String, ByVal NPWD As String, ByVal CourseID As Integer) As System.Threading.Tasks.Task(Of コースメールメッセージ()) Implements IxleTia.psService.IService.GetCourseMailMessagesAsync
            ' MyBase ties the call to ClientBase's Channel property even if a member named Channel
            ' is declared on ServiceClient itself. Channel is typed as IService, so the call below
            ' is the contract operation of the same name.
            Return MyBase.Channel.GetCourseMailMessagesAsync(NID, NPWD, CourseID)
        End Function
        
        ''' <summary>
        ''' Fetches one コースメールメッセージ for CourseMailMessageID. The result is exactly the value the
        ''' channel hands back, with no conversion or Nothing check here. The caller owns any test
        ''' for a missing result.
        ''' </summary>
        Public Function GetCourseMailMessage(ByVal NID As String, ByVal NPWD As String, ByVal CourseMailMessageID As Integer) As コースメールメッセージ Implements IxleTia.psService.IService.GetCourseMailMessage
            Return MyBase.Channel.GetCourseMailMessage(NID, NPWD, CourseMailMessageID)
        End Function
        
        ''' <summary>
        ''' The request is the same as GetCourseMailMessage's, but this method returns as soon as
        ''' the channel hands back its Task. Await that Task to get the コースメールメッセージ or to see the
        ''' exception.
        ''' </summary>
        Public Function GetCourseMailMessageAsync(ByVal NID As String, ByVal NPWD As String, ByVal CourseMailMessageID As Integer) As System.Threading.Tasks.Task(Of コースメールメッセージ) Implements IxleTia.psService.IService.GetCourseMailMessageAsync
            Return MyBase.Channel.GetCourseMailMessageAsync(NID, NPWD, CourseMailMessageID)
        End Function
        
        ''' <summary>
        ''' This is a Sub, so the service sends back no data. The caller learns of a failed update
        ''' only through an exception raised by the channel.
        ''' </summary>
        Public Sub UpdateCourseMailMessage(ByVal NID As String, ByVal NPWD As String, ByVal CourseMailMessage As コースメールメッセージ) Implements IxleTia.psService.IService.UpdateCourseMailMessage
            ' The whole CourseMailMessage object goes to the channel as given. This method does
            ' not compare it with any earlier state or pick out changed fields.
            MyBase.Channel.UpdateCourseMailMessage(NID, NPWD, CourseMailMessage)
        End Sub
        
        ''' <summary>
        ''' Returns a plain Task with no result. Awaiting it is the only way to know whether the
        ''' update finished or failed.
        ''' </summary>
        Public Function UpdateCourseMailMessageAsync(ByVal NID As String, ByVal NPWD As String, ByVal CourseMailMessage As コースメールメッセージ) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.UpdateCourseMailMessageAsync
            Return MyBase.Channel.UpdateCourseMailMessageAsync(NID, NPWD, CourseMailMessage)
        End Function
        
        ''' <summary>
        ''' Adds a コースメールメッセージ but, unlike Addスケジュール, gives nothing back. This method therefore
        ''' offers no way to see the values the service stored.
        ''' </summary>
        Public Sub AddCourseMailMessage(ByVal NID As String, ByVal NPWD As String, ByVal CourseMailMessage As コースメールメッセージ) Implements IxleTia.psService.IService.AddCourseMailMessage
            MyBase.Channel.AddCourseMailMessage(NID, NPWD, CourseMailMessage)
        End Sub
        
        ''' <summary>
        ''' Task form of AddCourseMailMessage. The Task carries no value, only completion or a
        ''' fault.
        ''' </summary>
        Public Function AddCourseMailMessageAsync(ByVal NID As String, ByVal NPWD As String, ByVal CourseMailMessage As コースメールメッセージ) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.AddCourseMailMessageAsync
            Return MyBase.Channel.AddCourseMailMessageAsync(NID, NPWD, CourseMailMessage)
        End Function
        
        ''' <summary>
        ''' Takes an array of Integer IDs so that several messages are removed in one call. The
        ''' array is handed to the channel untouched, whether it is Nothing, empty or holds repeats,
        ''' and any handling of those cases happens beyond this method.
        ''' </summary>
        Public Sub DeleteCourseMailMessages(ByVal NID As String, ByVal NPWD As String, ByVal CourseMailMessageID() As Integer) Implements IxleTia.psService.IService.DeleteCourseMailMessages
            MyBase.Channel.DeleteCourseMailMessages(NID, NPWD, CourseMailMessageID)
        End Sub
        
        ''' <summary>
        ''' Task form of DeleteCourseMailMessages with the same array argument. The completed Task
        ''' carries no count or list of what was removed.
        ''' </summary>
        Public Function DeleteCourseMailMessagesAsync(ByVal NID As String, ByVal NPWD As String, ByVal CourseMailMessageID() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteCourseMailMessagesAsync
            Return MyBase.Channel.DeleteCourseMailMessagesAsync(NID, NPWD, CourseMailMessageID)
        End Function
        
        ''' <summary>
        ''' The course parameter here is named コースID, unlike the CourseID used by the mail-message
        ''' methods. Both are Integer and both go to the channel in third position after NID and
        ''' NPWD.
        ''' </summary>
        Public Function Getスケジュール(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer) As スケジュール() Implements IxleTia.psService.IService.Getスケジュール
            Return MyBase.Channel.Getスケジュール(NID, NPWD, コースID)
        End Function
        
        ''' <summary>
        ''' Async form of Getスケジュール. The awaited value is the same スケジュール array the blocking form
        ''' would return.
        ''' </summary>
        Public Function GetスケジュールAsync(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer) As System.Threading.Tasks.Task(Of スケジュール()) Implements IxleTia.psService.IService.GetスケジュールAsync
            Return MyBase.Channel.GetスケジュールAsync(NID, NPWD, コースID)
        End Function
        
        ''' <summary>
        ''' Unlike Updateスケジュール and AddCourseMailMessage, this add returns a スケジュール from the
        ''' channel. Callers can keep the object the service sends back rather than reusing the one
        ''' they passed in.
        ''' </summary>
        Public Function Addスケジュール(ByVal NID As String, ByVal NPWD As String, ByVal スケジュール As スケジュール) As スケジュール Implements IxleTia.psService.IService.Addスケジュール
            Return MyBase.Channel.Addスケジュール(NID, NPWD, スケジュール)
        End Function
        
        ''' <summary>
        ''' The Task(Of スケジュール) completes with the value the channel returns for the added item. The
        ''' original スケジュール argument is not updated by this method.
        ''' </summary>
        Public Function AddスケジュールAsync(ByVal NID As String, ByVal NPWD As String, ByVal スケジュール As スケジュール) As System.Threading.Tasks.Task(Of スケジュール) Implements IxleTia.psService.IService.AddスケジュールAsync
            Return MyBase.Channel.AddスケジュールAsync(NID, NPWD, スケジュール)
        End Function
        
        ''' <summary>
        ''' A Sub with no result. To see the stored state after the update, call Getスケジュール or
        ''' GetスケジュールAsync again.
        ''' </summary>
        Public Sub Updateスケジュール(ByVal NID As String, ByVal NPWD As String, ByVal スケジュール As スケジュール) Implements IxleTia.psService.IService.Updateスケジュール
            MyBase.Channel.Updateスケジュール(NID, NPWD, スケジュール)
        End Sub
        
        ''' <summary>
        ''' Task form of Updateスケジュール. The returned Task has no result type, so only completion or a
        ''' fault can be observed.
        ''' </summary>
        Public Function UpdateスケジュールAsync(ByVal NID As String, ByVal NPWD As String, ByVal スケジュール As スケジュール) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.UpdateスケジュールAsync
            Return MyBase.Channel.UpdateスケジュールAsync(NID, NPWD, スケジュール)
        End Function
        
        ''' <summary>
        ''' Despite Range in the name, the argument is an array of individual スケジュールID values, not a
        ''' start and an end. Every listed ID goes to the channel in a single call.
        ''' </summary>
        Public Sub DeleteRangeスケジュール(ByVal NID As String, ByVal NPWD As String, ByVal スケジュールID() As Integer) Implements IxleTia.psService.IService.DeleteRangeスケジュール
            MyBase.Channel.DeleteRangeスケジュール(NID, NPWD, スケジュールID)
        End Sub
        
        ''' <summary>
        ''' Task form of DeleteRangeスケジュール. The same array semantics apply: whatever the array holds
        ''' is passed on as is.
        ''' </summary>
        Public Function DeleteRangeスケジュールAsync(ByVal NID As String, ByVal NPWD As String, ByVal スケジュールID() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteRangeスケジュールAsync
            Return MyBase.Channel.DeleteRangeスケジュールAsync(NID, NPWD, スケジュールID)
        End Function
        
        ''' <summary>
        ''' SchoolID is a String array here, so administrators from several schools are requested at
        ''' once together with StartDate and EndDate. Neither the array nor the order of the two
        ''' dates is checked before the channel call.
        ''' </summary>
        Public Function GetAdministratorsBySchoolID_RegistrationDate(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID() As String, ByVal StartDate As Date, ByVal EndDate As Date) As 管理者() Implements IxleTia.psService.IService.GetAdministratorsBySchoolID_RegistrationDate
            Return MyBase.Channel.GetAdministratorsBySchoolID_RegistrationDate(NID, NPWD, SchoolID, StartDate, EndDate)
        End Function
        
        ''' <summary>
        ''' Task form of the registration-date query. The two Date values go through unchanged,
        ''' including their Kind, which VB does not alter on a plain pass-through.
        ''' </summary>
        Public Function GetAdministratorsBySchoolID_RegistrationDateAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID() As String, ByVal StartDate As Date, ByVal EndDate As Date) As System.Threading.Tasks.Task(Of 管理者()) Implements IxleTia.psService.IService.GetAdministratorsBySchoolID_RegistrationDateAsync
            Return MyBase.Channel.GetAdministratorsBySchoolID_RegistrationDateAsync(NID, NPWD, SchoolID, StartDate, EndDate)
        End Function
        
        ''' <summary>
        ''' Takes only NID and NPWD, so no filter is applied on this side. The length of the
        ''' returned 管理者 array is whatever the service sends.
        ''' </summary>
        Public Function GetAdministrators(ByVal NID As String, ByVal NPWD As String) As 管理者() Implements IxleTia.psService.IService.GetAdministrators
            Return MyBase.Channel.GetAdministrators(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Task form of GetAdministrators. The result is the full array the channel returns, with
        ''' nothing trimmed or paged here.
        ''' </summary>
        Public Function GetAdministratorsAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of 管理者()) Implements IxleTia.psService.IService.GetAdministratorsAsync
            Return MyBase.Channel.GetAdministratorsAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Filters by a single SchoolID string. For several schools in one request, use
        ''' GetAdministratorsBySchoolsID, which takes an array.
        ''' </summary>
        Public Function GetAdministratorsBySchoolID(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As 管理者() Implements IxleTia.psService.IService.GetAdministratorsBySchoolID
            Return MyBase.Channel.GetAdministratorsBySchoolID(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Task form of GetAdministratorsBySchoolID, with the same single-string argument.
        ''' </summary>
        Public Function GetAdministratorsBySchoolIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As System.Threading.Tasks.Task(Of 管理者()) Implements IxleTia.psService.IService.GetAdministratorsBySchoolIDAsync
            Return MyBase.Channel.GetAdministratorsBySchoolIDAsync(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' The plural SchoolsID in the name and the String array parameter mark this as the
        ''' multi-school form. It is a separate IService member with its own name, not an overload
        ''' of GetAdministratorsBySchoolID.
        ''' </summary>
        Public Function GetAdministratorsBySchoolsID(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID() As String) As 管理者() Implements IxleTia.psService.IService.GetAdministratorsBySchoolsID
            Return MyBase.Channel.GetAdministratorsBySchoolsID(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Task form of GetAdministratorsBySchoolsID. The SchoolID array goes to the channel
        ''' without being copied, filtered or de-duplicated here.
        ''' </summary>
        Public Function GetAdministratorsBySchoolsIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID() As String) As System.Threading.Tasks.Task(Of 管理者()) Implements IxleTia.psService.IService.GetAdministratorsBySchoolsIDAsync
            Return MyBase.Channel.GetAdministratorsBySchoolsIDAsync(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Returns one 管理者, the value the channel gives back for AdministratorID. Nothing in
        ''' between converts it or checks it.
        ''' </summary>
        Public Function GetAdministratorByAdminID(ByVal NID As String, ByVal NPWD As String, ByVal AdministratorID As Integer) As 管理者 Implements IxleTia.psService.IService.GetAdministratorByAdminID
            Return MyBase.Channel.GetAdministratorByAdminID(NID, NPWD, AdministratorID)
        End Function
        
        ''' <summary>
        ''' Task(Of 管理者) form of the lookup by AdministratorID.
        ''' </summary>
        Public Function GetAdministratorByAdminIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal AdministratorID As Integer) As System.Threading.Tasks.Task(Of 管理者) Implements IxleTia.psService.IService.GetAdministratorByAdminIDAsync
            Return MyBase.Channel.GetAdministratorByAdminIDAsync(NID, NPWD, AdministratorID)
        End Function
        
        ''' <summary>
        ''' Returns 管理者 items for a CourseID. GetCourseAdministratorsByCourseID takes the same
        ''' Integer but returns コース管理者 items, so pick the method whose element type the caller
        ''' needs.
        ''' </summary>
        Public Function GetAdministratorsByCourseID(ByVal NID As String, ByVal NPWD As String, ByVal CourseID As Integer) As 管理者() Implements IxleTia.psService.IService.GetAdministratorsByCourseID
            Return MyBase.Channel.GetAdministratorsByCourseID(NID, NPWD, CourseID)
        End Function
        
        ''' <summary>
        ''' Task form of GetAdministratorsByCourseID.
        ''' </summary>
        Public Function GetAdministratorsByCourseIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal CourseID As Integer) As System.Threading.Tasks.Task(Of 管理者()) Implements IxleTia.psService.IService.GetAdministratorsByCourseIDAsync
            Return MyBase.Channel.GetAdministratorsByCourseIDAsync(NID, NPWD, CourseID)
        End Function
        
        ''' <summary>
        ''' Needs both SchoolID and LoginID, so the login ID is looked up within one school. Both
        ''' are String, so swapping them still compiles and silently sends the wrong values.
        ''' </summary>
        Public Function GetAdministratorByLoginID(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal LoginID As String) As 管理者 Implements IxleTia.psService.IService.GetAdministratorByLoginID
            Return MyBase.Channel.GetAdministratorByLoginID(NID, NPWD, SchoolID, LoginID)
        End Function
        
        ''' <summary>
        ''' Task form of GetAdministratorByLoginID. The same parameter order applies: SchoolID
        ''' first, then LoginID.
        ''' </summary>
        Public Function GetAdministratorByLoginIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal LoginID As String) As System.Threading.Tasks.Task(Of 管理者) Implements IxleTia.psService.IService.GetAdministratorByLoginIDAsync
            Return MyBase.Channel.GetAdministratorByLoginIDAsync(NID, NPWD, SchoolID, LoginID)
        End Function
        
        ''' <summary>
        ''' Returns コース管理者 items, a different type from 管理者, for one SchoolID string.
        ''' </summary>
        Public Function GetCourseAdministratorsBySchoolID(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As コース管理者() Implements IxleTia.psService.IService.GetCourseAdministratorsBySchoolID
            Return MyBase.Channel.GetCourseAdministratorsBySchoolID(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Task form of GetCourseAdministratorsBySchoolID.
        ''' </summary>
        Public Function GetCourseAdministratorsBySchoolIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As System.Threading.Tasks.Task(Of コース管理者()) Implements IxleTia.psService.IService.GetCourseAdministratorsBySchoolIDAsync
            Return MyBase.Channel.GetCourseAdministratorsBySchoolIDAsync(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Returns コース管理者 items for one CourseID. The element type differs from the 管理者 array of
        ''' GetAdministratorsByCourseID.
        ''' </summary>
        Public Function GetCourseAdministratorsByCourseID(ByVal NID As String, ByVal NPWD As String, ByVal CourseID As Integer) As コース管理者() Implements IxleTia.psService.IService.GetCourseAdministratorsByCourseID
            Return MyBase.Channel.GetCourseAdministratorsByCourseID(NID, NPWD, CourseID)
        End Function
        
        ''' <summary>
        ''' Task form of GetCourseAdministratorsByCourseID.
        ''' </summary>
        Public Function GetCourseAdministratorsByCourseIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal CourseID As Integer) As System.Threading.Tasks.Task(Of コース管理者()) Implements IxleTia.psService.IService.GetCourseAdministratorsByCourseIDAsync
            Return MyBase.Channel.GetCourseAdministratorsByCourseIDAsync(NID, NPWD, CourseID)
        End Function
        
        ''' <summary>
        ''' Takes an AdministratorID and returns an array of コース管理者, so one administrator can map to
        ''' several items.
        ''' </summary>
        Public Function GetCourseAdministratorsByAdminID(ByVal NID As String, ByVal NPWD As String, ByVal AdministratorID As Integer) As コース管理者() Implements IxleTia.psService.IService.GetCourseAdministratorsByAdminID
            Return MyBase.Channel.GetCourseAdministratorsByAdminID(NID, NPWD, AdministratorID)
        End Function
        
        ''' <summary>
        ''' Task form of GetCourseAdministratorsByAdminID.
        ''' </summary>
        Public Function GetCourseAdministratorsByAdminIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal AdministratorID As Integer) As System.Threading.Tasks.Task(Of コース管理者()) Implements IxleTia.psService.IService.GetCourseAdministratorsByAdminIDAsync
            Return MyBase.Channel.GetCourseAdministratorsByAdminIDAsync(NID, NPWD, AdministratorID)
        End Function
        
        ''' <summary>
        ''' Returns Nullable(Of Integer), so the result may hold no value. Test HasValue before
        ''' reading Value, because Value on an empty Nullable throws InvalidOperationException.
        ''' </summary>
        Public Function GetAdminIDByLoginID(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal LoginID As String) As System.Nullable(Of Integer) Implements IxleTia.psService.IService.GetAdminIDByLoginID
            Return MyBase.Channel.GetAdminIDByLoginID(NID, NPWD, SchoolID, LoginID)
        End Function
        
        ''' <summary>
        ''' Even after the Task completes, the awaited Nullable(Of Integer) may be empty. The
        ''' HasValue check is still needed.
        ''' </summary>
        Public Function GetAdminIDByLoginIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal LoginID As String) As System.Threading.Tasks.Task(Of System.Nullable(Of Integer)) Implements IxleTia.psService.IService.GetAdminIDByLoginIDAsync
            Return MyBase.Channel.GetAdminIDByLoginIDAsync(NID, NPWD, SchoolID, LoginID)
        End Function
        
        ''' <summary>
        ''' Returns an Integer for one SchoolID instead of the 管理者 array. Use it when only the
        ''' number is needed.
        ''' </summary>
        Public Function GetCountAdministrators(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As Integer Implements IxleTia.psService.IService.GetCountAdministrators
            Return MyBase.Channel.GetCountAdministrators(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Task(Of Integer) form of GetCountAdministrators.
        ''' </summary>
        Public Function GetCountAdministratorsAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As System.Threading.Tasks.Task(Of Integer) Implements IxleTia.psService.IService.GetCountAdministratorsAsync
            Return MyBase.Channel.GetCountAdministratorsAsync(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Returns only login IDs as a String array for one SchoolID, not whole 管理者 objects.
        ''' </summary>
        Public Function GetAdministratorsLoginIDBySchoolID(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As String() Implements IxleTia.psService.IService.GetAdministratorsLoginIDBySchoolID
            Return MyBase.Channel.GetAdministratorsLoginIDBySchoolID(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Task form of GetAdministratorsLoginIDBySchoolID.
        ''' </summary>
        Public Function GetAdministratorsLoginIDBySchoolIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As System.Threading.Tasks.Task(Of String()) Implements IxleTia.psService.IService.GetAdministratorsLoginIDBySchoolIDAsync
            Return MyBase.Channel.GetAdministratorsLoginIDBySchoolIDAsync(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' The Enc methods take the same parameters and return the same 管理者 types as their plain
        ''' counterparts. The only difference on this side is which IService operation the channel
        ''' calls, so switching between the forms changes no signature.
        ''' </summary>
        Public Function GetAdministratorsEnc(ByVal NID As String, ByVal NPWD As String) As 管理者() Implements IxleTia.psService.IService.GetAdministratorsEnc
            Return MyBase.Channel.GetAdministratorsEnc(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Task form of GetAdministratorsEnc.
        ''' </summary>
        Public Function GetAdministratorsEncAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of 管理者()) Implements IxleTia.psService.IService.GetAdministratorsEncAsync
            Return MyBase.Channel.GetAdministratorsEncAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Enc form of GetAdministratorsBySchoolID, with one SchoolID string.
        ''' </summary>
        Public Function GetAdministratorsBySchoolIDEnc(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As 管理者() Implements IxleTia.psService.IService.GetAdministratorsBySchoolIDEnc
            Return MyBase.Channel.GetAdministratorsBySchoolIDEnc(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Task form of GetAdministratorsBySchoolIDEnc.
        ''' </summary>
        Public Function GetAdministratorsBySchoolIDEncAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As System.Threading.Tasks.Task(Of 管理者()) Implements IxleTia.psService.IService.GetAdministratorsBySchoolIDEncAsync
            Return MyBase.Channel.GetAdministratorsBySchoolIDEncAsync(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Enc form of the multi-school query, with a String array of school IDs.
        ''' </summary>
        Public Function GetAdministratorsBySchoolsIDEnc(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID() As String) As 管理者() Implements IxleTia.psService.IService.GetAdministratorsBySchoolsIDEnc
            Return MyBase.Channel.GetAdministratorsBySchoolsIDEnc(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Task form of GetAdministratorsBySchoolsIDEnc.
        ''' </summary>
        Public Function GetAdministratorsBySchoolsIDEncAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID() As String) As System.Threading.Tasks.Task(Of 管理者()) Implements IxleTia.psService.IService.GetAdministratorsBySchoolsIDEncAsync
            Return MyBase.Channel.GetAdministratorsBySchoolsIDEncAsync(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Enc form of the single lookup by AdministratorID, returning one 管理者.
        ''' </summary>
        Public Function GetAdministratorByAdminIDEnc(ByVal NID As String, ByVal NPWD As String, ByVal AdministratorID As Integer) As 管理者 Implements IxleTia.psService.IService.GetAdministratorByAdminIDEnc
            Return MyBase.Channel.GetAdministratorByAdminIDEnc(NID, NPWD, AdministratorID)
        End Function
        
        ''' <summary>
        ''' Task form of GetAdministratorByAdminIDEnc.
        ''' </summary>
        Public Function GetAdministratorByAdminIDEncAsync(ByVal NID As String, ByVal NPWD As String, ByVal AdministratorID As Integer) As System.Threading.Tasks.Task(Of 管理者) Implements IxleTia.psService.IService.GetAdministratorByAdminIDEncAsync
            Return MyBase.Channel.GetAdministratorByAdminIDEncAsync(NID, NPWD, AdministratorID)
        End Function
        
        ''' <summary>
        ''' Enc form of the CourseID query, returning a 管理者 array.
        ''' </summary>
        Public Function GetAdministratorsByCourseIDEnc(ByVal NID As String, ByVal NPWD As String, ByVal CourseID As Integer) As 管理者() Implements IxleTia.psService.IService.GetAdministratorsByCourseIDEnc
            Return MyBase.Channel.GetAdministratorsByCourseIDEnc(NID, NPWD, CourseID)
        End Function
        
        ''' <summary>
        ''' Task form of GetAdministratorsByCourseIDEnc.
        ''' </summary>
        Public Function GetAdministratorsByCourseIDEncAsync(ByVal NID As String, ByVal NPWD As String, ByVal CourseID As Integer) As System.Threading.Tasks.Task(Of 管理者()) Implements IxleTia.psService.IService.GetAdministratorsByCourseIDEncAsync
            Return MyBase.Channel.GetAdministratorsByCourseIDEncAsync(NID, NPWD, CourseID)
        End Function
        
        ''' <summary>
        ''' Enc form of the SchoolID-plus-LoginID lookup. Keep the two String arguments in that
        ''' order.
        ''' </summary>
        Public Function GetAdministratorByLoginIDEnc(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal LoginID As String) As 管理者 Implements IxleTia.psService.IService.GetAdministratorByLoginIDEnc
            Return MyBase.Channel.GetAdministratorByLoginIDEnc(NID, NPWD, SchoolID, LoginID)
        End Function
        
        ''' <summary>
        ''' Task form of GetAdministratorByLoginIDEnc.
        ''' </summary>
        Public Function GetAdministratorByLoginIDEncAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal LoginID As String) As System.Threading.Tasks.Task(Of 管理者) Implements IxleTia.psService.IService.GetAdministratorByLoginIDEncAsync
            Return MyBase.Channel.GetAdministratorByLoginIDEncAsync(NID, NPWD, SchoolID, LoginID)
        End Function
        
        ''' <summary>
        ''' The Enc2 methods repeat the Enc set with identical signatures. Each is still its own
        ''' IService operation, so a caller chooses between plain, Enc and Enc2 only by method name.
        ''' </summary>
        Public Function GetAdministratorsEnc2(ByVal NID As String, ByVal NPWD As String) As 管理者() Implements IxleTia.psService.IService.GetAdministratorsEnc2
            Return MyBase.Channel.GetAdministratorsEnc2(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Task form of GetAdministratorsEnc2.
        ''' </summary>
        Public Function GetAdministratorsEnc2Async(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of 管理者()) Implements IxleTia.psService.IService.GetAdministratorsEnc2Async
            Return MyBase.Channel.GetAdministratorsEnc2Async(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Enc2 form of the single-school query.
        ''' </summary>
        Public Function GetAdministratorsBySchoolIDEnc2(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As 管理者() Implements IxleTia.psService.IService.GetAdministratorsBySchoolIDEnc2
            Return MyBase.Channel.GetAdministratorsBySchoolIDEnc2(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Task form of GetAdministratorsBySchoolIDEnc2.
        ''' </summary>
        Public Function GetAdministratorsBySchoolIDEnc2Async(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As System.Threading.Tasks.Task(Of 管理者()) Implements IxleTia.psService.IService.GetAdministratorsBySchoolIDEnc2Async
            Return MyBase.Channel.GetAdministratorsBySchoolIDEnc2Async(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Enc2 form of the multi-school query, with a String array argument.
        ''' </summary>
        Public Function GetAdministratorsBySchoolsIDEnc2(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID() As String) As 管理者() Implements IxleTia.psService.IService.GetAdministratorsBySchoolsIDEnc2
            Return MyBase.Channel.GetAdministratorsBySchoolsIDEnc2(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Task form of GetAdministratorsBySchoolsIDEnc2.
        ''' </summary>
        Public Function GetAdministratorsBySchoolsIDEnc2Async(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID() As String) As System.Threading.Tasks.Task(Of 管理者()) Implements IxleTia.psService.IService.GetAdministratorsBySchoolsIDEnc2Async
            Return MyBase.Channel.GetAdministratorsBySchoolsIDEnc2Async(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Enc2 form of the lookup by AdministratorID.
        ''' </summary>
        Public Function GetAdministratorByAdminIDEnc2(ByVal NID As String, ByVal NPWD As String, ByVal AdministratorID As Integer) As 管理者 Implements IxleTia.psService.IService.GetAdministratorByAdminIDEnc2
            Return MyBase.Channel.GetAdministratorByAdminIDEnc2(NID, NPWD, AdministratorID)
        End Function
        
        ''' <summary>
        ''' Task form of GetAdministratorByAdminIDEnc2.
        ''' </summary>
        Public Function GetAdministratorByAdminIDEnc2Async(ByVal NID As String, ByVal NPWD As String, ByVal AdministratorID As Integer) As System.Threading.Tasks.Task(Of 管理者) Implements IxleTia.psService.IService.GetAdministratorByAdminIDEnc2Async
            Return MyBase.Channel.GetAdministratorByAdminIDEnc2Async(NID, NPWD, AdministratorID)
        End Function
        
        ''' <summary>
        ''' Enc2 form of the CourseID query.
        ''' </summary>
        Public Function GetAdministratorsByCourseIDEnc2(ByVal NID As String, ByVal NPWD As String, ByVal CourseID As Integer) As 管理者() Implements IxleTia.psService.IService.GetAdministratorsByCourseIDEnc2
            Return MyBase.Channel.GetAdministratorsByCourseIDEnc2(NID, NPWD, CourseID)
        End Function
        
        ''' <summary>
        ''' Task form of GetAdministratorsByCourseIDEnc2.
        ''' </summary>
        Public Function GetAdministratorsByCourseIDEnc2Async(ByVal NID As String, ByVal NPWD As String, ByVal CourseID As Integer) As System.Threading.Tasks.Task(Of 管理者()) Implements IxleTia.psService.IService.GetAdministratorsByCourseIDEnc2Async
            Return MyBase.Channel.GetAdministratorsByCourseIDEnc2Async(NID, NPWD, CourseID)
        End Function
        
        ''' <summary>
        ''' Enc2 form of the lookup by SchoolID and LoginID, in that order.
        ''' </summary>
        Public Function GetAdministratorByLoginIDEnc2(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal LoginID As String) As 管理者 Implements IxleTia.psService.IService.GetAdministratorByLoginIDEnc2
            Return MyBase.Channel.GetAdministratorByLoginIDEnc2(NID, NPWD, SchoolID, LoginID)
        End Function
        
        ''' <summary>
        ''' Task form of GetAdministratorByLoginIDEnc2, and the last of the administrator read
        ''' methods in this file.
        ''' </summary>
        Public Function GetAdministratorByLoginIDEnc2Async(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal LoginID As String) As System.Threading.Tasks.Task(Of 管理者) Implements IxleTia.psService.IService.GetAdministratorByLoginIDEnc2Async
            Return MyBase.Channel.GetAdministratorByLoginIDEnc2Async(NID, NPWD, SchoolID, LoginID)
        End Function
        
        ''' <summary>
        ''' Sends one 管理者 for update and returns nothing. For several at once, UpdateAdministrators
        ''' takes an array in a single call.
        ''' </summary>
        Public Sub UpdateAdministrator(ByVal NID As String, ByVal NPWD As String, ByVal Administrator As 管理者) Implements IxleTia.psService.IService.UpdateAdministrator
            MyBase.Channel.UpdateAdministrator(NID, NPWD, Administrator)
        End Sub
        
        ''' <summary>
        ''' Task form of UpdateAdministrator, with no result value.
        ''' </summary>
        Public Function UpdateAdministratorAsync(ByVal NID As String, ByVal NPWD As String, ByVal Administrator As 管理者) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.UpdateAdministratorAsync
            Return MyBase.Channel.UpdateAdministratorAsync(NID, NPWD, Administrator)
        End Function
        
        ''' <summary>
        ''' Batch form of UpdateAdministrator. The whole 管理者 array goes in one channel call, so one
        ''' failure surfaces as one exception for the batch rather than per item.
        ''' </summary>
        Public Sub UpdateAdministrators(ByVal NID As String, ByVal NPWD As String, ByVal Administrators() As 管理者) Implements IxleTia.psService.IService.UpdateAdministrators
            MyBase.Channel.UpdateAdministrators(NID, NPWD, Administrators)
        End Sub
        
        ''' <summary>
        ''' Task form of UpdateAdministrators.
        ''' </summary>
        Public Function UpdateAdministratorsAsync(ByVal NID As String, ByVal NPWD As String, ByVal Administrators() As 管理者) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.UpdateAdministratorsAsync
            Return MyBase.Channel.UpdateAdministratorsAsync(NID, NPWD, Administrators)
        End Function
        
        ''' <summary>
        ''' Adds one 管理者 and returns nothing. AddAdministratorReturn is the form that hands back a
        ''' 管理者.
        ''' </summary>
        Public Sub AddAdministrator(ByVal NID As String, ByVal NPWD As String, ByVal Administrator As 管理者) Implements IxleTia.psService.IService.AddAdministrator
            MyBase.Channel.AddAdministrator(NID, NPWD, Administrator)
        End Sub
        
        ''' <summary>
        ''' Task form of AddAdministrator, completing without a value.
        ''' </summary>
        Public Function AddAdministratorAsync(ByVal NID As String, ByVal NPWD As String, ByVal Administrator As 管理者) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.AddAdministratorAsync
            Return MyBase.Channel.AddAdministratorAsync(NID, NPWD, Administrator)
        End Function
        
        ''' <summary>
        ''' Same input as AddAdministrator, but returns the 管理者 the channel sends back. Use it when
        ''' the caller needs the service's result rather than its own argument.
        ''' </summary>
        Public Function AddAdministratorReturn(ByVal NID As String, ByVal NPWD As String, ByVal Administrator As 管理者) As 管理者 Implements IxleTia.psService.IService.AddAdministratorReturn
            Return MyBase.Channel.AddAdministratorReturn(NID, NPWD, Administrator)
        End Function
        
        ''' <summary>
        ''' Task(Of 管理者) form of AddAdministratorReturn.
        ''' </summary>
        Public Function AddAdministratorReturnAsync(ByVal NID As String, ByVal NPWD As String, ByVal Administrator As 管理者) As System.Threading.Tasks.Task(Of 管理者) Implements IxleTia.psService.IService.AddAdministratorReturnAsync
            Return MyBase.Channel.AddAdministratorReturnAsync(NID, NPWD, Administrator)
        End Function
        
        ''' <summary>
        ''' Adds a 管理者 array in one call with no result. AddAdministratorsReturn gives back an array
        ''' instead.
        ''' </summary>
        Public Sub AddAdministrators(ByVal NID As String, ByVal NPWD As String, ByVal Administrators() As 管理者) Implements IxleTia.psService.IService.AddAdministrators
            MyBase.Channel.AddAdministrators(NID, NPWD, Administrators)
        End Sub
        
        ''' <summary>
        ''' Task form of AddAdministrators.
        ''' </summary>
        Public Function AddAdministratorsAsync(ByVal NID As String, ByVal NPWD As String, ByVal Administrators() As 管理者) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.AddAdministratorsAsync
            Return MyBase.Channel.AddAdministratorsAsync(NID, NPWD, Administrators)
        End Function
        
        ''' <summary>
        ''' Batch add that returns a 管理者 array from the channel. This method does not pair returned
        ''' items with input items.
        ''' </summary>
        Public Function AddAdministratorsReturn(ByVal NID As String, ByVal NPWD As String, ByVal Administrators() As 管理者) As 管理者() Implements IxleTia.psService.IService.AddAdministratorsReturn
            Return MyBase.Channel.AddAdministratorsReturn(NID, NPWD, Administrators)
        End Function
        
        ''' <summary>
        ''' Task(Of 管理者()) form of AddAdministratorsReturn.
        ''' </summary>
        Public Function AddAdministratorsReturnAsync(ByVal NID As String, ByVal NPWD As String, ByVal Administrators() As 管理者) As System.Threading.Tasks.Task(Of 管理者()) Implements IxleTia.psService.IService.AddAdministratorsReturnAsync
            Return MyBase.Channel.AddAdministratorsReturnAsync(NID, NPWD, Administrators)
        End Function
        
        ''' <summary>
        ''' Deletes by an Integer array of AdministratorID values in one call. The array goes to the
        ''' channel unchanged.
        ''' </summary>
        Public Sub DeleteAdministrators(ByVal NID As String, ByVal NPWD As String, ByVal AdministratorID() As Integer) Implements IxleTia.psService.IService.DeleteAdministrators
            MyBase.Channel.DeleteAdministrators(NID, NPWD, AdministratorID)
        End Sub
        
        ''' <summary>
        ''' Task form of DeleteAdministrators. The Task carries no count.
        ''' </summary>
        Public Function DeleteAdministratorsAsync(ByVal NID As String, ByVal NPWD As String, ByVal AdministratorID() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteAdministratorsAsync
            Return MyBase.Channel.DeleteAdministratorsAsync(NID, NPWD, AdministratorID)
        End Function
        
        ''' <summary>
        ''' Adds one コース管理者 with no result. The Return variant below hands one back.
        ''' </summary>
        Public Sub AddCourseAdministrator(ByVal NID As String, ByVal NPWD As String, ByVal CourseAdministrator As コース管理者) Implements IxleTia.psService.IService.AddCourseAdministrator
            MyBase.Channel.AddCourseAdministrator(NID, NPWD, CourseAdministrator)
        End Sub
        
        ''' <summary>
        ''' Task form of AddCourseAdministrator.
        ''' </summary>
        Public Function AddCourseAdministratorAsync(ByVal NID As String, ByVal NPWD As String, ByVal CourseAdministrator As コース管理者) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.AddCourseAdministratorAsync
            Return MyBase.Channel.AddCourseAdministratorAsync(NID, NPWD, CourseAdministrator)
        End Function
        
        ''' <summary>
        ''' Adds a コース管理者 array in a single channel call, returning nothing.
        ''' </summary>
        Public Sub AddCourseAdministrators(ByVal NID As String, ByVal NPWD As String, ByVal CourseAdministrators() As コース管理者) Implements IxleTia.psService.IService.AddCourseAdministrators
            MyBase.Channel.AddCourseAdministrators(NID, NPWD, CourseAdministrators)
        End Sub
        
        ''' <summary>
        ''' Task form of AddCourseAdministrators.
        ''' </summary>
        Public Function AddCourseAdministratorsAsync(ByVal NID As String, ByVal NPWD As String, ByVal CourseAdministrators() As コース管理者) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.AddCourseAdministratorsAsync
            Return MyBase.Channel.AddCourseAdministratorsAsync(NID, NPWD, CourseAdministrators)
        End Function
        
        ''' <summary>
        ''' Returns the コース管理者 the channel sends back after adding the one given.
        ''' </summary>
        Public Function AddCourseAdministratorReturn(ByVal NID As String, ByVal NPWD As String, ByVal CourseAdministrator As コース管理者) As コース管理者 Implements IxleTia.psService.IService.AddCourseAdministratorReturn
            Return MyBase.Channel.AddCourseAdministratorReturn(NID, NPWD, CourseAdministrator)
        End Function
        
        ''' <summary>
        ''' Task(Of コース管理者) form of AddCourseAdministratorReturn.
        ''' </summary>
        Public Function AddCourseAdministratorReturnAsync(ByVal NID As String, ByVal NPWD As String, ByVal CourseAdministrator As コース管理者) As System.Threading.Tasks.Task(Of コース管理者) Implements IxleTia.psService.IService.AddCourseAdministratorReturnAsync
            Return MyBase.Channel.AddCourseAdministratorReturnAsync(NID, NPWD, CourseAdministrator)
        End Function
        
        ''' <summary>
        ''' Batch add that returns a コース管理者 array from the channel.
        ''' </summary>
        Public Function AddCourseAdministratorsReturn(ByVal NID As String, ByVal NPWD As String, ByVal CourseAdministrators() As コース管理者) As コース管理者() Implements IxleTia.psService.IService.AddCourseAdministratorsReturn
            Return MyBase.Channel.AddCourseAdministratorsReturn(NID, NPWD, CourseAdministrators)
        End Function
        
        ''' <summary>
        ''' Task form of AddCourseAdministratorsReturn.
        ''' </summary>
        Public Function AddCourseAdministratorsReturnAsync(ByVal NID As String, ByVal NPWD As String, ByVal CourseAdministrators() As コース管理者) As System.Threading.Tasks.Task(Of コース管理者()) Implements IxleTia.psService.IService.AddCourseAdministratorsReturnAsync
            Return MyBase.Channel.AddCourseAdministratorsReturnAsync(NID, NPWD, CourseAdministrators)
        End Function
        
        ''' <summary>
        ''' Deletes by CourseAdministratorID values, which are passed as an Integer array. These are
        ''' not AdministratorID values, so they should not be swapped with DeleteAdministrators.
        ''' </summary>
        Public Sub DeleteCourseAdministrators(ByVal NID As String, ByVal NPWD As String, ByVal CourseAdministratorID() As Integer) Implements IxleTia.psService.IService.DeleteCourseAdministrators
            MyBase.Channel.DeleteCourseAdministrators(NID, NPWD, CourseAdministratorID)
        End Sub
        
        ''' <summary>
        ''' Task form of DeleteCourseAdministrators.
        ''' </summary>
        Public Function DeleteCourseAdministratorsAsync(ByVal NID As String, ByVal NPWD As String, ByVal CourseAdministratorID() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteCourseAdministratorsAsync
            Return MyBase.Channel.DeleteCourseAdministratorsAsync(NID, NPWD, CourseAdministratorID)
        End Function
        
        ''' <summary>
        ''' The user counterpart of the administrators query by registration date: a String array of
        ''' SchoolID plus StartDate and EndDate, returning 利用者 items. Nothing is checked on this
        ''' side.
        ''' </summary>
        Public Function GetUsersBySchoolID_RegistrationDate(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID() As String, ByVal StartDate As Date, ByVal EndDate As Date) As 利用者() Implements IxleTia.psService.IService.GetUsersBySchoolID_RegistrationDate
            Return MyBase.Channel.GetUsersBySchoolID_RegistrationDate(NID, NPWD, SchoolID, StartDate, EndDate)
        End Function
        
        ''' <summary>
        ''' Task form of GetUsersBySchoolID_RegistrationDate.
        ''' </summary>
        Public Function GetUsersBySchoolID_RegistrationDateAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID() As String, ByVal StartDate As Date, ByVal EndDate As Date) As System.Threading.Tasks.Task(Of 利用者()) Implements IxleTia.psService.IService.GetUsersBySchoolID_RegistrationDateAsync
            Return MyBase.Channel.GetUsersBySchoolID_RegistrationDateAsync(NID, NPWD, SchoolID, StartDate, EndDate)
        End Function
        
        ''' <summary>
        ''' Takes only NID and NPWD and returns the 利用者 array the channel sends, with no filtering
        ''' here.
        ''' </summary>
        Public Function GetUsers(ByVal NID As String, ByVal NPWD As String) As 利用者() Implements IxleTia.psService.IService.GetUsers
            Return MyBase.Channel.GetUsers(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Task form of GetUsers.
        ''' </summary>
        Public Function GetUsersAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of 利用者()) Implements IxleTia.psService.IService.GetUsersAsync
            Return MyBase.Channel.GetUsersAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Takes an array of UserID values and returns an array. This method does not promise that
        ''' results come in the same order or count as the IDs.
        ''' </summary>
        Public Function GetUsersByUserID(ByVal NID As String, ByVal NPWD As String, ByVal UserID() As Integer) As 利用者() Implements IxleTia.psService.IService.GetUsersByUserID
            Return MyBase.Channel.GetUsersByUserID(NID, NPWD, UserID)
        End Function
        
        ''' <summary>
        ''' Task form of GetUsersByUserID.
        ''' </summary>
        Public Function GetUsersByUserIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal UserID() As Integer) As System.Threading.Tasks.Task(Of 利用者()) Implements IxleTia.psService.IService.GetUsersByUserIDAsync
            Return MyBase.Channel.GetUsersByUserIDAsync(NID, NPWD, UserID)
        End Function
        
        ''' <summary>
        ''' The UserCondition object is passed to the channel unchanged. This method reads none of
        ''' its members, so what filters apply is decided past this call.
        ''' </summary>
        Public Function GetUsersByCondition(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal Condition As UserCondition) As 利用者() Implements IxleTia.psService.IService.GetUsersByCondition
            Return MyBase.Channel.GetUsersByCondition(NID, NPWD, SchoolID, Condition)
        End Function
        
        ''' <summary>
        ''' Task form of GetUsersByCondition.
        ''' </summary>
        Public Function GetUsersByConditionAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal Condition As UserCondition) As System.Threading.Tasks.Task(Of 利用者()) Implements IxleTia.psService.IService.GetUsersByConditionAsync
            Return MyBase.Channel.GetUsersByConditionAsync(NID, NPWD, SchoolID, Condition)
        End Function
        
        ''' <summary>
        ''' Takes UserCondition2, a different type from UserCondition, so the two condition objects
        ''' are not interchangeable between GetUsersByCondition and this method.
        ''' </summary>
        Public Function GetUsersByCondition2(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal Condition As UserCondition2) As 利用者() Implements IxleTia.psService.IService.GetUsersByCondition2
            Return MyBase.Channel.GetUsersByCondition2(NID, NPWD, SchoolID, Condition)
        End Function
        
        ''' <summary>
        ''' Task form of GetUsersByCondition2.
        ''' </summary>
        Public Function GetUsersByCondition2Async(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal Condition As UserCondition2) As System.Threading.Tasks.Task(Of 利用者()) Implements IxleTia.psService.IService.GetUsersByCondition2Async
            Return MyBase.Channel.GetUsersByCondition2Async(NID, NPWD, SchoolID, Condition)
        End Function
        
        ''' <summary>
        ''' Five arguments in a fixed order: SchoolID, then CourseID, then Condition. CourseID is an
        ''' Integer, so it cannot be mixed up with the String SchoolID at compile time.
        ''' </summary>
        Public Function GetUsersByConditionIsNotBelongToTheCourse(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal CourseID As Integer, ByVal Condition As UserCondition) As 利用者() Implements IxleTia.psService.IService.GetUsersByConditionIsNotBelongToTheCourse
            Return MyBase.Channel.GetUsersByConditionIsNotBelongToTheCourse(NID, NPWD, SchoolID, CourseID, Condition)
        End Function
        
        ''' <summary>
        ''' Task form of GetUsersByConditionIsNotBelongToTheCourse.
        ''' </summary>
        Public Function GetUsersByConditionIsNotBelongToTheCourseAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal CourseID As Integer, ByVal Condition As UserCondition) As System.Threading.Tasks.Task(Of 利用者()) Implements IxleTia.psService.IService.GetUsersByConditionIsNotBelongToTheCourseAsync
            Return MyBase.Channel.GetUsersByConditionIsNotBelongToTheCourseAsync(NID, NPWD, SchoolID, CourseID, Condition)
        End Function
        
        ''' <summary>
        ''' Returns 利用者 items for one CourseID. For several courses in one call, GetUsersByCourseIDc
        ''' takes an array.
        ''' </summary>
        Public Function GetUsersByCourseID(ByVal NID As String, ByVal NPWD As String, ByVal CourseID As Integer) As 利用者() Implements IxleTia.psService.IService.GetUsersByCourseID
            Return MyBase.Channel.GetUsersByCourseID(NID, NPWD, CourseID)
        End Function
        
        ''' <summary>
        ''' Task form of GetUsersByCourseID.
        ''' </summary>
        Public Function GetUsersByCourseIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal CourseID As Integer) As System.Threading.Tasks.Task(Of 利用者()) Implements IxleTia.psService.IService.GetUsersByCourseIDAsync
            Return MyBase.Channel.GetUsersByCourseIDAsync(NID, NPWD, CourseID)
        End Function
        
        ''' <summary>
        ''' Array form of the course query. CourseIDc is an Integer array sent in one call, and the
        ''' result is one flat 利用者 array.
        ''' </summary>
        Public Function GetUsersByCourseIDc(ByVal NID As String, ByVal NPWD As String, ByVal CourseIDc() As Integer) As 利用者() Implements IxleTia.psService.IService.GetUsersByCourseIDc
            Return MyBase.Channel.GetUsersByCourseIDc(NID, NPWD, CourseIDc)
        End Function
        
        ''' <summary>
        ''' Task form of GetUsersByCourseIDc.
        ''' </summary>
        Public Function GetUsersByCourseIDcAsync(ByVal NID As String, ByVal NPWD As String, ByVal CourseIDc() As Integer) As System.Threading.Tasks.Task(Of 利用者()) Implements IxleTia.psService.IService.GetUsersByCourseIDcAsync
            Return MyBase.Channel.GetUsersByCourseIDcAsync(NID, NPWD, CourseIDc)
        End Function
        
        ''' <summary>
        ''' Returns one 利用者 for a UserID, exactly as the channel returns it.
        ''' </summary>
        Public Function GetUserByUserID(ByVal NID As String, ByVal NPWD As String, ByVal UserID As Integer) As 利用者 Implements IxleTia.psService.IService.GetUserByUserID
            Return MyBase.Channel.GetUserByUserID(NID, NPWD, UserID)
        End Function
        
        ''' <summary>
        ''' Task(Of 利用者) form of GetUserByUserID.
        ''' </summary>
        Public Function GetUserByUserIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal UserID As Integer) As System.Threading.Tasks.Task(Of 利用者) Implements IxleTia.psService.IService.GetUserByUserIDAsync
            Return MyBase.Channel.GetUserByUserIDAsync(NID, NPWD, UserID)
        End Function
        
        ''' <summary>
        ''' Returns 利用者 items for one SchoolID string.
        ''' </summary>
        Public Function GetUsersBySchoolID(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As 利用者() Implements IxleTia.psService.IService.GetUsersBySchoolID
            Return MyBase.Channel.GetUsersBySchoolID(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Task form of GetUsersBySchoolID.
        ''' </summary>
        Public Function GetUsersBySchoolIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As System.Threading.Tasks.Task(Of 利用者()) Implements IxleTia.psService.IService.GetUsersBySchoolIDAsync
            Return MyBase.Channel.GetUsersBySchoolIDAsync(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Multi-school form of GetUsersBySchoolID. Its array parameter is named SchoolsID, while
        ''' the administrator methods name theirs SchoolID.
        ''' </summary>
        Public Function GetUsersBySchoolsID(ByVal NID As String, ByVal NPWD As String, ByVal SchoolsID() As String) As 利用者() Implements IxleTia.psService.IService.GetUsersBySchoolsID
            Return MyBase.Channel.GetUsersBySchoolsID(NID, NPWD, SchoolsID)
        End Function
        
        ''' <summary>
        ''' Task form of GetUsersBySchoolsID.
        ''' </summary>
        Public Function GetUsersBySchoolsIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolsID() As String) As System.Threading.Tasks.Task(Of 利用者()) Implements IxleTia.psService.IService.GetUsersBySchoolsIDAsync
            Return MyBase.Channel.GetUsersBySchoolsIDAsync(NID, NPWD, SchoolsID)
        End Function
        
        ''' <summary>
        ''' One SchoolID with an array of UserLoginID values, so many login IDs within a single
        ''' school are looked up in one call.
        ''' </summary>
        Public Function GetUsersByLoginID(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal UserLoginID() As String) As 利用者() Implements IxleTia.psService.IService.GetUsersByLoginID
            Return MyBase.Channel.GetUsersByLoginID(NID, NPWD, SchoolID, UserLoginID)
        End Function
        
        ''' <summary>
        ''' Task form of GetUsersByLoginID.
        ''' </summary>
        Public Function GetUsersByLoginIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal UserLoginID() As String) As System.Threading.Tasks.Task(Of 利用者()) Implements IxleTia.psService.IService.GetUsersByLoginIDAsync
            Return MyBase.Channel.GetUsersByLoginIDAsync(NID, NPWD, SchoolID, UserLoginID)
        End Function
        
        ''' <summary>
        ''' Returns Nullable(Of Integer). As with GetAdminIDByLoginID, an empty result must be
        ''' detected with HasValue before Value is read.
        ''' </summary>
        Public Function GetUserIDByLoginID(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal UserLoginID As String) As System.Nullable(Of Integer) Implements IxleTia.psService.IService.GetUserIDByLoginID
            Return MyBase.Channel.GetUserIDByLoginID(NID, NPWD, SchoolID, UserLoginID)
        End Function
        
        ''' <summary>
        ''' Task form of GetUserIDByLoginID. The awaited Nullable can still be empty.
        ''' </summary>
        Public Function GetUserIDByLoginIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal UserLoginID As String) As System.Threading.Tasks.Task(Of System.Nullable(Of Integer)) Implements IxleTia.psService.IService.GetUserIDByLoginIDAsync
            Return MyBase.Channel.GetUserIDByLoginIDAsync(NID, NPWD, SchoolID, UserLoginID)
        End Function
        
        ''' <summary>
        ''' Returns only the login IDs for one SchoolID as a String array.
        ''' </summary>
        Public Function GetUserLoginIDBySchoolID(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As String() Implements IxleTia.psService.IService.GetUserLoginIDBySchoolID
            Return MyBase.Channel.GetUserLoginIDBySchoolID(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Task form of GetUserLoginIDBySchoolID.
        ''' </summary>
        Public Function GetUserLoginIDBySchoolIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As System.Threading.Tasks.Task(Of String()) Implements IxleTia.psService.IService.GetUserLoginIDBySchoolIDAsync
            Return MyBase.Channel.GetUserLoginIDBySchoolIDAsync(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Returns a Dictionary(Of Integer, String) for one SchoolID, so each Integer key appears
        ''' at most once. Reading a key that is not present with the indexer throws
        ''' KeyNotFoundException, while TryGetValue returns False instead.
        ''' </summary>
        Public Function GetUserIDAndLoginIDBySchoolID(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As System.Collections.Generic.Dictionary(Of Integer, String) Implements IxleTia.psService.IService.GetUserIDAndLoginIDBySchoolID
            Return MyBase.Channel.GetUserIDAndLoginIDBySchoolID(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Task form of GetUserIDAndLoginIDBySchoolID, resolving to the same Dictionary type.
        ''' </summary>
        Public Function GetUserIDAndLoginIDBySchoolIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of Integer, String)) Implements IxleTia.psService.IService.GetUserIDAndLoginIDBySchoolIDAsync
            Return MyBase.Channel.GetUserIDAndLoginIDBySchoolIDAsync(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Uses the same SchoolID and UserCondition arguments as GetUsersByCondition, so one
        ''' condition object can be sent to both. This method returns an Integer rather than 利用者
        ''' items.
        ''' </summary>
        Public Function GetCountUsers(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal Condition As UserCondition) As Integer Implements IxleTia.psService.IService.GetCountUsers
            Return MyBase.Channel.GetCountUsers(NID, NPWD, SchoolID, Condition)
        End Function
        
        ''' <summary>
        ''' Task(Of Integer) form of GetCountUsers.
        ''' </summary>
        Public Function GetCountUsersAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal Condition As UserCondition) As System.Threading.Tasks.Task(Of Integer) Implements IxleTia.psService.IService.GetCountUsersAsync
            Return MyBase.Channel.GetCountUsersAsync(NID, NPWD, SchoolID, Condition)
        End Function
        
        ''' <summary>
        ''' Count counterpart of GetUsersByCondition2, taking the same UserCondition2 type.
        ''' </summary>
        Public Function GetCountUsers2(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal Condition As UserCondition2) As Integer Implements IxleTia.psService.IService.GetCountUsers2
            Return MyBase.Channel.GetCountUsers2(NID, NPWD, SchoolID, Condition)
        End Function
        
        ''' <summary>
        ''' Task form of GetCountUsers2.
        ''' </summary>
        Public Function GetCountUsers2Async(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal Condition As UserCondition2) As System.Threading.Tasks.Task(Of Integer) Implements IxleTia.psService.IService.GetCountUsers2Async
            Return MyBase.Channel.GetCountUsers2Async(NID, NPWD, SchoolID, Condition)
        End Function
        
        ''' <summary>
        ''' Takes a CourseIDc array and returns a Dictionary(Of Integer, Integer). For example, if
        ''' the result has no key 5, then dict(5) throws, while TryGetValue(5, n) returns False and
        ''' leaves n at 0.
        ''' </summary>
        Public Function GetCountUsersDyCourseIDc(ByVal NID As String, ByVal NPWD As String, ByVal CourseIDc() As Integer) As System.Collections.Generic.Dictionary(Of Integer, Integer) Implements IxleTia.psService.IService.GetCountUsersDyCourseIDc
            Return MyBase.Channel.GetCountUsersDyCourseIDc(NID, NPWD, CourseIDc)
        End Function
        
        ''' <summary>
        ''' Task form of GetCountUsersDyCourseIDc. The awaited Dictionary follows the same lookup
        ''' rules.
        ''' </summary>
        Public Function GetCountUsersDyCourseIDcAsync(ByVal NID As String, ByVal NPWD As String, ByVal CourseIDc() As Integer) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of Integer, Integer)) Implements IxleTia.psService.IService.GetCountUsersDyCourseIDcAsync
            Return MyBase.Channel.GetCountUsersDyCourseIDcAsync(NID, NPWD, CourseIDc)
        End Function
        
        ''' <summary>
        ''' Count counterpart of GetUsersByConditionIsNotBelongToTheCourse, with the same SchoolID,
        ''' CourseID and UserCondition order.
        ''' </summary>
        Public Function GetCountUsersIsNotBelongToTheCourse(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal CourseID As Integer, ByVal Condition As UserCondition) As Integer Implements IxleTia.psService.IService.GetCountUsersIsNotBelongToTheCourse
            Return MyBase.Channel.GetCountUsersIsNotBelongToTheCourse(NID, NPWD, SchoolID, CourseID, Condition)
        End Function
        
        ''' <summary>
        ''' Task form of GetCountUsersIsNotBelongToTheCourse.
        ''' </summary>
        Public Function GetCountUsersIsNotBelongToTheCourseAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal CourseID As Integer, ByVal Condition As UserCondition) As System.Threading.Tasks.Task(Of Integer) Implements IxleTia.psService.IService.GetCountUsersIsNotBelongToTheCourseAsync
            Return MyBase.Channel.GetCountUsersIsNotBelongToTheCourseAsync(NID, NPWD, SchoolID, CourseID, Condition)
        End Function
        
        ''' <summary>
        ''' Sends a String array of login IDs along with SchoolID and CourseID, and returns a String
        ''' array. Apart from that type, this method promises nothing about how the returned array
        ''' relates to UserLoginIDc.
        ''' </summary>
        Public Function GetUserLoginIDcIsNotBelongToCourse(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal CourseID As Integer, ByVal UserLoginIDc() As String) As String() Implements IxleTia.psService.IService.GetUserLoginIDcIsNotBelongToCourse
            Return MyBase.Channel.GetUserLoginIDcIsNotBelongToCourse(NID, NPWD, SchoolID, CourseID, UserLoginIDc)
        End Function
        
        ''' <summary>
        ''' Task form of GetUserLoginIDcIsNotBelongToCourse.
        ''' </summary>
        Public Function GetUserLoginIDcIsNotBelongToCourseAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal CourseID As Integer, ByVal UserLoginIDc() As String) As System.Threading.Tasks.Task(Of String()) Implements IxleTia.psService.IService.GetUserLoginIDcIsNotBelongToCourseAsync
            Return MyBase.Channel.GetUserLoginIDcIsNotBelongToCourseAsync(NID, NPWD, SchoolID, CourseID, UserLoginIDc)
        End Function
        
        ''' <summary>
        ''' Returns a String array for one SchoolID, exactly as the channel returns it, with no
        ''' sorting or de-duplication here.
        ''' </summary>
        Public Function GetUserDepartments(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As String() Implements IxleTia.psService.IService.GetUserDepartments
            Return MyBase.Channel.GetUserDepartments(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Task form of GetUserDepartments.
        ''' </summary>
        Public Function GetUserDepartmentsAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As System.Threading.Tasks.Task(Of String()) Implements IxleTia.psService.IService.GetUserDepartmentsAsync
            Return MyBase.Channel.GetUserDepartmentsAsync(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' The user Enc methods mirror their plain counterparts' parameters and 利用者 return types.
        ''' Only the IService operation invoked differs.
        ''' </summary>
        Public Function GetUsersEnc(ByVal NID As String, ByVal NPWD As String) As 利用者() Implements IxleTia.psService.IService.GetUsersEnc
            Return MyBase.Channel.GetUsersEnc(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Task form of GetUsersEnc.
        ''' </summary>
        Public Function GetUsersEncAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of 利用者()) Implements IxleTia.psService.IService.GetUsersEncAsync
            Return MyBase.Channel.GetUsersEncAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Enc form of the lookup by a UserID array.
        ''' </summary>
        Public Function GetUsersByUserIDEnc(ByVal NID As String, ByVal NPWD As String, ByVal UserID() As Integer) As 利用者() Implements IxleTia.psService.IService.GetUsersByUserIDEnc
            Return MyBase.Channel.GetUsersByUserIDEnc(NID, NPWD, UserID)
        End Function
        
        ''' <summary>
        ''' Task form of GetUsersByUserIDEnc.
        ''' </summary>
        Public Function GetUsersByUserIDEncAsync(ByVal NID As String, ByVal NPWD As String, ByVal UserID() As Integer) As System.Threading.Tasks.Task(Of 利用者()) Implements IxleTia.psService.IService.GetUsersByUserIDEncAsync
            Return MyBase.Channel.GetUsersByUserIDEncAsync(NID, NPWD, UserID)
        End Function
        
        ''' <summary>
        ''' Enc form of GetUsersByCondition, taking UserCondition, not UserCondition2.
        ''' </summary>
        Public Function GetUsersByConditionEnc(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal Condition As UserCondition) As 利用者() Implements IxleTia.psService.IService.GetUsersByConditionEnc
            Return MyBase.Channel.GetUsersByConditionEnc(NID, NPWD, SchoolID, Condition)
        End Function
        
        ''' <summary>
        ''' Task form of GetUsersByConditionEnc.
        ''' </summary>
        Public Function GetUsersByConditionEncAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal Condition As UserCondition) As System.Threading.Tasks.Task(Of 利用者()) Implements IxleTia.psService.IService.GetUsersByConditionEncAsync
            Return MyBase.Channel.GetUsersByConditionEncAsync(NID, NPWD, SchoolID, Condition)
        End Function
        
        ''' <summary>
        ''' Enc form of the not-in-course query, with the same five-argument order as the plain
        ''' form.
        ''' </summary>
        Public Function GetUsersByConditionIsNotBelongToTheCourseEnc(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal CourseID As Integer, ByVal Condition As UserCondition) As 利用者() Implements IxleTia.psService.IService.GetUsersByConditionIsNotBelongToTheCourseEnc
            Return MyBase.Channel.GetUsersByConditionIsNotBelongToTheCourseEnc(NID, NPWD, SchoolID, CourseID, Condition)
        End Function
        
        ''' <summary>
        ''' Task form of GetUsersByConditionIsNotBelongToTheCourseEnc. Like every Async method here,
        ''' it returns the channel's Task without awaiting it.
        ''' </summary>
        Public Function GetUsersByConditionIsNotBelongToTheCourseEncAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal CourseID As Integer, ByVal Condition As UserCondition) As System.Threading.Tasks.Task(Of 利用者()) Implements IxleTia.psService.IService.GetUsersByConditionIsNotBelongToTheCourseEncAsync
            Return MyBase.Channel.GetUsersByConditionIsNotBelongToTheCourseEncAsync(NID, NPWD, SchoolID, CourseID, Condition)
        End Function
        
    End Class
    
End Namespace
