' Declares five data-contract classes that carry records between this client and a WCF service in
' one XML namespace, each as DataMember properties over private backing fields. Every property
' setter compares the incoming value with the stored one, and only when they differ stores it and
' calls RaisePropertyChanged, so bound views and other listeners hear each real change once.
' RegularMailSupportData nests an array of RegularMailSupport beside a Result string, and each
' RegularMailSupport in turn holds one InfomationOfMail object. Each class keeps members it does
' not recognise in ExtensionData, so they survive being read and sent back. Instances share no
' state; each object owns its own backing fields and its own PropertyChanged subscriber list.
Option Strict On
Option Explicit On


Namespace psService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="大学生協スタッフ", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>  _
    Partial Public Class 大学生協スタッフ
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps this bag out of field-based formatters that honour the Serializable
        ''' attribute; the data-contract serializer fills it through the IExtensibleDataObject
        ''' interface instead, so unknown incoming elements are kept and written back out on the
        ''' next send.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a field-based formatter read a stream written without this field and
        ''' leave it at its default, Nothing here, instead of failing; every field marked the same
        ''' way below behaves alike.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private パスワードField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ログインIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 事業連合Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 会員生協Field As String
        
        ''' <summary>
        ''' A plain Integer, so an ID the service never sent reads as 0 and cannot be told apart
        ''' from a real 0, unlike the Nullable admin flag below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 大学生協スタッフIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 大学生協スタッフ区分Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 氏名Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 管理者権限Field As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Browsable(False) hides this bookkeeping property from property grids and designers; it
        ''' still takes part in serialization through the interface.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' The serializer assigns this during reading; replacing it by hand drops any
                ' unknown members that would otherwise be sent back.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataMember sits on the property, not the field, so the serializer reads and writes
        ''' through this getter and setter and the element name on the wire is the property name
        ''' itself; renaming the property breaks matching with the service's contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property パスワード() As String
            Get
                Return Me.パスワードField
            End Get
            Set
                ' ReferenceEquals compares object identity, not text: setting a different String
                ' instance holding the same characters still counts as a change and raises the
                ' event, while setting Nothing over Nothing raises nothing.
                If (Object.ReferenceEquals(Me.パスワードField, value) <> true) Then
                    Me.パスワードField = value
                    ' The string passed must equal the property name exactly, because listeners
                    ' such as data bindings match on it; a rename that leaves this literal behind
                    ' silently stops those listeners from updating.
                    Me.RaisePropertyChanged("パスワード")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ログインID() As String
            Get
                Return Me.ログインIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ログインIDField, value) <> true) Then
                    Me.ログインIDField = value
                    Me.RaisePropertyChanged("ログインID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 事業連合() As String
            Get
                Return Me.事業連合Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.事業連合Field, value) <> true) Then
                    Me.事業連合Field = value
                    Me.RaisePropertyChanged("事業連合")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 会員生協() As String
            Get
                Return Me.会員生協Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.会員生協Field, value) <> true) Then
                    Me.会員生協Field = value
                    Me.RaisePropertyChanged("会員生協")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 大学生協スタッフID() As Integer
            Get
                Return Me.大学生協スタッフIDField
            End Get
            Set
                ' Integer.Equals compares values, so setting 7 when 7 is stored stores nothing and
                ' raises nothing, while 7 to 8 stores 8 and raises one event.
                If (Me.大学生協スタッフIDField.Equals(value) <> true) Then
                    Me.大学生協スタッフIDField = value
                    Me.RaisePropertyChanged("大学生協スタッフID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 大学生協スタッフ区分() As String
            Get
                Return Me.大学生協スタッフ区分Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.大学生協スタッフ区分Field, value) <> true) Then
                    Me.大学生協スタッフ区分Field = value
                    Me.RaisePropertyChanged("大学生協スタッフ区分")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 氏名() As String
            Get
                Return Me.氏名Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.氏名Field, value) <> true) Then
                    Me.氏名Field = value
                    Me.RaisePropertyChanged("氏名")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 管理者権限() As System.Nullable(Of Boolean)
            Get
                Return Me.管理者権限Field
            End Get
            Set
                ' Nullable equality treats Nothing and False as different: Nothing to False raises
                ' the event, False to False does not, and Nothing to Nothing does not.
                If (Me.管理者権限Field.Equals(value) <> true) Then
                    Me.管理者権限Field = value
                    Me.RaisePropertyChanged("管理者権限")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Visual Basic backs this event with a hidden delegate field named PropertyChangedEvent,
        ''' which RaisePropertyChanged reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so only this class, its other partial parts or a subclass can raise the
        ''' event; every setter above funnels through here.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate to a local first means a handler removed on another thread
            ' between the Nothing check and the call cannot leave a null delegate to invoke.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing and the method returns without doing
            ' anything, so setters work on objects nobody listens to.
            If (Not (propertyChanged) Is Nothing) Then
                ' The sender is this instance, so one handler attached to several objects can tell
                ' which of them changed.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="アンケート", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>  _
    Partial Public Class アンケート
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DalrorioUniqueKeyField As String
        
        ''' <summary>
        ''' A plain Integer like the staff ID above, defaulting to 0 when absent, while the user ID
        ''' field below is Nullable and can report "none".
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private アンケートIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private アンケートデータField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private アンケート区分Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクールIDField As String
        
        ''' <summary>
        ''' Nullable(Of Integer), so a record with no user sent keeps Nothing rather than 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者IDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者識別区分Field As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DalrorioUniqueKey() As String
            Get
                Return Me.DalrorioUniqueKeyField
            End Get
            Set
                ' Same identity rule as every String setter here: assigning an equal but separate
                ' string instance still raises DalrorioUniqueKey as changed.
                If (Object.ReferenceEquals(Me.DalrorioUniqueKeyField, value) <> true) Then
                    Me.DalrorioUniqueKeyField = value
                    Me.RaisePropertyChanged("DalrorioUniqueKey")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property アンケートID() As Integer
            Get
                Return Me.アンケートIDField
            End Get
            Set
                ' A value comparison, so repeatedly assigning the same ID, as a refresh loop
                ' might, raises no events.
                If (Me.アンケートIDField.Equals(value) <> true) Then
                    Me.アンケートIDField = value
                    Me.RaisePropertyChanged("アンケートID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property アンケートデータ() As String
            Get
                Return Me.アンケートデータField
            End Get
            Set
                ' This data string is replaced as a whole; there is no partial update, so any edit
                ' means assigning a new string, which always counts as a change.
                If (Object.ReferenceEquals(Me.アンケートデータField, value) <> true) Then
                    Me.アンケートデータField = value
                    Me.RaisePropertyChanged("アンケートデータ")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property アンケート区分() As String
            Get
                Return Me.アンケート区分Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.アンケート区分Field, value) <> true) Then
                    Me.アンケート区分Field = value
                    Me.RaisePropertyChanged("アンケート区分")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property スクールID() As String
            Get
                Return Me.スクールIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.スクールIDField, value) <> true) Then
                    Me.スクールIDField = value
                    Me.RaisePropertyChanged("スクールID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者ID() As System.Nullable(Of Integer)
            Get
                Return Me.利用者IDField
            End Get
            Set
                ' Comparing 3 with Nothing gives not equal, so clearing the user ID raises the
                ' event once; a second clear finds Nothing already stored and stays silent.
                If (Me.利用者IDField.Equals(value) <> true) Then
                    Me.利用者IDField = value
                    Me.RaisePropertyChanged("利用者ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者識別区分() As String
            Get
                Return Me.利用者識別区分Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.利用者識別区分Field, value) <> true) Then
                    Me.利用者識別区分Field = value
                    Me.RaisePropertyChanged("利用者識別区分")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each class declares its own PropertyChanged, so a handler attached to one record never
        ''' hears changes on any other record.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same local copy as in the staff class, guarding against a handler being removed
            ' mid-call.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="個人情報同意", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>  _
    Partial Public Class 個人情報同意
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DalrorioUniqueKeyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクールIDField As String
        
        ''' <summary>
        ''' Plain Integer ID, defaulting to 0 when the service omits it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 個人情報同意IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者IDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者識別区分Field As String
        
        ''' <summary>
        ''' Nullable(Of Date) keeps "no date given" as Nothing instead of the Date default value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 同意日Field As System.Nullable(Of Date)
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DalrorioUniqueKey() As String
            Get
                Return Me.DalrorioUniqueKeyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DalrorioUniqueKeyField, value) <> true) Then
                    Me.DalrorioUniqueKeyField = value
                    Me.RaisePropertyChanged("DalrorioUniqueKey")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property スクールID() As String
            Get
                Return Me.スクールIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.スクールIDField, value) <> true) Then
                    Me.スクールIDField = value
                    Me.RaisePropertyChanged("スクールID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 個人情報同意ID() As Integer
            Get
                Return Me.個人情報同意IDField
            End Get
            Set
                If (Me.個人情報同意IDField.Equals(value) <> true) Then
                    Me.個人情報同意IDField = value
                    Me.RaisePropertyChanged("個人情報同意ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者ID() As System.Nullable(Of Integer)
            Get
                Return Me.利用者IDField
            End Get
            Set
                If (Me.利用者IDField.Equals(value) <> true) Then
                    Me.利用者IDField = value
                    Me.RaisePropertyChanged("利用者ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者識別区分() As String
            Get
                Return Me.利用者識別区分Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.利用者識別区分Field, value) <> true) Then
                    Me.利用者識別区分Field = value
                    Me.RaisePropertyChanged("利用者識別区分")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 同意日() As System.Nullable(Of Date)
            Get
                Return Me.同意日Field
            End Get
            Set
                ' Date equality compares only the tick count and ignores Kind, so assigning the
                ' same instant marked as Local over one marked as Utc with equal ticks raises no
                ' event and keeps the old Kind.
                If (Me.同意日Field.Equals(value) <> true) Then
                    Me.同意日Field = value
                    Me.RaisePropertyChanged("同意日")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' No subscribers means no event object is created at all.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RegularMailSupportData", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>  _
    Partial Public Class RegularMailSupportData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' An array field; it stays Nothing when the service sends no list, so callers must check
        ''' for Nothing before looping.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RegularMailSupportField() As IxleTia.psService.RegularMailSupport
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RegularMailSupport() As IxleTia.psService.RegularMailSupport()
            Get
                Return Me.RegularMailSupportField
            End Get
            Set
                ' Only a new array reference counts as a change: writing into an element of the
                ' stored array, or swapping an element, raises nothing, so assign a fresh array to
                ' notify listeners.
                If (Object.ReferenceEquals(Me.RegularMailSupportField, value) <> true) Then
                    Me.RegularMailSupportField = value
                    Me.RaisePropertyChanged("RegularMailSupport")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Result() As String
            Get
                Return Me.ResultField
            End Get
            Set
                ' Identity comparison as elsewhere; a Result string equal in text but a new
                ' instance still raises Result.
                If (Object.ReferenceEquals(Me.ResultField, value) <> true) Then
                    Me.ResultField = value
                    Me.RaisePropertyChanged("Result")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RegularMailSupport", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>  _
    Partial Public Class RegularMailSupport
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CourseIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CourseNameField As String
        
        ''' <summary>
        ''' Holds a reference to one InfomationOfMail object; changes made inside that object do not
        ''' raise PropertyChanged on this RegularMailSupport.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InfomationOfMailField As IxleTia.psService.InfomationOfMail
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RegularMailSupportTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserNameField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CourseID() As Integer
            Get
                Return Me.CourseIDField
            End Get
            Set
                ' Value comparison; because a missing CourseID defaults to 0, setting 0 on a fresh
                ' object raises nothing.
                If (Me.CourseIDField.Equals(value) <> true) Then
                    Me.CourseIDField = value
                    Me.RaisePropertyChanged("CourseID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CourseName() As String
            Get
                Return Me.CourseNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CourseNameField, value) <> true) Then
                    Me.CourseNameField = value
                    Me.RaisePropertyChanged("CourseName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InfomationOfMail() As IxleTia.psService.InfomationOfMail
            Get
                Return Me.InfomationOfMailField
            End Get
            Set
                ' Replacing the nested object with a different instance raises the event even if
                ' its contents match the old one; mutating the stored instance in place does not.
                If (Object.ReferenceEquals(Me.InfomationOfMailField, value) <> true) Then
                    Me.InfomationOfMailField = value
                    Me.RaisePropertyChanged("InfomationOfMail")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RegularMailSupportType() As String
            Get
                Return Me.RegularMailSupportTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RegularMailSupportTypeField, value) <> true) Then
                    Me.RegularMailSupportTypeField = value
                    Me.RaisePropertyChanged("RegularMailSupportType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserID() As Integer
            Get
                Return Me.UserIDField
            End Get
            Set
                ' Same value rule as CourseID: an unchanged user number leaves listeners
                ' untouched.
                If (Me.UserIDField.Equals(value) <> true) Then
                    Me.UserIDField = value
                    Me.RaisePropertyChanged("UserID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserName() As String
            Get
                Return Me.UserNameField
            End Get
            Set
                ' A different String instance raises UserName as changed even when the text is
                ' identical.
                If (Object.ReferenceEquals(Me.UserNameField, value) <> true) Then
                    Me.UserNameField = value
                    Me.RaisePropertyChanged("UserName")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Reads the hidden event field into a local so the Nothing check and the call see the
            ' same delegate.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' Passes the property name so listeners can refresh just that member instead of
                ' the whole object.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
