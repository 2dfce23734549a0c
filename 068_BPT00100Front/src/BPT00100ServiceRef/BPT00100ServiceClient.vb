' Wraps the IBPT00100Service contract so the front end can call eleven remote operations in three
' styles: a blocking call, a Begin/End pair built on IAsyncResult, and an Async method whose
' outcome arrives later through a Completed event. Every style ends on the channel that ClientBase
' creates for the contract. For the event style, each Async method hands three cached delegates to
' ClientBase.InvokeAsync. One unpacks an Object array of arguments and calls Begin, one calls End
' and packs the reply into an Object array, and one turns the completion state into event
' arguments and raises the event.
Imports System.ServiceModel

Namespace BPT00100ServiceRef
    
    ''' <summary>
    ''' The class both inherits ClientBase and implements the contract interface, so callers can
    ''' hold it as IBPT00100Service and still reach the Async/Completed members. DebuggerStepThrough
    ''' makes the debugger step over these members instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class BPT00100ServiceClient
        Inherits System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service)
        Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service
        
        ''' <summary>
        ''' Each operation owns three fields: a Begin adapter, an End adapter and a completion
        ''' callback for InvokeAsync. All start as Nothing, are filled by that operation's first
        ''' Async call on this instance, and are reused by every later call.
        ''' </summary>
        Private onBeginSvc_R_GetRecordDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' Converts the IAsyncResult into the Object array that ClientBase later exposes to the
        ''' completion callback as Results.
        ''' </summary>
        Private onEndSvc_R_GetRecordDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Receives the completion state as its only argument. InvokeAsync posts it through the
        ''' AsyncOperation it creates, so handlers run on the caller's synchronization context when
        ''' one exists.
        ''' </summary>
        Private onSvc_R_GetRecordCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Save's adapters move two arguments, the DTO and the CRUD mode, instead of the single
        ''' argument the other operations use.
        ''' </summary>
        Private onBeginSvc_R_SaveDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_SaveDelegate As EndOperationDelegate
        
        Private onSvc_R_SaveCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delete has no reply, so its End adapter yields Nothing and its event carries no result.
        ''' </summary>
        Private onBeginSvc_R_DeleteDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_DeleteDelegate As EndOperationDelegate
        
        Private onSvc_R_DeleteCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This operation takes a String rather than a DTO, so its Begin adapter casts slot 0 to
        ''' String.
        ''' </summary>
        Private onBegingetDefaultTermConditionDelegate As BeginOperationDelegate
        
        Private onEndgetDefaultTermConditionDelegate As EndOperationDelegate
        
        Private ongetDefaultTermConditionCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The reference-number operation takes a DTO and returns a DTO, the same shape as the
        ''' read.
        ''' </summary>
        Private onBegingetReferenceNoDelegate As BeginOperationDelegate
        
        Private onEndgetReferenceNoDelegate As EndOperationDelegate
        
        Private ongetReferenceNoCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The approve, reject, redraft and submit operations that follow all take one DTO and
        ''' return nothing.
        ''' </summary>
        Private onBegindoApproveProcessDelegate As BeginOperationDelegate
        
        Private onEnddoApproveProcessDelegate As EndOperationDelegate
        
        Private ondoApproveProcessCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegindoRejectProcessDelegate As BeginOperationDelegate
        
        Private onEnddoRejectProcessDelegate As EndOperationDelegate
        
        Private ondoRejectProcessCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegindoRedraftProcessDelegate As BeginOperationDelegate
        
        Private onEnddoRedraftProcessDelegate As EndOperationDelegate
        
        Private ondoRedraftProcessCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegindoSubmitProcessDelegate As BeginOperationDelegate
        
        Private onEnddoSubmitProcessDelegate As EndOperationDelegate
        
        Private ondoSubmitProcessCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This operation and checkEditFromTenantApps return Boolean, which passes through the
        ''' Object array boxed.
        ''' </summary>
        Private onBegingetEnableApproveRejectDelegate As BeginOperationDelegate
        
        Private onEndgetEnableApproveRejectDelegate As EndOperationDelegate
        
        Private ongetEnableApproveRejectCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegincheckEditFromTenantAppsDelegate As BeginOperationDelegate
        
        Private onEndcheckEditFromTenantAppsDelegate As EndOperationDelegate
        
        Private oncheckEditFromTenantAppsCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the one endpoint for this contract in the application's configuration. ClientBase
        ''' throws if it finds none, or more than one, for the contract.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks a named endpoint element from configuration. This is needed when several endpoints
        ''' serve the same contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the binding and settings of the named endpoint but sends to the given address
        ''' string instead of the configured one.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, except that the address is an EndpointAddress, which can
        ''' carry identity and headers as well as the URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code with no configuration lookup, so both the binding and
        ''' the address must be supplied.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised after Svc_R_GetRecordAsync finishes, whether it succeeded, failed or was
        ''' cancelled. Handlers should check Error before reading the result.
        ''' </summary>
        Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of Svc_R_GetRecordCompletedEventArgs)
        
        Public Event Svc_R_SaveCompleted As System.EventHandler(Of Svc_R_SaveCompletedEventArgs)
        
        ''' <summary>
        ''' Delete has no reply, so this event uses plain AsyncCompletedEventArgs, which has no
        ''' result member.
        ''' </summary>
        Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event getDefaultTermConditionCompleted As System.EventHandler(Of getDefaultTermConditionCompletedEventArgs)
        
        Public Event getReferenceNoCompleted As System.EventHandler(Of getReferenceNoCompletedEventArgs)
        
        ''' <summary>
        ''' Like Delete's, the four process events carry only the error, the cancel flag and the
        ''' user state.
        ''' </summary>
        Public Event doApproveProcessCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event doRejectProcessCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event doRedraftProcessCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event doSubmitProcessCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' The typed arguments of this event carry the Boolean returned by getEnableApproveReject.
        ''' </summary>
        Public Event getEnableApproveRejectCompleted As System.EventHandler(Of getEnableApproveRejectCompletedEventArgs)
        
        Public Event checkEditFromTenantAppsCompleted As System.EventHandler(Of checkEditFromTenantAppsCompletedEventArgs)
        
        ''' <summary>
        ''' Blocking read: the current thread waits on the channel until the reply DTO arrives, or
        ''' the channel throws, for example on a fault or a timeout.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As BPT00100DTO) As BPT00100DTO Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.Svc_R_GetRecord
            Return MyBase.Channel.Svc_R_GetRecord(poEntity)
        End Function
        
        ''' <summary>
        ''' Starts the read and returns at once. The caller must later pass the returned
        ''' IAsyncResult to EndSvc_R_GetRecord to get the DTO or the exception. The Advanced
        ''' browsable state keeps it out of default member lists.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As BPT00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.BeginSvc_R_GetRecord
            Return MyBase.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits until the call begun by BeginSvc_R_GetRecord completes, then returns the reply or
        ''' rethrows the failure. It must receive the IAsyncResult from that Begin call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As BPT00100DTO Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.EndSvc_R_GetRecord
            Return MyBase.Channel.EndSvc_R_GetRecord(result)
        End Function
        
        ''' <summary>
        ''' Begin adapter for InvokeAsync. Slot 0 of inValues must hold the DTO, as packed by
        ''' Svc_R_GetRecordAsync; any other type there makes the CType cast throw.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As BPT00100DTO = CType(inValues(0),BPT00100DTO)
            Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End adapter: wraps the single reply in a one-element array, so Results(0) is the DTO.
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPT00100DTO = Me.EndSvc_R_GetRecord(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion callback. state is the InvokeAsyncCompletedEventArgs that ClientBase built
        ''' from the End adapter's outcome.
        ''' </summary>
        Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
            ' Svc_R_GetRecordCompletedEvent is the hidden delegate field that VB creates for the
            ' event. With no handler attached, the outcome, including any error, is dropped.
            If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service).InvokeAsyncCompletedEventArgs)
                ' The whole Results array goes to the typed arguments, with the error, the cancel
                ' flag and the caller's token, so a handler can match replies to requests through
                ' UserState.
                RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Form without a token: forwards with userState set to Nothing.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As BPT00100DTO)
            Me.Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns right away; the outcome arrives through Svc_R_GetRecordCompleted. Concurrent
        ''' calls all raise that same event, so a distinct userState per call is what lets a handler
        ''' tell them apart.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As BPT00100DTO, ByVal userState As Object)
            ' Lazy creation of the three delegates. After the first call on this instance all
            ' three checks are false, and the cached delegates are reused.
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
            End If
            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
            End If
            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
            End If
            ' Packs the argument into the array the Begin adapter unpacks. An exception thrown by
            ' the End adapter is caught by InvokeAsync and reaches handlers as e.Error instead of
            ' being thrown here.
            MyBase.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking save: the CRUD mode travels with the DTO, and the service's reply DTO is
        ''' returned.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As BPT00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPT00100DTO Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.Svc_R_Save
            Return MyBase.Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function
        
        ''' <summary>
        ''' Each Begin must be paired with one EndSvc_R_Save on the IAsyncResult it returned.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Save(ByVal poEntity As BPT00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.BeginSvc_R_Save
            Return MyBase.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the saved DTO from the reply, or rethrows the failure of the call begun earlier.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As BPT00100DTO Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.EndSvc_R_Save
            Return MyBase.Channel.EndSvc_R_Save(result)
        End Function
        
        ''' <summary>
        ''' Expects inValues laid out as {entity, mode}. For Svc_R_SaveAsync(dto, mode), slot 0 is
        ''' dto and slot 1 is mode, which matches the array built in the Async overload.
        ''' </summary>
        Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As BPT00100DTO = CType(inValues(0),BPT00100DTO)
            ' CType unboxes the enum that was boxed when it went into the Object array.
            Dim poCRUDMode As R_Common.eCRUDMode = CType(inValues(1),R_Common.eCRUDMode)
            Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' As with the read, the reply DTO lands in Results(0).
        ''' </summary>
        Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPT00100DTO = Me.EndSvc_R_Save(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Forwards to Svc_R_SaveCompleted only when a handler is attached, passing on the Results
        ''' array and completion state unchanged.
        ''' </summary>
        Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Form without a token: forwards the entity and mode, with userState set to Nothing.
        ''' </summary>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As BPT00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
            Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub
        
        ''' <summary>
        ''' The array built below must keep the entity first and the mode second, because
        ''' OnBeginSvc_R_Save reads them by index.
        ''' </summary>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As BPT00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal userState As Object)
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
        ''' Blocking delete with no return value. Success is shown only by the absence of an
        ''' exception.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As BPT00100DTO) Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.Svc_R_Delete
            MyBase.Channel.Svc_R_Delete(poEntity)
        End Sub
        
        ''' <summary>
        ''' Starts the delete. The IAsyncResult must still be passed to EndSvc_R_Delete, because
        ''' that is where a failure surfaces.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Delete(ByVal poEntity As BPT00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.BeginSvc_R_Delete
            Return MyBase.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns nothing, but calling it is still required, since a failed call throws here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.EndSvc_R_Delete
            MyBase.Channel.EndSvc_R_Delete(result)
        End Sub
        
        ''' <summary>
        ''' Reads the entity from slot 0, as packed by Svc_R_DeleteAsync.
        ''' </summary>
        Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As BPT00100DTO = CType(inValues(0),BPT00100DTO)
            Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call so any failure is raised, then returns Nothing because there is no
        ''' reply to pass on.
        ''' </summary>
        Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
            Me.EndSvc_R_Delete(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Builds plain AsyncCompletedEventArgs and ignores e.Results, which is Nothing for this
        ''' operation.
        ''' </summary>
        Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Form without a token: forwards the entity with userState set to Nothing.
        ''' </summary>
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As BPT00100DTO)
            Me.Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Handlers of Svc_R_DeleteCompleted learn of success only from Error being Nothing and
        ''' Cancelled being False.
        ''' </summary>
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As BPT00100DTO, ByVal userState As Object)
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
        ''' Blocking call that sends a String parameter and receives a DTO.
        ''' </summary>
        Public Function getDefaultTermCondition(ByVal poParam As String) As BPT00100DTO Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.getDefaultTermCondition
            Return MyBase.Channel.getDefaultTermCondition(poParam)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetDefaultTermCondition(ByVal poParam As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.BegingetDefaultTermCondition
            Return MyBase.Channel.BegingetDefaultTermCondition(poParam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetDefaultTermCondition(ByVal result As System.IAsyncResult) As BPT00100DTO Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.EndgetDefaultTermCondition
            Return MyBase.Channel.EndgetDefaultTermCondition(result)
        End Function
        
        Private Function OnBegingetDefaultTermCondition(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' CType of Nothing to String yields Nothing, so a Nothing argument reaches the Begin
            ' call unchanged.
            Dim poParam As String = CType(inValues(0),String)
            Return Me.BegingetDefaultTermCondition(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The reply DTO goes into Results(0) for the typed event arguments.
        ''' </summary>
        Private Function OnEndgetDefaultTermCondition(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPT00100DTO = Me.EndgetDefaultTermCondition(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetDefaultTermConditionCompleted(ByVal state As Object)
            ' Raises getDefaultTermConditionCompleted only when a handler is attached; otherwise
            ' the reply is discarded.
            If (Not (Me.getDefaultTermConditionCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent getDefaultTermConditionCompleted(Me, New getDefaultTermConditionCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getDefaultTermConditionAsync(ByVal poParam As String)
            Me.getDefaultTermConditionAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-style form: the reply DTO arrives later through getDefaultTermConditionCompleted.
        ''' </summary>
        Public Overloads Sub getDefaultTermConditionAsync(ByVal poParam As String, ByVal userState As Object)
            If (Me.onBegingetDefaultTermConditionDelegate Is Nothing) Then
                Me.onBegingetDefaultTermConditionDelegate = AddressOf Me.OnBegingetDefaultTermCondition
            End If
            If (Me.onEndgetDefaultTermConditionDelegate Is Nothing) Then
                Me.onEndgetDefaultTermConditionDelegate = AddressOf Me.OnEndgetDefaultTermCondition
            End If
            If (Me.ongetDefaultTermConditionCompletedDelegate Is Nothing) Then
                Me.ongetDefaultTermConditionCompletedDelegate = AddressOf Me.OngetDefaultTermConditionCompleted
            End If
            ' The argument array holds just the String, matching the single read in
            ' OnBegingetDefaultTermCondition.
            MyBase.InvokeAsync(Me.onBegingetDefaultTermConditionDelegate, New Object() {poParam}, Me.onEndgetDefaultTermConditionDelegate, Me.ongetDefaultTermConditionCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking request that takes a DTO and returns a DTO from the service.
        ''' </summary>
        Public Function getReferenceNo(ByVal poParam As BPT00100DTO) As BPT00100DTO Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.getReferenceNo
            Return MyBase.Channel.getReferenceNo(poParam)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetReferenceNo(ByVal poParam As BPT00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.BegingetReferenceNo
            Return MyBase.Channel.BegingetReferenceNo(poParam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetReferenceNo(ByVal result As System.IAsyncResult) As BPT00100DTO Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.EndgetReferenceNo
            Return MyBase.Channel.EndgetReferenceNo(result)
        End Function
        
        ''' <summary>
        ''' Slot 0 is the DTO packed by getReferenceNoAsync.
        ''' </summary>
        Private Function OnBegingetReferenceNo(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As BPT00100DTO = CType(inValues(0),BPT00100DTO)
            Return Me.BegingetReferenceNo(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the reply DTO as the only element of the results array.
        ''' </summary>
        Private Function OnEndgetReferenceNo(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPT00100DTO = Me.EndgetReferenceNo(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetReferenceNoCompleted(ByVal state As Object)
            ' Skips building event arguments when no handler listens to getReferenceNoCompleted.
            If (Not (Me.getReferenceNoCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent getReferenceNoCompleted(Me, New getReferenceNoCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Form without a token: forwards with userState set to Nothing.
        ''' </summary>
        Public Overloads Sub getReferenceNoAsync(ByVal poParam As BPT00100DTO)
            Me.getReferenceNoAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' The reply DTO reaches handlers through getReferenceNoCompleted; the token passed here
        ''' comes back as UserState.
        ''' </summary>
        Public Overloads Sub getReferenceNoAsync(ByVal poParam As BPT00100DTO, ByVal userState As Object)
            If (Me.onBegingetReferenceNoDelegate Is Nothing) Then
                Me.onBegingetReferenceNoDelegate = AddressOf Me.OnBegingetReferenceNo
            End If
            If (Me.onEndgetReferenceNoDelegate Is Nothing) Then
                Me.onEndgetReferenceNoDelegate = AddressOf Me.OnEndgetReferenceNo
            End If
            If (Me.ongetReferenceNoCompletedDelegate Is Nothing) Then
                Me.ongetReferenceNoCompletedDelegate = AddressOf Me.OngetReferenceNoCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetReferenceNoDelegate, New Object() {poParam}, Me.onEndgetReferenceNoDelegate, Me.ongetReferenceNoCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call with no reply; as with delete, an exception is the only sign of failure.
        ''' </summary>
        Public Sub doApproveProcess(ByVal poParam As BPT00100DTO) Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.doApproveProcess
            MyBase.Channel.doApproveProcess(poParam)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegindoApproveProcess(ByVal poParam As BPT00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.BegindoApproveProcess
            Return MyBase.Channel.BegindoApproveProcess(poParam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EnddoApproveProcess(ByVal result As System.IAsyncResult) Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.EnddoApproveProcess
            MyBase.Channel.EnddoApproveProcess(result)
        End Sub
        
        ''' <summary>
        ''' Reads the DTO from slot 0, as packed by doApproveProcessAsync.
        ''' </summary>
        Private Function OnBegindoApproveProcess(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As BPT00100DTO = CType(inValues(0),BPT00100DTO)
            Return Me.BegindoApproveProcess(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Has no reply to pack, so it returns Nothing once End has had the chance to throw.
        ''' </summary>
        Private Function OnEnddoApproveProcess(ByVal result As System.IAsyncResult) As Object()
            Me.EnddoApproveProcess(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Raises plain completion arguments, since only Error, Cancelled and UserState matter for
        ''' this operation.
        ''' </summary>
        Private Sub OndoApproveProcessCompleted(ByVal state As Object)
            If (Not (Me.doApproveProcessCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent doApproveProcessCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub doApproveProcessAsync(ByVal poParam As BPT00100DTO)
            Me.doApproveProcessAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-style approval: completion, success or failure, is reported only through
        ''' doApproveProcessCompleted.
        ''' </summary>
        Public Overloads Sub doApproveProcessAsync(ByVal poParam As BPT00100DTO, ByVal userState As Object)
            If (Me.onBegindoApproveProcessDelegate Is Nothing) Then
                Me.onBegindoApproveProcessDelegate = AddressOf Me.OnBegindoApproveProcess
            End If
            If (Me.onEnddoApproveProcessDelegate Is Nothing) Then
                Me.onEnddoApproveProcessDelegate = AddressOf Me.OnEnddoApproveProcess
            End If
            If (Me.ondoApproveProcessCompletedDelegate Is Nothing) Then
                Me.ondoApproveProcessCompletedDelegate = AddressOf Me.OndoApproveProcessCompleted
            End If
            MyBase.InvokeAsync(Me.onBegindoApproveProcessDelegate, New Object() {poParam}, Me.onEnddoApproveProcessDelegate, Me.ondoApproveProcessCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking reject call, with the same no-reply shape as approve.
        ''' </summary>
        Public Sub doRejectProcess(ByVal poParam As BPT00100DTO) Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.doRejectProcess
            MyBase.Channel.doRejectProcess(poParam)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegindoRejectProcess(ByVal poParam As BPT00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.BegindoRejectProcess
            Return MyBase.Channel.BegindoRejectProcess(poParam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EnddoRejectProcess(ByVal result As System.IAsyncResult) Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.EnddoRejectProcess
            MyBase.Channel.EnddoRejectProcess(result)
        End Sub
        
        Private Function OnBegindoRejectProcess(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As BPT00100DTO = CType(inValues(0),BPT00100DTO)
            Return Me.BegindoRejectProcess(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Calls End so a failed reject reaches e.Error, then returns Nothing as there is no reply.
        ''' </summary>
        Private Function OnEnddoRejectProcess(ByVal result As System.IAsyncResult) As Object()
            Me.EnddoRejectProcess(result)
            Return Nothing
        End Function
        
        Private Sub OndoRejectProcessCompleted(ByVal state As Object)
            ' Passes only the error, cancel flag and token to doRejectProcessCompleted handlers.
            If (Not (Me.doRejectProcessCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent doRejectProcessCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub doRejectProcessAsync(ByVal poParam As BPT00100DTO)
            Me.doRejectProcessAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-style reject: the outcome arrives through doRejectProcessCompleted.
        ''' </summary>
        Public Overloads Sub doRejectProcessAsync(ByVal poParam As BPT00100DTO, ByVal userState As Object)
            If (Me.onBegindoRejectProcessDelegate Is Nothing) Then
                Me.onBegindoRejectProcessDelegate = AddressOf Me.OnBegindoRejectProcess
            End If
            If (Me.onEnddoRejectProcessDelegate Is Nothing) Then
                Me.onEnddoRejectProcessDelegate = AddressOf Me.OnEnddoRejectProcess
            End If
            If (Me.ondoRejectProcessCompletedDelegate Is Nothing) Then
                Me.ondoRejectProcessCompletedDelegate = AddressOf Me.OndoRejectProcessCompleted
            End If
            MyBase.InvokeAsync(Me.onBegindoRejectProcessDelegate, New Object() {poParam}, Me.onEnddoRejectProcessDelegate, Me.ondoRejectProcessCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking redraft call: no reply, failures throw.
        ''' </summary>
        Public Sub doRedraftProcess(ByVal poParam As BPT00100DTO) Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.doRedraftProcess
            MyBase.Channel.doRedraftProcess(poParam)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegindoRedraftProcess(ByVal poParam As BPT00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.BegindoRedraftProcess
            Return MyBase.Channel.BegindoRedraftProcess(poParam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EnddoRedraftProcess(ByVal result As System.IAsyncResult) Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.EnddoRedraftProcess
            MyBase.Channel.EnddoRedraftProcess(result)
        End Sub
        
        Private Function OnBegindoRedraftProcess(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As BPT00100DTO = CType(inValues(0),BPT00100DTO)
            Return Me.BegindoRedraftProcess(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the redraft so a failure is captured, and returns Nothing because nothing comes
        ''' back.
        ''' </summary>
        Private Function OnEnddoRedraftProcess(ByVal result As System.IAsyncResult) As Object()
            Me.EnddoRedraftProcess(result)
            Return Nothing
        End Function
        
        Private Sub OndoRedraftProcessCompleted(ByVal state As Object)
            ' Raises doRedraftProcessCompleted with plain arguments, and only when a handler is
            ' attached.
            If (Not (Me.doRedraftProcessCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent doRedraftProcessCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub doRedraftProcessAsync(ByVal poParam As BPT00100DTO)
            Me.doRedraftProcessAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-style redraft: the outcome arrives through doRedraftProcessCompleted, tagged with
        ''' this userState.
        ''' </summary>
        Public Overloads Sub doRedraftProcessAsync(ByVal poParam As BPT00100DTO, ByVal userState As Object)
            If (Me.onBegindoRedraftProcessDelegate Is Nothing) Then
                Me.onBegindoRedraftProcessDelegate = AddressOf Me.OnBegindoRedraftProcess
            End If
            If (Me.onEnddoRedraftProcessDelegate Is Nothing) Then
                Me.onEnddoRedraftProcessDelegate = AddressOf Me.OnEnddoRedraftProcess
            End If
            If (Me.ondoRedraftProcessCompletedDelegate Is Nothing) Then
                Me.ondoRedraftProcessCompletedDelegate = AddressOf Me.OndoRedraftProcessCompleted
            End If
            MyBase.InvokeAsync(Me.onBegindoRedraftProcessDelegate, New Object() {poParam}, Me.onEnddoRedraftProcessDelegate, Me.ondoRedraftProcessCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking submit call: no reply, failures throw.
        ''' </summary>
        Public Sub doSubmitProcess(ByVal poParam As BPT00100DTO) Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.doSubmitProcess
            MyBase.Channel.doSubmitProcess(poParam)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegindoSubmitProcess(ByVal poParam As BPT00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.BegindoSubmitProcess
            Return MyBase.Channel.BegindoSubmitProcess(poParam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EnddoSubmitProcess(ByVal result As System.IAsyncResult) Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.EnddoSubmitProcess
            MyBase.Channel.EnddoSubmitProcess(result)
        End Sub
        
        Private Function OnBegindoSubmitProcess(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As BPT00100DTO = CType(inValues(0),BPT00100DTO)
            Return Me.BegindoSubmitProcess(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the submit so a failure is captured, then returns Nothing for the empty reply.
        ''' </summary>
        Private Function OnEnddoSubmitProcess(ByVal result As System.IAsyncResult) As Object()
            Me.EnddoSubmitProcess(result)
            Return Nothing
        End Function
        
        Private Sub OndoSubmitProcessCompleted(ByVal state As Object)
            ' Raises doSubmitProcessCompleted with plain arguments, and only when a handler is
            ' attached.
            If (Not (Me.doSubmitProcessCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent doSubmitProcessCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub doSubmitProcessAsync(ByVal poParam As BPT00100DTO)
            Me.doSubmitProcessAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-style submit: the outcome arrives through doSubmitProcessCompleted.
        ''' </summary>
        Public Overloads Sub doSubmitProcessAsync(ByVal poParam As BPT00100DTO, ByVal userState As Object)
            If (Me.onBegindoSubmitProcessDelegate Is Nothing) Then
                Me.onBegindoSubmitProcessDelegate = AddressOf Me.OnBegindoSubmitProcess
            End If
            If (Me.onEnddoSubmitProcessDelegate Is Nothing) Then
                Me.onEnddoSubmitProcessDelegate = AddressOf Me.OnEnddoSubmitProcess
            End If
            If (Me.ondoSubmitProcessCompletedDelegate Is Nothing) Then
                Me.ondoSubmitProcessCompletedDelegate = AddressOf Me.OndoSubmitProcessCompleted
            End If
            MyBase.InvokeAsync(Me.onBegindoSubmitProcessDelegate, New Object() {poParam}, Me.onEnddoSubmitProcessDelegate, Me.ondoSubmitProcessCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call that sends a String parameter and returns the service's Boolean answer.
        ''' </summary>
        Public Function getEnableApproveReject(ByVal poParam As String) As Boolean Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.getEnableApproveReject
            Return MyBase.Channel.getEnableApproveReject(poParam)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetEnableApproveReject(ByVal poParam As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.BegingetEnableApproveReject
            Return MyBase.Channel.BegingetEnableApproveReject(poParam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetEnableApproveReject(ByVal result As System.IAsyncResult) As Boolean Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.EndgetEnableApproveReject
            Return MyBase.Channel.EndgetEnableApproveReject(result)
        End Function
        
        Private Function OnBegingetEnableApproveReject(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Slot 0 holds the String packed by getEnableApproveRejectAsync.
            Dim poParam As String = CType(inValues(0),String)
            Return Me.BegingetEnableApproveReject(poParam, callback, asyncState)
        End Function
        
        Private Function OnEndgetEnableApproveReject(ByVal result As System.IAsyncResult) As Object()
            ' The Boolean is boxed into the array, so Results(0) holds True or False as an Object.
            Dim retVal As Boolean = Me.EndgetEnableApproveReject(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetEnableApproveRejectCompleted(ByVal state As Object)
            ' Raises getEnableApproveRejectCompleted with the Results array only when a handler is
            ' attached.
            If (Not (Me.getEnableApproveRejectCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent getEnableApproveRejectCompleted(Me, New getEnableApproveRejectCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getEnableApproveRejectAsync(ByVal poParam As String)
            Me.getEnableApproveRejectAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-style form: handlers read the Boolean from getEnableApproveRejectCompleted's
        ''' arguments after checking Error.
        ''' </summary>
        Public Overloads Sub getEnableApproveRejectAsync(ByVal poParam As String, ByVal userState As Object)
            If (Me.onBegingetEnableApproveRejectDelegate Is Nothing) Then
                Me.onBegingetEnableApproveRejectDelegate = AddressOf Me.OnBegingetEnableApproveReject
            End If
            If (Me.onEndgetEnableApproveRejectDelegate Is Nothing) Then
                Me.onEndgetEnableApproveRejectDelegate = AddressOf Me.OnEndgetEnableApproveReject
            End If
            If (Me.ongetEnableApproveRejectCompletedDelegate Is Nothing) Then
                Me.ongetEnableApproveRejectCompletedDelegate = AddressOf Me.OngetEnableApproveRejectCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetEnableApproveRejectDelegate, New Object() {poParam}, Me.onEndgetEnableApproveRejectDelegate, Me.ongetEnableApproveRejectCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call that sends a DTO and returns the service's Boolean answer.
        ''' </summary>
        Public Function checkEditFromTenantApps(ByVal poParam As BPT00100DTO) As Boolean Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.checkEditFromTenantApps
            Return MyBase.Channel.checkEditFromTenantApps(poParam)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegincheckEditFromTenantApps(ByVal poParam As BPT00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.BegincheckEditFromTenantApps
            Return MyBase.Channel.BegincheckEditFromTenantApps(poParam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndcheckEditFromTenantApps(ByVal result As System.IAsyncResult) As Boolean Implements BPT00100Front.BPT00100ServiceRef.IBPT00100Service.EndcheckEditFromTenantApps
            Return MyBase.Channel.EndcheckEditFromTenantApps(result)
        End Function
        
        Private Function OnBegincheckEditFromTenantApps(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Slot 0 holds the DTO packed by checkEditFromTenantAppsAsync.
            Dim poParam As BPT00100DTO = CType(inValues(0),BPT00100DTO)
            Return Me.BegincheckEditFromTenantApps(poParam, callback, asyncState)
        End Function
        
        Private Function OnEndcheckEditFromTenantApps(ByVal result As System.IAsyncResult) As Object()
            ' Boxes the Boolean reply as the only element of the results array.
            Dim retVal As Boolean = Me.EndcheckEditFromTenantApps(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OncheckEditFromTenantAppsCompleted(ByVal state As Object)
            ' Raises checkEditFromTenantAppsCompleted, passing the Results array, only when a
            ' handler is attached.
            If (Not (Me.checkEditFromTenantAppsCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100ServiceRef.IBPT00100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent checkEditFromTenantAppsCompleted(Me, New checkEditFromTenantAppsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub checkEditFromTenantAppsAsync(ByVal poParam As BPT00100DTO)
            Me.checkEditFromTenantAppsAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-style form: the Boolean comes back through checkEditFromTenantAppsCompleted, with
        ''' this userState as its token.
        ''' </summary>
        Public Overloads Sub checkEditFromTenantAppsAsync(ByVal poParam As BPT00100DTO, ByVal userState As Object)
            If (Me.onBegincheckEditFromTenantAppsDelegate Is Nothing) Then
                Me.onBegincheckEditFromTenantAppsDelegate = AddressOf Me.OnBegincheckEditFromTenantApps
            End If
            If (Me.onEndcheckEditFromTenantAppsDelegate Is Nothing) Then
                Me.onEndcheckEditFromTenantAppsDelegate = AddressOf Me.OnEndcheckEditFromTenantApps
            End If
            If (Me.oncheckEditFromTenantAppsCompletedDelegate Is Nothing) Then
                Me.oncheckEditFromTenantAppsCompletedDelegate = AddressOf Me.OncheckEditFromTenantAppsCompleted
            End If
            ' Same InvokeAsync wiring as the other operations, using the cached adapters for this
            ' check.
            MyBase.InvokeAsync(Me.onBegincheckEditFromTenantAppsDelegate, New Object() {poParam}, Me.onEndcheckEditFromTenantAppsDelegate, Me.oncheckEditFromTenantAppsCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
