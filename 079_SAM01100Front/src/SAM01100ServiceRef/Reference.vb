' Serves as the client-side proxy for the SAM01100 WCF service: a serializable data contract,
' SAM01100DTO, plus a ClientBase-derived client that forwards each ISAM01100Service operation to
' the channel. Each operation comes in three forms: a blocking call, a Begin/End pair, and an
' event-based XxxAsync method. On the event path, XxxAsync packs its arguments into an object
' array and hands three cached delegates to ClientBase.InvokeAsync. The begin delegate unpacks the
' array and calls BeginXxx, the end delegate calls EndXxx and wraps any return value in an array,
' and the completed callback turns that into event args and raises XxxCompleted. The operations
' are record fetch, save with an eCRUDMode, delete, and saveGeneralAccess with a string
' dictionary.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.ServiceModel
Imports R_Common
Imports SAM01100Common


Namespace SAM01100ServiceRef
    
    ''' <summary>
    ''' The contract name and namespace given here must match the ones the service uses, or the
    ''' service will not bind the members. Every member is marked IsRequired, so
    ''' DataContractSerializer throws on deserialization when a received message lacks any of them.
    ''' The members of R_DTOBase are serialized according to that type's own attributes.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SAM01100DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01100Back")>  _
    Public Class SAM01100DTO
        Inherits R_DTOBase
        
        ''' <summary>
        ''' Each backing field is read and written only through its matching property below, with no
        ''' checks. Nothing, empty strings and any lengths pass through unchanged.
        ''' </summary>
        Private _CCOMPANY_IDField As String
        
        Private _CCREATE_BYField As String
        
        Private _CMENU_IDField As String
        
        Private _CMENU_NAMEField As String
        
        Private _CUPDATE_BYField As String
        
        Private _CUSER_IDField As String
        
        ''' <summary>
        ''' The two audit-style dates are Nullable(Of Date), so an unset value travels as Nothing
        ''' rather than as Date.MinValue.
        ''' </summary>
        Private _DCREATE_DATEField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' _DDATE is held as a String, so no date parsing or format checking happens on this side.
        ''' </summary>
        Private _DDATEField As String
        
        Private _DUPDATE_DATEField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' As a plain Boolean, this field defaults to False when never set, and it is always sent.
        ''' </summary>
        Private _LSYSTEM_FLAGField As Boolean
        
        ''' <summary>
        ''' IsRequired only demands that the element be present. Because EmitDefaultValue is left at
        ''' its default, a Nothing string is still written as a nil element and so satisfies the
        ''' requirement.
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
        Public Property _CCREATE_BY() As String
            Get
                Return Me._CCREATE_BYField
            End Get
            Set
                Me._CCREATE_BYField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CMENU_ID() As String
            Get
                Return Me._CMENU_IDField
            End Get
            Set
                Me._CMENU_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CMENU_NAME() As String
            Get
                Return Me._CMENU_NAMEField
            End Get
            Set
                Me._CMENU_NAMEField = value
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
        
        ''' <summary>
        ''' Nothing here is sent as a nil element. A receiver therefore sees "no date", not a zero
        ''' date.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DCREATE_DATE() As System.Nullable(Of Date)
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
        Public Property _DUPDATE_DATE() As System.Nullable(Of Date)
            Get
                Return Me._DUPDATE_DATEField
            End Get
            Set
                Me._DUPDATE_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _LSYSTEM_FLAG() As Boolean
            Get
                Return Me._LSYSTEM_FLAGField
            End Get
            Set
                Me._LSYSTEM_FLAGField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of Svc_R_GetRecordAsync to Svc_R_GetRecordCompleted handlers. The
    ''' results array comes from OnEndSvc_R_GetRecord, whose slot 0 holds the returned DTO.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' When the call fails or is cancelled, results may hold no usable value. Result guards
        ''' against reading it in that case.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SAM01100DTO
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error if
                ' the call failed, or an InvalidOperationException if it was cancelled. The index
                ' below is therefore reached only after success.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SAM01100DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Has the same shape as the GetRecord args. Slot 0 is the DTO returned by OnEndSvc_R_Save.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SAM01100DTO
            Get
                ' Rethrows the stored error or cancellation before slot 0 is read, so handlers
                ' must check Error or Cancelled first or catch here.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SAM01100DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Every public operation delegates to Me.Channel, which ClientBase opens on first use. A fault
    ''' or communication error from the channel surfaces as an exception on the sync and End forms,
    ''' and as Error on the completed events.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SAM01100ServiceClient
        Inherits System.ServiceModel.ClientBase(Of ISAM01100Service)
        Implements ISAM01100Service
        
        ''' <summary>
        ''' These delegate fields are created lazily, on the first XxxAsync call for each operation,
        ''' and are then reused by every later call on this client instance.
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
        
        Private onBeginsaveGeneralAccessDelegate As BeginOperationDelegate
        
        Private onEndsaveGeneralAccessDelegate As EndOperationDelegate
        
        Private onsaveGeneralAccessCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The constructors only choose how ClientBase locates the endpoint: by default
        ''' configuration, by configuration name, by configuration name with an address override, or
        ''' by an explicit binding and address.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' These events are raised by the OnXxxCompleted callbacks. The delete and
        ''' saveGeneralAccess operations return nothing, so their events use plain
        ''' AsyncCompletedEventArgs with no Result.
        ''' </summary>
        Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of Svc_R_GetRecordCompletedEventArgs)
        
        Public Event Svc_R_SaveCompleted As System.EventHandler(Of Svc_R_SaveCompletedEventArgs)
        
        Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event saveGeneralAccessCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks the calling thread until the service replies, then returns the DTO the service
        ''' sent back.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As SAM01100DTO) As SAM01100DTO Implements ISAM01100Service.Svc_R_GetRecord
            Return Me.Channel.Svc_R_GetRecord(poEntity)
        End Function
        
        ''' <summary>
        ''' The IAsyncResult returned here must be passed to EndSvc_R_GetRecord to collect the DTO.
        ''' EditorBrowsable Advanced hides this method from normal IntelliSense listings.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As SAM01100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM01100Service.BeginSvc_R_GetRecord
            Return Me.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM01100DTO Implements ISAM01100Service.EndSvc_R_GetRecord
            Return Me.Channel.EndSvc_R_GetRecord(result)
        End Function
        
        ''' <summary>
        ''' Index 0 must hold the DTO, matching the one-element array built in Svc_R_GetRecordAsync.
        ''' A different element type makes the CType throw.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01100DTO = CType(inValues(0),SAM01100DTO)
            Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single return value so that Svc_R_GetRecordCompletedEventArgs.Result can read
        ''' it back from slot 0.
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM01100DTO = Me.EndSvc_R_GetRecord(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' InvokeAsync runs this through the async operation captured when the call started, so
        ''' handlers run on that caller's synchronization context (for example, the UI thread) when
        ''' one exists. With no subscriber, the result is simply dropped.
        ''' </summary>
        Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ISAM01100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ISAM01100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM01100DTO)
            Me.Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed back unchanged as UserState on the completed event, which lets a
        ''' caller tell overlapping calls apart.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM01100DTO, ByVal userState As Object)
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
            End If
            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
            End If
            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
            End If
            ' Returns at once. The outcome arrives only through Svc_R_GetRecordCompleted.
            MyBase.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' The eCRUDMode value is sent to the service alongside the DTO, and the service returns a
        ''' DTO as the save result.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As SAM01100DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM01100DTO Implements ISAM01100Service.Svc_R_Save
            Return Me.Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Save(ByVal poEntity As SAM01100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM01100Service.BeginSvc_R_Save
            Return Me.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM01100DTO Implements ISAM01100Service.EndSvc_R_Save
            Return Me.Channel.EndSvc_R_Save(result)
        End Function
        
        ''' <summary>
        ''' The slot order must match the {poEntity, poCRUDMode} array built in Svc_R_SaveAsync.
        ''' Swapping the two makes the casts throw.
        ''' </summary>
        Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01100DTO = CType(inValues(0),SAM01100DTO)
            Dim poCRUDMode As R_Common.eCRUDMode = CType(inValues(1),R_Common.eCRUDMode)
            Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the returned DTO into slot 0 for Svc_R_SaveCompletedEventArgs.
        ''' </summary>
        Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM01100DTO = Me.EndSvc_R_Save(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises the event only when a handler is attached, copying Results, Error, Cancelled and
        ''' UserState from the state that InvokeAsync delivers.
        ''' </summary>
        Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ISAM01100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ISAM01100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As SAM01100DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
            Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Example trace: Svc_R_SaveAsync(dto, mode, token) goes to InvokeAsync, then
        ''' OnBeginSvc_R_Save unpacks {dto, mode} and calls BeginSvc_R_Save. On reply,
        ''' OnEndSvc_R_Save returns {savedDto}, and OnSvc_R_SaveCompleted raises Svc_R_SaveCompleted
        ''' with Result = savedDto and UserState = token.
        ''' </summary>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As SAM01100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal userState As Object)
            If (Me.onBeginSvc_R_SaveDelegate Is Nothing) Then
                Me.onBeginSvc_R_SaveDelegate = AddressOf Me.OnBeginSvc_R_Save
            End If
            If (Me.onEndSvc_R_SaveDelegate Is Nothing) Then
                Me.onEndSvc_R_SaveDelegate = AddressOf Me.OnEndSvc_R_Save
            End If
            If (Me.onSvc_R_SaveCompletedDelegate Is Nothing) Then
                Me.onSvc_R_SaveCompletedDelegate = AddressOf Me.OnSvc_R_SaveCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginSvc_R_SaveDelegate, New Object() {poEntity, poCRUDMode}, Me.onEndSvc_R_SaveDelegate, Me.onSvc_R_SaveCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' A one-way-looking Sub that still blocks until the channel call completes, and throws if
        ''' the service faults.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As SAM01100DTO) Implements ISAM01100Service.Svc_R_Delete
            Me.Channel.Svc_R_Delete(poEntity)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Delete(ByVal poEntity As SAM01100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM01100Service.BeginSvc_R_Delete
            Return Me.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements ISAM01100Service.EndSvc_R_Delete
            Me.Channel.EndSvc_R_Delete(result)
        End Sub
        
        ''' <summary>
        ''' Index 0 must be the DTO, matching the array built in Svc_R_DeleteAsync.
        ''' </summary>
        Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01100DTO = CType(inValues(0),SAM01100DTO)
            Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' There is no return value to pack, so Nothing is returned. The delete completed event
        ''' does not read any results.
        ''' </summary>
        Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
            Me.EndSvc_R_Delete(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Builds plain AsyncCompletedEventArgs from Error, Cancelled and UserState only, ignoring
        ''' e.Results.
        ''' </summary>
        Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ISAM01100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ISAM01100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As SAM01100DTO)
            Me.Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy delegate setup and InvokeAsync flow as the other Async methods.
        ''' Completion is reported through Svc_R_DeleteCompleted.
        ''' </summary>
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As SAM01100DTO, ByVal userState As Object)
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
        ''' Sends the dictionary of string pairs as-is. No keys or values are checked here, and
        ''' nothing is returned.
        ''' </summary>
        Public Sub saveGeneralAccess(ByVal poNewEntity As System.Collections.Generic.Dictionary(Of String, String)) Implements ISAM01100Service.saveGeneralAccess
            Me.Channel.saveGeneralAccess(poNewEntity)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginsaveGeneralAccess(ByVal poNewEntity As System.Collections.Generic.Dictionary(Of String, String), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM01100Service.BeginsaveGeneralAccess
            Return Me.Channel.BeginsaveGeneralAccess(poNewEntity, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndsaveGeneralAccess(ByVal result As System.IAsyncResult) Implements ISAM01100Service.EndsaveGeneralAccess
            Me.Channel.EndsaveGeneralAccess(result)
        End Sub
        
        ''' <summary>
        ''' Index 0 must be the Dictionary(Of String, String) built in saveGeneralAccessAsync. Any
        ''' other type makes the CType throw.
        ''' </summary>
        Private Function OnBeginsaveGeneralAccess(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poNewEntity As System.Collections.Generic.Dictionary(Of String, String) = CType(inValues(0),System.Collections.Generic.Dictionary(Of String, String))
            Return Me.BeginsaveGeneralAccess(poNewEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing because the operation has no result. Errors from EndsaveGeneralAccess
        ''' propagate into the completed event's Error.
        ''' </summary>
        Private Function OnEndsaveGeneralAccess(ByVal result As System.IAsyncResult) As Object()
            Me.EndsaveGeneralAccess(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Raised only when a handler is attached. Error and Cancelled carry the outcome, because
        ''' there is no Result.
        ''' </summary>
        Private Sub OnsaveGeneralAccessCompleted(ByVal state As Object)
            If (Not (Me.saveGeneralAccessCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ISAM01100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ISAM01100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent saveGeneralAccessCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub saveGeneralAccessAsync(ByVal poNewEntity As System.Collections.Generic.Dictionary(Of String, String))
            Me.saveGeneralAccessAsync(poNewEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the three delegates on first use, then starts the call with a one-element
        ''' argument array and returns without waiting.
        ''' </summary>
        Public Overloads Sub saveGeneralAccessAsync(ByVal poNewEntity As System.Collections.Generic.Dictionary(Of String, String), ByVal userState As Object)
            If (Me.onBeginsaveGeneralAccessDelegate Is Nothing) Then
                Me.onBeginsaveGeneralAccessDelegate = AddressOf Me.OnBeginsaveGeneralAccess
            End If
            If (Me.onEndsaveGeneralAccessDelegate Is Nothing) Then
                Me.onEndsaveGeneralAccessDelegate = AddressOf Me.OnEndsaveGeneralAccess
            End If
            If (Me.onsaveGeneralAccessCompletedDelegate Is Nothing) Then
                Me.onsaveGeneralAccessCompletedDelegate = AddressOf Me.OnsaveGeneralAccessCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginsaveGeneralAccessDelegate, New Object() {poNewEntity}, Me.onEndsaveGeneralAccessDelegate, Me.onsaveGeneralAccessCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
