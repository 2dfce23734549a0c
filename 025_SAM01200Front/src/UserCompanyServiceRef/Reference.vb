' Client-side data contracts and a WCF proxy for a user-company service with get-record, save and
' delete operations. UserCompanyDTO, derived from R_DTOBase, carries the record in both
' directions, and the base keeps any unknown incoming members so they survive a round trip.
' UserCompanyServiceClient offers each operation three ways: a blocking call forwarded to the
' channel, a Begin/End pair, and an event-based Async method. The Async method routes through
' private OnBegin, OnEnd and Completed handlers via ClientBase.InvokeAsync and then raises a
' Completed event. The completed-event-args classes unwrap the single result from the object array
' those handlers build.
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.ServiceModel


Namespace UserCompanyServiceRef
    
    ''' <summary>
    ''' Name and Namespace must match the contract the service sends, or the serializer will not map
    ''' incoming elements to this type. KnownType lets a UserCompanyDTO travel where an R_DTOBase is
    ''' declared.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(UserCompanyDTO)),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class R_DTOBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' NonSerialized makes the binary serialization enabled by SerializableAttribute skip the
        ''' captured extension data. The data contract serializer reaches it through ExtensionData
        ''' instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The data contract serializer stores here any elements of an incoming message that this
        ''' class does not declare. It writes them back when the same object is sent again, so extra
        ''' members from the server survive a round trip through this client.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This record is exchanged with every operation of the service: it is the argument to get,
    ''' save and delete and the result of get and save. Its contract namespace differs from the
    ''' base's, and both must match the server.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="UserCompanyDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01200Back"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class UserCompanyDTO
        Inherits R_DTOBase
        
        ''' <summary>
        ''' The backing fields are plain storage: no property validates, trims or converts, so
        ''' whatever the caller or the deserializer sets is exactly what is sent.
        ''' </summary>
        Private _CCOMPANY_IDField As String
        
        Private _CCOMPANY_NAMEField As String
        
        Private _CCREATE_BYField As String
        
        Private _CEMAIL_BODYField As String
        
        Private _CEMAIL_IDField As String
        
        ''' <summary>
        ''' This field is held as a String while _DEND_DATE is a Date?. Nothing in this class
        ''' converts between the string and nullable date fields, so setting _DSTART_DATE, for
        ''' example, leaves _CSTART_DATE unchanged.
        ''' </summary>
        Private _CEND_DATEField As String
        
        Private _CPWDField As String
        
        Private _CSTART_DATEField As String
        
        Private _CUPDATE_BYField As String
        
        Private _CUSER_IDField As String
        
        Private _CUSER_LOGINField As String
        
        Private _CUSER_NAMEField As String
        
        ''' <summary>
        ''' This field is nullable, so an unset date is Nothing and goes out as nil. The Integer and
        ''' Boolean fields below instead default to 0 and False and always carry a value.
        ''' </summary>
        Private _DCREATE_DATEField As Date?
        
        Private _DDATEField As String
        
        Private _DEND_DATEField As Date?
        
        Private _DSTART_DATEField As Date?
        
        Private _DUPDATE_DATEField As Date?
        
        Private _IUSER_LEVELField As Integer
        
        Private _LENABLE_BROADCASTField As Boolean
        
        Private _LTIME_LIMITATIONField As Boolean
        
        ''' <summary>
        ''' Because every member has IsRequired, the deserializer rejects a reply that omits any of
        ''' these elements. A Nothing string is still written as a nil element, so unset strings do
        ''' not break the rule on the way out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CCOMPANY_ID() As String
            Get
                Return Me._CCOMPANY_IDField
            End Get
            Set
                Me._CCOMPANY_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CCOMPANY_NAME() As String
            Get
                Return Me._CCOMPANY_NAMEField
            End Get
            Set
                Me._CCOMPANY_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CCREATE_BY() As String
            Get
                Return Me._CCREATE_BYField
            End Get
            Set
                Me._CCREATE_BYField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CEMAIL_BODY() As String
            Get
                Return Me._CEMAIL_BODYField
            End Get
            Set
                Me._CEMAIL_BODYField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CEMAIL_ID() As String
            Get
                Return Me._CEMAIL_IDField
            End Get
            Set
                Me._CEMAIL_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CEND_DATE() As String
            Get
                Return Me._CEND_DATEField
            End Get
            Set
                Me._CEND_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPWD() As String
            Get
                Return Me._CPWDField
            End Get
            Set
                Me._CPWDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CSTART_DATE() As String
            Get
                Return Me._CSTART_DATEField
            End Get
            Set
                Me._CSTART_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CUPDATE_BY() As String
            Get
                Return Me._CUPDATE_BYField
            End Get
            Set
                Me._CUPDATE_BYField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CUSER_ID() As String
            Get
                Return Me._CUSER_IDField
            End Get
            Set
                Me._CUSER_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CUSER_LOGIN() As String
            Get
                Return Me._CUSER_LOGINField
            End Get
            Set
                Me._CUSER_LOGINField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CUSER_NAME() As String
            Get
                Return Me._CUSER_NAMEField
            End Get
            Set
                Me._CUSER_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DCREATE_DATE() As Date?
            Get
                Return Me._DCREATE_DATEField
            End Get
            Set
                Me._DCREATE_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DDATE() As String
            Get
                Return Me._DDATEField
            End Get
            Set
                Me._DDATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DEND_DATE() As Date?
            Get
                Return Me._DEND_DATEField
            End Get
            Set
                Me._DEND_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DSTART_DATE() As Date?
            Get
                Return Me._DSTART_DATEField
            End Get
            Set
                Me._DSTART_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DUPDATE_DATE() As Date?
            Get
                Return Me._DUPDATE_DATEField
            End Get
            Set
                Me._DUPDATE_DATEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' On a new instance this is 0, and that 0 is sent to the server, because a non-nullable
        ''' member cannot be left out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _IUSER_LEVEL() As Integer
            Get
                Return Me._IUSER_LEVELField
            End Get
            Set
                Me._IUSER_LEVELField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _LENABLE_BROADCAST() As Boolean
            Get
                Return Me._LENABLE_BROADCASTField
            End Get
            Set
                Me._LENABLE_BROADCASTField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _LTIME_LIMITATION() As Boolean
            Get
                Return Me._LTIME_LIMITATIONField
            End Get
            Set
                Me._LTIME_LIMITATIONField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of Svc_R_GetRecordAsync to Svc_R_GetRecordCompleted handlers. The
    ''' results array is the one OnEndSvc_R_GetRecord built, with the returned record at index 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As UserCompanyDTO
            Get
                ' Throws instead of returning when the call failed or was cancelled: Error is
                ' wrapped in a TargetInvocationException, and cancellation raises
                ' InvalidOperationException. Handlers should check Error and Cancelled before
                ' reading Result.
                Me.RaiseExceptionIfNecessary
                ' On success the array has exactly one element; a Nothing record from the server
                ' comes back as Nothing here.
                Return CType(Me.results(0),UserCompanyDTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as the get-record arguments, for Svc_R_SaveCompleted. Index 0 holds the record
    ''' deserialized from the save reply, which is a new instance and not the one passed in.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As UserCompanyDTO
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),UserCompanyDTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Blocking and Begin/End members forward straight to MyBase.Channel. The Async members pack
    ''' their arguments into an object array, let InvokeAsync run the Begin/End pair, and raise the
    ''' matching Completed event on the synchronization context captured when the Async call was
    ''' made.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class UserCompanyServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM01200Front.UserCompanyServiceRef.IUserCompanyService)
        Implements SAM01200Front.UserCompanyServiceRef.IUserCompanyService
        
        ''' <summary>
        ''' Each of these delegates is created on the first call to the matching Async method and
        ''' reused by later calls on this instance.
        ''' </summary>
        Private onBeginSvc_R_GetRecordDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_GetRecordDelegate As EndOperationDelegate
        
        Private onSvc_R_GetRecordCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginSvc_R_SaveDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_SaveDelegate As EndOperationDelegate
        
        Private onSvc_R_SaveCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginSvc_R_DeleteDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_DeleteDelegate As EndOperationDelegate
        
        Private onSvc_R_DeleteCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the one endpoint for IUserCompanyService in the application configuration;
        ''' construction throws if there is none or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a named endpoint element from the configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes the binding and behaviors from the named configuration but replaces its address
        ''' with remoteAddress.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Configures the client entirely in code, without reading the endpoint configuration.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Blocks until the reply arrives; a fault or communication error surfaces here as an
        ''' exception.
        ''' </summary>
        Public Overloads Function Svc_R_GetRecord(ByVal poEntity As UserCompanyDTO) As UserCompanyDTO Implements IUserCompanyService.Svc_R_GetRecord
            Return MyBase.Channel.Svc_R_GetRecord(poEntity)
        End Function
        
        ''' <summary>
        ''' Every Begin must be matched by an End called with the returned IAsyncResult, because the
        ''' End call is where the result or the exception is delivered.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As UserCompanyDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IUserCompanyService.BeginSvc_R_GetRecord
            Return MyBase.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As UserCompanyDTO Implements IUserCompanyService.EndSvc_R_GetRecord
            Return MyBase.Channel.EndSvc_R_GetRecord(result)
        End Function
        
        ''' <summary>
        ''' InvokeAsync calls this with the array built in Svc_R_GetRecordAsync, whose index 0 must
        ''' be the record.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As UserCompanyDTO = CType(inValues(0),UserCompanyDTO)
            Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single return value in an array so that InvokeAsync can hand it to the
        ''' completed handler as e.Results.
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As UserCompanyDTO = Me.EndSvc_R_GetRecord(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
            ' Svc_R_GetRecordCompletedEvent is the event's hidden backing field. When no handler
            ' is attached, the outcome, including any error, is dropped.
            If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01200Front.UserCompanyServiceRef.IUserCompanyService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01200Front.UserCompanyServiceRef.IUserCompanyService).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Handlers receive Nothing as UserState, so overlapping calls made through this overload
        ''' cannot be told apart.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As UserCompanyDTO)
            Me.Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once, and the result arrives later through Svc_R_GetRecordCompleted.
        ''' userState is passed unchanged to the handler's UserState so that replies can be matched
        ''' to calls.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As UserCompanyDTO, ByVal userState As Object)
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
            End If
            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
            End If
            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
            End If
            ' Inside InvokeAsync, OnBegin starts the call, OnEnd collects the result when it
            ' finishes, and the completed delegate is posted to the captured context to raise the
            ' event.
            MyBase.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' poCRUDMode goes to the service unchanged; this proxy does not act on it.
        ''' </summary>
        Public Overloads Function Svc_R_Save(ByVal poEntity As UserCompanyDTO, ByVal poCRUDMode As R_Common.eCRUDMode) As UserCompanyDTO Implements IUserCompanyService.Svc_R_Save
            Return MyBase.Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Save(ByVal poEntity As UserCompanyDTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IUserCompanyService.BeginSvc_R_Save
            Return MyBase.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As UserCompanyDTO Implements IUserCompanyService.EndSvc_R_Save
            Return MyBase.Channel.EndSvc_R_Save(result)
        End Function
        
        Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As UserCompanyDTO = CType(inValues(0),UserCompanyDTO)
            ' Index 1 must hold the mode boxed by Svc_R_SaveAsync, so reordering that array breaks
            ' this unpacking.
            Dim poCRUDMode As R_Common.eCRUDMode = CType(inValues(1),R_Common.eCRUDMode)
            Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As UserCompanyDTO = Me.EndSvc_R_Save(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01200Front.UserCompanyServiceRef.IUserCompanyService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01200Front.UserCompanyServiceRef.IUserCompanyService).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As UserCompanyDTO, ByVal poCRUDMode As R_Common.eCRUDMode)
            Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub
        
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As UserCompanyDTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal userState As Object)
            If (Me.onBeginSvc_R_SaveDelegate Is Nothing) Then
                Me.onBeginSvc_R_SaveDelegate = AddressOf Me.OnBeginSvc_R_Save
            End If
            If (Me.onEndSvc_R_SaveDelegate Is Nothing) Then
                Me.onEndSvc_R_SaveDelegate = AddressOf Me.OnEndSvc_R_Save
            End If
            If (Me.onSvc_R_SaveCompletedDelegate Is Nothing) Then
                Me.onSvc_R_SaveCompletedDelegate = AddressOf Me.OnSvc_R_SaveCompleted
            End If
            ' The array order, record first and mode second, is what OnBeginSvc_R_Save unpacks.
            MyBase.InvokeAsync(Me.onBeginSvc_R_SaveDelegate, New Object() {poEntity, poCRUDMode}, Me.onEndSvc_R_SaveDelegate, Me.onSvc_R_SaveCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Delete returns no value, so the only sign of success is that no exception is thrown.
        ''' </summary>
        Public Overloads Sub Svc_R_Delete(ByVal poEntity As UserCompanyDTO) Implements IUserCompanyService.Svc_R_Delete
            MyBase.Channel.Svc_R_Delete(poEntity)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Delete(ByVal poEntity As UserCompanyDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IUserCompanyService.BeginSvc_R_Delete
            Return MyBase.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult from BeginSvc_R_Delete, and a failed delete throws here
        ''' rather than in Begin.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements IUserCompanyService.EndSvc_R_Delete
            MyBase.Channel.EndSvc_R_Delete(result)
        End Sub
        
        Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As UserCompanyDTO = CType(inValues(0),UserCompanyDTO)
            Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing because there is no value to pass on, which is why the completed event
        ''' uses plain AsyncCompletedEventArgs with no Result property.
        ''' </summary>
        Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
            Me.EndSvc_R_Delete(result)
            Return Nothing
        End Function
        
        Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01200Front.UserCompanyServiceRef.IUserCompanyService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01200Front.UserCompanyServiceRef.IUserCompanyService).InvokeAsyncCompletedEventArgs)
                ' Only Error, Cancelled and UserState are forwarded, so handlers must check Error
                ' to learn whether the delete succeeded.
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As UserCompanyDTO)
            Me.Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub
        
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As UserCompanyDTO, ByVal userState As Object)
            If (Me.onBeginSvc_R_DeleteDelegate Is Nothing) Then
                Me.onBeginSvc_R_DeleteDelegate = AddressOf Me.OnBeginSvc_R_Delete
            End If
            If (Me.onEndSvc_R_DeleteDelegate Is Nothing) Then
                Me.onEndSvc_R_DeleteDelegate = AddressOf Me.OnEndSvc_R_Delete
            End If
            If (Me.onSvc_R_DeleteCompletedDelegate Is Nothing) Then
                Me.onSvc_R_DeleteCompletedDelegate = AddressOf Me.OnSvc_R_DeleteCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginSvc_R_DeleteDelegate, New Object() {poEntity}, Me.onEndSvc_R_DeleteDelegate, Me.onSvc_R_DeleteCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Raised on the context captured by the Async call, for example the UI thread when the
        ''' call was started from UI code.
        ''' </summary>
        Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of Svc_R_GetRecordCompletedEventArgs)
        
        Public Event Svc_R_SaveCompleted As System.EventHandler(Of Svc_R_SaveCompletedEventArgs)
        
        Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
    End Class
End Namespace
