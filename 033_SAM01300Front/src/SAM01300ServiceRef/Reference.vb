' Calls a remote record service from the client side: it fetches one SAM01300DTO, saves one under
' an R_Common.eCRUDMode, or deletes one. ISAM01300Service declares each operation twice, as a
' blocking call and as a Begin/End pair that use the same Action and ReplyAction.
' SAM01300ServiceClient implements both forms by forwarding to the ClientBase channel. The
' event-based ...Async methods add a third route. On first use they cache three delegates per
' operation and hand them to ClientBase.InvokeAsync, which calls the On-Begin adapter to unpack
' the arguments, then the On-End adapter to wrap the reply in an object array, then the Completed
' handler, which raises the public event. Option Strict is why every unpacking step uses an
' explicit CType.
Option Strict On
Option Explicit On


Namespace SAM01300ServiceRef
    
    ''' <summary>
    ''' The ConfigurationName is the contract name that an endpoint entry in the application
    ''' configuration must name when a client is built from an endpoint configuration name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM01300ServiceRef.ISAM01300Service")>  _
    Public Interface ISAM01300Service
        
        ''' <summary>
        ''' Sends one DTO and waits for a DTO in reply. A server fault declared as
        ''' R_ServiceExceptions comes back to the caller as a typed fault exception from this call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM01300DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01300DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01300DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As SAM01300Front.SAM01300ServiceRef.SAM01300DTO) As SAM01300Front.SAM01300ServiceRef.SAM01300DTO
        
        ''' <summary>
        ''' AsyncPattern with the same Action and ReplyAction as the blocking form makes WCF treat
        ''' this Begin/End pair as the same wire operation, so the server sees no difference. The
        ''' fault contract on the blocking form still applies.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM01300DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01300DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As SAM01300Front.SAM01300ServiceRef.SAM01300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginSvc_R_GetRecord. It blocks until the
        ''' reply arrives and rethrows any fault or transport error there.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM01300Front.SAM01300ServiceRef.SAM01300DTO
        
        ''' <summary>
        ''' The CRUD mode travels with the DTO so that the one operation covers both kinds of save
        ''' that the mode selects.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM01300DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01300DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01300DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As SAM01300Front.SAM01300ServiceRef.SAM01300DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM01300Front.SAM01300ServiceRef.SAM01300DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM01300DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01300DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As SAM01300Front.SAM01300ServiceRef.SAM01300DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM01300Front.SAM01300ServiceRef.SAM01300DTO
        
        ''' <summary>
        ''' Returns nothing but still declares a ReplyAction, so it is request-reply: the caller
        ''' waits for an empty reply or a fault, and a failed delete surfaces as an exception.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM01300DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01300DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01300DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As SAM01300Front.SAM01300ServiceRef.SAM01300DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM01300DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01300DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As SAM01300Front.SAM01300ServiceRef.SAM01300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns no value; its only use is to complete the call and rethrow any fault.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
    End Interface
    
    ''' <summary>
    ''' Every operation is reachable three ways: blocking, Begin/End, and ...Async plus a Completed
    ''' event. All three end on the same ClientBase channel.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SAM01300ServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM01300Front.SAM01300ServiceRef.ISAM01300Service)
        Implements SAM01300Front.SAM01300ServiceRef.ISAM01300Service
        
        ''' <summary>
        ''' The nine delegate fields stay Nothing until the matching ...Async method first runs.
        ''' After that they are reused for every later call on this instance, so each call allocates
        ''' no new delegates.
        ''' </summary>
        Private onBeginSvc_R_GetRecordDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_GetRecordDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' ClientBase posts this callback through the synchronization context captured when
        ''' InvokeAsync is called. In a UI application the Completed event therefore runs on the
        ''' thread that started the call.
        ''' </summary>
        Private onSvc_R_GetRecordCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginSvc_R_SaveDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_SaveDelegate As EndOperationDelegate
        
        Private onSvc_R_SaveCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginSvc_R_DeleteDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_DeleteDelegate As EndOperationDelegate
        
        Private onSvc_R_DeleteCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the single endpoint configured for this contract; WCF throws if the configuration
        ''' has no matching endpoint or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a named endpoint from configuration when more than one exists for the contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the binding and behaviours of the named endpoint but replaces its address with the
        ''' given string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration at all: the caller supplies the binding and the address in code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Function Svc_R_GetRecord(ByVal poEntity As SAM01300Front.SAM01300ServiceRef.SAM01300DTO) As SAM01300Front.SAM01300ServiceRef.SAM01300DTO Implements SAM01300Front.SAM01300ServiceRef.ISAM01300Service.Svc_R_GetRecord
            ' The first access to Channel opens the proxy if it is not already open. Any fault or
            ' communication error is thrown straight to the caller.
            Return MyBase.Channel.Svc_R_GetRecord(poEntity)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As SAM01300Front.SAM01300ServiceRef.SAM01300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01300Front.SAM01300ServiceRef.ISAM01300Service.BeginSvc_R_GetRecord
            Return MyBase.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM01300Front.SAM01300ServiceRef.SAM01300DTO Implements SAM01300Front.SAM01300ServiceRef.ISAM01300Service.EndSvc_R_GetRecord
            Return MyBase.Channel.EndSvc_R_GetRecord(result)
        End Function
        
        ''' <summary>
        ''' Unpacks the object array that Svc_R_GetRecordAsync built. Index 0 must be the DTO,
        ''' matching the array created at the InvokeAsync call.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01300Front.SAM01300ServiceRef.SAM01300DTO = CType(inValues(0),SAM01300Front.SAM01300ServiceRef.SAM01300DTO)
            Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single reply in a one-element array, which ClientBase later exposes as
        ''' e.Results. A fault thrown by EndSvc_R_GetRecord is captured by ClientBase as e.Error
        ''' instead of reaching this return.
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM01300Front.SAM01300ServiceRef.SAM01300DTO = Me.EndSvc_R_GetRecord(result)
            Dim inValues(0) As Object
            inValues(0) = CType(retVal,Object)
            Return inValues
        End Function
        
        ''' <summary>
        ''' The check reads the hidden backing field that VB creates for the event. With no
        ''' subscribers the reply, including any error, is dropped without notice.
        ''' </summary>
        Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
                ' state is the InvokeAsyncCompletedEventArgs that ClientBase built from the
                ' results array, the captured error, the cancel flag and the caller's userState.
                Dim e As System.ServiceModel.ClientBase(Of SAM01300Front.SAM01300ServiceRef.ISAM01300Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01300Front.SAM01300ServiceRef.ISAM01300Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState, so handlers cannot tell overlapping GetRecord calls apart.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM01300Front.SAM01300ServiceRef.SAM01300DTO)
            Me.Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed back unchanged in the event args, which lets one handler match each
        ''' reply to its request when several calls are in flight.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM01300Front.SAM01300ServiceRef.SAM01300DTO, ByVal userState As Object)
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
            End If
            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
            End If
            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
            End If
            ' Returns at once. The request array {poEntity} is what OnBeginSvc_R_GetRecord later
            ' reads at index 0.
            MyBase.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' The DTO returned by the server is a separate object from poEntity, so callers must use
        ''' the return value to see any values the server changed.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As SAM01300Front.SAM01300ServiceRef.SAM01300DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM01300Front.SAM01300ServiceRef.SAM01300DTO Implements SAM01300Front.SAM01300ServiceRef.ISAM01300Service.Svc_R_Save
            Return MyBase.Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Save(ByVal poEntity As SAM01300Front.SAM01300ServiceRef.SAM01300DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01300Front.SAM01300ServiceRef.ISAM01300Service.BeginSvc_R_Save
            Return MyBase.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM01300Front.SAM01300ServiceRef.SAM01300DTO Implements SAM01300Front.SAM01300ServiceRef.ISAM01300Service.EndSvc_R_Save
            Return MyBase.Channel.EndSvc_R_Save(result)
        End Function
        
        ''' <summary>
        ''' Reads index 0 as the DTO and index 1 as the unboxed CRUD mode. Reordering the array at
        ''' the Svc_R_SaveAsync call would make these casts fail.
        ''' </summary>
        Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01300Front.SAM01300ServiceRef.SAM01300DTO = CType(inValues(0),SAM01300Front.SAM01300ServiceRef.SAM01300DTO)
            Dim poCRUDMode As R_Common.eCRUDMode = CType(inValues(1),R_Common.eCRUDMode)
            Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Same wrapping as for GetRecord: the saved DTO becomes element 0 of e.Results for the
        ''' Save event args.
        ''' </summary>
        Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM01300Front.SAM01300ServiceRef.SAM01300DTO = Me.EndSvc_R_Save(result)
            Dim inValues(0) As Object
            inValues(0) = CType(retVal,Object)
            Return inValues
        End Function
        
        ''' <summary>
        ''' Raises Svc_R_SaveCompleted only when a handler is attached, passing the results, error,
        ''' cancel flag and userState through unchanged.
        ''' </summary>
        Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01300Front.SAM01300ServiceRef.ISAM01300Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01300Front.SAM01300ServiceRef.ISAM01300Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Convenience overload with no userState; it delegates to the three-argument form.
        ''' </summary>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As SAM01300Front.SAM01300ServiceRef.SAM01300DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
            Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub
        
        ''' <summary>
        ''' For example, Svc_R_SaveAsync(dto, mode) builds {dto, mode}; OnBeginSvc_R_Save casts both
        ''' back and calls BeginSvc_R_Save; OnEndSvc_R_Save wraps the reply as {savedDto}; and
        ''' OnSvc_R_SaveCompleted raises the event with it.
        ''' </summary>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As SAM01300Front.SAM01300ServiceRef.SAM01300DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal userState As Object)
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
        
        Public Sub Svc_R_Delete(ByVal poEntity As SAM01300Front.SAM01300ServiceRef.SAM01300DTO) Implements SAM01300Front.SAM01300ServiceRef.ISAM01300Service.Svc_R_Delete
            ' Blocks until the server replies, so the method returning without an exception means
            ' the delete call completed.
            MyBase.Channel.Svc_R_Delete(poEntity)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Delete(ByVal poEntity As SAM01300Front.SAM01300ServiceRef.SAM01300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01300Front.SAM01300ServiceRef.ISAM01300Service.BeginSvc_R_Delete
            Return MyBase.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements SAM01300Front.SAM01300ServiceRef.ISAM01300Service.EndSvc_R_Delete
            MyBase.Channel.EndSvc_R_Delete(result)
        End Sub
        
        Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01300Front.SAM01300ServiceRef.SAM01300DTO = CType(inValues(0),SAM01300Front.SAM01300ServiceRef.SAM01300DTO)
            Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing because the operation has no result. The Delete event therefore uses
        ''' plain AsyncCompletedEventArgs, which has no Result property.
        ''' </summary>
        Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
            Me.EndSvc_R_Delete(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Passes only the error, cancel flag and userState; callers learn of success only from
        ''' Error being Nothing.
        ''' </summary>
        Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01300Front.SAM01300ServiceRef.ISAM01300Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01300Front.SAM01300ServiceRef.ISAM01300Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As SAM01300Front.SAM01300ServiceRef.SAM01300DTO)
            Me.Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate setup as for the other operations, with a one-element request array
        ''' holding the DTO.
        ''' </summary>
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As SAM01300Front.SAM01300ServiceRef.SAM01300DTO, ByVal userState As Object)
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
        ''' Raised through the captured synchronization context. Handlers should check Error before
        ''' reading any result.
        ''' </summary>
        Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of Svc_R_GetRecordCompletedEventArgs)
        
        Public Event Svc_R_SaveCompleted As System.EventHandler(Of Svc_R_SaveCompletedEventArgs)
        
        Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
    End Class
    
End Namespace
