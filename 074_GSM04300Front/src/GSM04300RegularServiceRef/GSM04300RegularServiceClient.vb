' Gives client code access to the IGSM04300RegularService operations, each in three styles: a
' blocking call, a Begin/End pair, and an event-based Async method paired with a Completed event.
' The blocking and Begin/End members pass straight through to the channel owned by the ClientBase
' parent. On first use, each Async method stores three delegates in instance fields, then passes
' them with a packed argument array to InvokeAsync. InvokeAsync calls the OnBegin adapter, which
' unpacks the array and calls Begin. When the call ends, it calls OnEnd, which calls End and
' repacks the result, and then the OnCompleted handler, which raises the public event. The order
' in which each Async method packs its array must match the indexes its OnBegin adapter reads
' back.
Namespace GSM04300RegularServiceRef
    
    ''' <summary>
    ''' Proxy for one service contract. Each instance owns a single channel, the cached
    ''' per-operation delegates and the event subscriptions, so all of these live as long as the
    ''' instance. The DebuggerStepThrough attribute keeps the debugger from stepping into these
    ''' pass-through members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GSM04300RegularServiceClient
        Inherits System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService)
        Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService
        
        ''' <summary>
        ''' Begin adapter for Svc_R_GetRecord. It stays Nothing until the first Svc_R_GetRecordAsync
        ''' call creates it, and that same delegate is reused by every later call on this instance.
        ''' </summary>
        Private onBeginSvc_R_GetRecordDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' End adapter for Svc_R_GetRecord, created lazily alongside the Begin adapter; InvokeAsync
        ''' calls it to turn the finished IAsyncResult into a result array.
        ''' </summary>
        Private onEndSvc_R_GetRecordDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Completion callback for Svc_R_GetRecord; InvokeAsync posts it through the captured
        ''' synchronization context so the public event can be raised there.
        ''' </summary>
        Private onSvc_R_GetRecordCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Begin, End and Completed delegates for Svc_R_Save, filled on the first Svc_R_SaveAsync
        ''' call in the same way as the Svc_R_GetRecord set.
        ''' </summary>
        Private onBeginSvc_R_SaveDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_SaveDelegate As EndOperationDelegate
        
        Private onSvc_R_SaveCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegates for Svc_R_Delete; its End adapter produces no result array because the
        ''' operation returns nothing.
        ''' </summary>
        Private onBeginSvc_R_DeleteDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_DeleteDelegate As EndOperationDelegate
        
        Private onSvc_R_DeleteCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegates for GetCurrency, created lazily by GetCurrencyAsync and kept for the lifetime
        ''' of the client.
        ''' </summary>
        Private onBeginGetCurrencyDelegate As BeginOperationDelegate
        
        Private onEndGetCurrencyDelegate As EndOperationDelegate
        
        Private onGetCurrencyCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegates for Dummy, whose Begin adapter unpacks three arguments instead of one.
        ''' </summary>
        Private onBeginDummyDelegate As BeginOperationDelegate
        
        Private onEndDummyDelegate As EndOperationDelegate
        
        Private onDummyCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegates for Deactivate, filled in lazily by DeactivateAsync on its first call.
        ''' </summary>
        Private onBeginDeactivateDelegate As BeginOperationDelegate
        
        Private onEndDeactivateDelegate As EndOperationDelegate
        
        Private onDeactivateCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegates for CheckEnabledPrdctName, cached after the first CheckEnabledPrdctNameAsync
        ''' call.
        ''' </summary>
        Private onBeginCheckEnabledPrdctNameDelegate As BeginOperationDelegate
        
        Private onEndCheckEnabledPrdctNameDelegate As EndOperationDelegate
        
        Private onCheckEnabledPrdctNameCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegates for CheckEnabledRpclmntCost; its End adapter boxes an Integer result into the
        ''' array.
        ''' </summary>
        Private onBeginCheckEnabledRpclmntCostDelegate As BeginOperationDelegate
        
        Private onEndCheckEnabledRpclmntCostDelegate As EndOperationDelegate
        
        Private onCheckEnabledRpclmntCostCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegates for AddSRReqMaster, created lazily by AddSRReqMasterAsync.
        ''' </summary>
        Private onBeginAddSRReqMasterDelegate As BeginOperationDelegate
        
        Private onEndAddSRReqMasterDelegate As EndOperationDelegate
        
        Private onAddSRReqMasterCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegates for AddPJReqMaster, created lazily by AddPJReqMasterAsync.
        ''' </summary>
        Private onBeginAddPJReqMasterDelegate As BeginOperationDelegate
        
        Private onEndAddPJReqMasterDelegate As EndOperationDelegate
        
        Private onAddPJReqMasterCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegates for PrdctIdLostFocus, created lazily by PrdctIdLostFocusAsync.
        ''' </summary>
        Private onBeginPrdctIdLostFocusDelegate As BeginOperationDelegate
        
        Private onEndPrdctIdLostFocusDelegate As EndOperationDelegate
        
        Private onPrdctIdLostFocusCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegates for CheckJournalGroup, whose End adapter boxes an Integer result like the
        ''' CheckEnabledRpclmntCost set.
        ''' </summary>
        Private onBeginCheckJournalGroupDelegate As BeginOperationDelegate
        
        Private onEndCheckJournalGroupDelegate As EndOperationDelegate
        
        Private onCheckJournalGroupCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the one endpoint configured for this contract in the application config. ClientBase
        ''' throws when the config has no endpoint, or more than one, for the contract.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Chooses the named endpoint from the application config, so one config file can hold
        ''' several endpoints for this contract and pick between them by name.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Reads the named endpoint from config but replaces its address with the given URI string;
        ''' binding and behaviors still come from the config entry.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but takes an EndpointAddress, which can also carry identity
        ''' and address headers along with the URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code from the binding and address, without reading any
        ''' endpoint from the application config.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised from OnSvc_R_GetRecordCompleted when a Svc_R_GetRecordAsync call finishes,
        ''' whether it succeeded, failed or was cancelled. A failure arrives in the args' Error
        ''' rather than as a thrown exception.
        ''' </summary>
        Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of GSM04300Front.GSM04300RegularServiceRef.Svc_R_GetRecordCompletedEventArgs)
        
        ''' <summary>
        ''' Raised when Svc_R_SaveAsync finishes; the args are built from the one-element result
        ''' array produced by OnEndSvc_R_Save.
        ''' </summary>
        Public Event Svc_R_SaveCompleted As System.EventHandler(Of GSM04300Front.GSM04300RegularServiceRef.Svc_R_SaveCompletedEventArgs)
        
        ''' <summary>
        ''' Uses plain AsyncCompletedEventArgs because Svc_R_Delete has no return value, so handlers
        ''' get only Error, Cancelled and UserState.
        ''' </summary>
        Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' Raised when GetCurrencyAsync finishes, carrying the returned GSM04300DTO inside the
        ''' event-specific args.
        ''' </summary>
        Public Event GetCurrencyCompleted As System.EventHandler(Of GSM04300Front.GSM04300RegularServiceRef.GetCurrencyCompletedEventArgs)
        
        ''' <summary>
        ''' Raised when DummyAsync finishes; the result it carries is typed Object.
        ''' </summary>
        Public Event DummyCompleted As System.EventHandler(Of GSM04300Front.GSM04300RegularServiceRef.DummyCompletedEventArgs)
        
        ''' <summary>
        ''' Raised when DeactivateAsync finishes; its args receive the Object returned by the
        ''' service.
        ''' </summary>
        Public Event DeactivateCompleted As System.EventHandler(Of GSM04300Front.GSM04300RegularServiceRef.DeactivateCompletedEventArgs)
        
        ''' <summary>
        ''' Raised when CheckEnabledPrdctNameAsync finishes, carrying the returned GSM04300DTO.
        ''' </summary>
        Public Event CheckEnabledPrdctNameCompleted As System.EventHandler(Of GSM04300Front.GSM04300RegularServiceRef.CheckEnabledPrdctNameCompletedEventArgs)
        
        ''' <summary>
        ''' Raised when CheckEnabledRpclmntCostAsync finishes; the Integer result reaches the args
        ''' as a boxed value inside e.Results.
        ''' </summary>
        Public Event CheckEnabledRpclmntCostCompleted As System.EventHandler(Of GSM04300Front.GSM04300RegularServiceRef.CheckEnabledRpclmntCostCompletedEventArgs)
        
        ''' <summary>
        ''' Raised when AddSRReqMasterAsync finishes, carrying the Object the service returned.
        ''' </summary>
        Public Event AddSRReqMasterCompleted As System.EventHandler(Of GSM04300Front.GSM04300RegularServiceRef.AddSRReqMasterCompletedEventArgs)
        
        ''' <summary>
        ''' Raised when AddPJReqMasterAsync finishes, carrying the Object the service returned.
        ''' </summary>
        Public Event AddPJReqMasterCompleted As System.EventHandler(Of GSM04300Front.GSM04300RegularServiceRef.AddPJReqMasterCompletedEventArgs)
        
        ''' <summary>
        ''' Raised when PrdctIdLostFocusAsync finishes, carrying the returned GSM04300DTO.
        ''' </summary>
        Public Event PrdctIdLostFocusCompleted As System.EventHandler(Of GSM04300Front.GSM04300RegularServiceRef.PrdctIdLostFocusCompletedEventArgs)
        
        ''' <summary>
        ''' Raised when CheckJournalGroupAsync finishes; like CheckEnabledRpclmntCost, the Integer
        ''' result travels boxed in e.Results.
        ''' </summary>
        Public Event CheckJournalGroupCompleted As System.EventHandler(Of GSM04300Front.GSM04300RegularServiceRef.CheckJournalGroupCompletedEventArgs)
        
        ''' <summary>
        ''' Blocking call. It serializes poEntity, sends it over the channel and waits for the
        ''' reply. A service fault or transport error is thrown to the caller, and the returned DTO
        ''' is a newly deserialized object, not poEntity itself.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO) As GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.Svc_R_GetRecord
            Return MyBase.Channel.Svc_R_GetRecord(poEntity)
        End Function
        
        ''' <summary>
        ''' Starts the call without blocking. The returned IAsyncResult must later be passed to
        ''' EndSvc_R_GetRecord on this same client to collect the record or the error. The Advanced
        ''' attribute hides the member from default IntelliSense lists.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.BeginSvc_R_GetRecord
            Return MyBase.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes a call started by BeginSvc_R_GetRecord. It blocks if the reply has not arrived
        ''' yet, and rethrows any exception the call produced.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.EndSvc_R_GetRecord
            Return MyBase.Channel.EndSvc_R_GetRecord(result)
        End Function
        
        ''' <summary>
        ''' Adapter with the signature InvokeAsync expects. inValues is the array built in
        ''' Svc_R_GetRecordAsync, so index 0 holds poEntity; anything of another type there makes
        ''' CType throw InvalidCastException.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO
            poEntity = CType(inValues(0),GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO)
            Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' InvokeAsync calls this once the call has ended. It wraps the single GSM04300ConDTO
        ''' result in a one-element array, which InvokeAsync then exposes as e.Results.
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO
            retVal = Me.EndSvc_R_GetRecord(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' InvokeAsync runs this through the synchronization context it captured when the call
        ''' started, so with a UI context the event is raised on the UI thread. Testing the hidden
        ''' event backing field skips building args when nobody has subscribed.
        ''' </summary>
        Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
                ' state is the InvokeAsyncCompletedEventArgs built by InvokeAsync. Its Results is
                ' the array from OnEndSvc_R_GetRecord, and its Error holds any exception
                ' EndSvc_R_GetRecord threw.
                Dim e As System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload without user state, so handlers see UserState as Nothing and cannot tell
        ''' overlapping calls apart by it.
        ''' </summary>
        Public Sub Svc_R_GetRecordAsync(ByVal poEntity As GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO)
            Me.Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based entry point. It returns at once, and the outcome arrives through
        ''' Svc_R_GetRecordCompleted. userState comes back unchanged in e.UserState, so a handler
        ''' can match a completion to the call that started it.
        ''' </summary>
        Public Sub Svc_R_GetRecordAsync(ByVal poEntity As GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO, ByVal userState As Object)
            ' Each of the three delegates is built only when its field is still Nothing, so the
            ' first call allocates them and every later call on this instance reuses them.
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
            End If
            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
            End If
            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
            End If
            ' poEntity is packed at index 0 because OnBeginSvc_R_GetRecord reads it from there;
            ' the End and Completed delegates are then chained by InvokeAsync in that order.
            Me.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate,  _
                    New Object() {poEntity},  _
                    Me.onEndSvc_R_GetRecordDelegate,  _
                    Me.onSvc_R_GetRecordCompletedDelegate,  _
                    userState)
        End Sub
        
        ''' <summary>
        ''' Blocking save. It sends the entity together with the CRUD mode and waits for the reply,
        ''' which is a separate deserialized DTO; any change the service makes shows up only in that
        ''' return value.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.Svc_R_Save
            Return MyBase.Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function
        
        ''' <summary>
        ''' Starts the save without blocking; pass the returned IAsyncResult to EndSvc_R_Save to get
        ''' the saved DTO or the failure.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Save(ByVal poEntity As GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.BeginSvc_R_Save
            Return MyBase.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the result of BeginSvc_R_Save, blocking until the reply arrives and rethrowing
        ''' any fault from the service.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.EndSvc_R_Save
            Return MyBase.Channel.EndSvc_R_Save(result)
        End Function
        
        ''' <summary>
        ''' Reads two slots matching the array {poEntity, poCRUDMode} built in Svc_R_SaveAsync:
        ''' index 0 is the entity and index 1 is the mode. Swapping them in either place would make
        ''' the casts fail.
        ''' </summary>
        Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO
            poEntity = CType(inValues(0),GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO)
            ' The eCRUDMode value was boxed when it was stored in the Object array, so CType
            ' unboxes it back to the enum before the call.
            Dim poCRUDMode As R_Common.eCRUDMode
            poCRUDMode = CType(inValues(1),R_Common.eCRUDMode)
            Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the saved DTO returned by EndSvc_R_Save into a one-element array for InvokeAsync.
        ''' </summary>
        Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO
            retVal = Me.EndSvc_R_Save(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises Svc_R_SaveCompleted on the captured context, and only when at least one handler
        ''' is attached.
        ''' </summary>
        Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
                ' The Results, Error, Cancelled and UserState from InvokeAsync are copied into
                ' Svc_R_SaveCompletedEventArgs unchanged.
                Dim e As System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Save without user state; completions are reported with UserState set to Nothing.
        ''' </summary>
        Public Sub Svc_R_SaveAsync(ByVal poEntity As GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO, ByVal poCRUDMode As R_Common.eCRUDMode)
            Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking save. The outcome, including any error, arrives through Svc_R_SaveCompleted
        ''' instead of being thrown here.
        ''' </summary>
        Public Sub Svc_R_SaveAsync(ByVal poEntity As GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal userState As Object)
            ' The delegates are created lazily, and only once per client instance.
            If (Me.onBeginSvc_R_SaveDelegate Is Nothing) Then
                Me.onBeginSvc_R_SaveDelegate = AddressOf Me.OnBeginSvc_R_Save
            End If
            If (Me.onEndSvc_R_SaveDelegate Is Nothing) Then
                Me.onEndSvc_R_SaveDelegate = AddressOf Me.OnEndSvc_R_Save
            End If
            If (Me.onSvc_R_SaveCompletedDelegate Is Nothing) Then
                Me.onSvc_R_SaveCompletedDelegate = AddressOf Me.OnSvc_R_SaveCompleted
            End If
            ' Packs the arguments in the order OnBeginSvc_R_Save reads them. For example, an
            ' entity and a mode are stored as element 0 and element 1 of a two-element array.
            Me.InvokeAsync(Me.onBeginSvc_R_SaveDelegate,  _
                    New Object() {poEntity, poCRUDMode},  _
                    Me.onEndSvc_R_SaveDelegate,  _
                    Me.onSvc_R_SaveCompletedDelegate,  _
                    userState)
        End Sub
        
        ''' <summary>
        ''' Void operation. It reports success only by returning without an exception; a fault from
        ''' the service is thrown here.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO) Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.Svc_R_Delete
            MyBase.Channel.Svc_R_Delete(poEntity)
        End Sub
        
        ''' <summary>
        ''' Starts the delete without blocking; EndSvc_R_Delete must be called with the returned
        ''' IAsyncResult to learn whether it failed.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Delete(ByVal poEntity As GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.BeginSvc_R_Delete
            Return MyBase.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the delete; there is no value to return, but a failure of the call is rethrown
        ''' here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.EndSvc_R_Delete
            MyBase.Channel.EndSvc_R_Delete(result)
        End Sub
        
        ''' <summary>
        ''' Unpacks the single entity from index 0 of the array built by Svc_R_DeleteAsync.
        ''' </summary>
        Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO
            poEntity = CType(inValues(0),GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO)
            Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' There is no result to pass on, so Nothing is returned. e.Results is then Nothing, which
        ''' is why OnSvc_R_DeleteCompleted never reads it.
        ''' </summary>
        Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
            Me.EndSvc_R_Delete(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Raises Svc_R_DeleteCompleted when handlers exist, using base AsyncCompletedEventArgs
        ''' without any result.
        ''' </summary>
        Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs)
                ' Only Error, Cancelled and UserState are forwarded; e.Results is left out because
                ' the operation returns nothing.
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Delete without user state; handlers receive UserState as Nothing.
        ''' </summary>
        Public Sub Svc_R_DeleteAsync(ByVal poEntity As GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO)
            Me.Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking delete. Completion, including errors, is reported only through
        ''' Svc_R_DeleteCompleted.
        ''' </summary>
        Public Sub Svc_R_DeleteAsync(ByVal poEntity As GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO, ByVal userState As Object)
            ' The delegates are built once per instance on first use and kept for reuse.
            If (Me.onBeginSvc_R_DeleteDelegate Is Nothing) Then
                Me.onBeginSvc_R_DeleteDelegate = AddressOf Me.OnBeginSvc_R_Delete
            End If
            If (Me.onEndSvc_R_DeleteDelegate Is Nothing) Then
                Me.onEndSvc_R_DeleteDelegate = AddressOf Me.OnEndSvc_R_Delete
            End If
            If (Me.onSvc_R_DeleteCompletedDelegate Is Nothing) Then
                Me.onSvc_R_DeleteCompletedDelegate = AddressOf Me.OnSvc_R_DeleteCompleted
            End If
            ' The entity goes at index 0, where OnBeginSvc_R_Delete reads it.
            Me.InvokeAsync(Me.onBeginSvc_R_DeleteDelegate,  _
                    New Object() {poEntity},  _
                    Me.onEndSvc_R_DeleteDelegate,  _
                    Me.onSvc_R_DeleteCompletedDelegate,  _
                    userState)
        End Sub
        
        ''' <summary>
        ''' Round-trips a GSM04300DTO. poParam is serialized and the reply is a separate instance,
        ''' so values the service fills in appear only in the returned object.
        ''' </summary>
        Public Function GetCurrency(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO) As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.GetCurrency
            Return MyBase.Channel.GetCurrency(poParam)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of GetCurrency; pair every call with EndGetCurrency on the same
        ''' client.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCurrency(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.BeginGetCurrency
            Return MyBase.Channel.BeginGetCurrency(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the DTO from the finished GetCurrency call, or rethrows its failure.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCurrency(ByVal result As System.IAsyncResult) As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.EndGetCurrency
            Return MyBase.Channel.EndGetCurrency(result)
        End Function
        
        ''' <summary>
        ''' Takes the parameter from index 0 of the array packed by GetCurrencyAsync.
        ''' </summary>
        Private Function OnBeginGetCurrency(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO
            poParam = CType(inValues(0),GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO)
            Return Me.BeginGetCurrency(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the returned DTO as the sole element of the result array.
        ''' </summary>
        Private Function OnEndGetCurrency(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO
            retVal = Me.EndGetCurrency(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetCurrencyCompleted on the context captured by InvokeAsync, and skips the work
        ''' when nothing is subscribed.
        ''' </summary>
        Private Sub OnGetCurrencyCompleted(ByVal state As Object)
            If (Not (Me.GetCurrencyCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCurrencyCompleted(Me, New GetCurrencyCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetCurrency without user state; UserState in the completion args is Nothing.
        ''' </summary>
        Public Sub GetCurrencyAsync(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO)
            Me.GetCurrencyAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GetCurrency and returns immediately; the result is delivered by
        ''' GetCurrencyCompleted.
        ''' </summary>
        Public Sub GetCurrencyAsync(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO, ByVal userState As Object)
            ' The delegates are created only on the first call and cached in fields.
            If (Me.onBeginGetCurrencyDelegate Is Nothing) Then
                Me.onBeginGetCurrencyDelegate = AddressOf Me.OnBeginGetCurrency
            End If
            If (Me.onEndGetCurrencyDelegate Is Nothing) Then
                Me.onEndGetCurrencyDelegate = AddressOf Me.OnEndGetCurrency
            End If
            If (Me.onGetCurrencyCompletedDelegate Is Nothing) Then
                Me.onGetCurrencyCompletedDelegate = AddressOf Me.OnGetCurrencyCompleted
            End If
            ' A one-element array, with poParam at index 0 as OnBeginGetCurrency expects.
            Me.InvokeAsync(Me.onBeginGetCurrencyDelegate,  _
                    New Object() {poParam},  _
                    Me.onEndGetCurrencyDelegate,  _
                    Me.onGetCurrencyCompletedDelegate,  _
                    userState)
        End Sub
        
        ''' <summary>
        ''' Sends three differently typed DTOs in one call and returns whatever Object the service
        ''' replies with.
        ''' </summary>
        Public Function Dummy(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300GridHeaderDTO, ByVal poParam1 As GSM04300Front.GSM04300RegularServiceRef.GSM04300CopyDTO, ByVal poParam2 As GSM04300Front.GSM04300RegularServiceRef.GSM04300RDTO) As Object Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.Dummy
            Return MyBase.Channel.Dummy(poParam, poParam1, poParam2)
        End Function
        
        ''' <summary>
        ''' Begins Dummy with its three arguments; finish it with EndDummy on the same client.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDummy(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300GridHeaderDTO, ByVal poParam1 As GSM04300Front.GSM04300RegularServiceRef.GSM04300CopyDTO, ByVal poParam2 As GSM04300Front.GSM04300RegularServiceRef.GSM04300RDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.BeginDummy
            Return MyBase.Channel.BeginDummy(poParam, poParam1, poParam2, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the Object result of Dummy, or rethrows its failure.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndDummy(ByVal result As System.IAsyncResult) As Object Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.EndDummy
            Return MyBase.Channel.EndDummy(result)
        End Function
        
        ''' <summary>
        ''' Reads three slots in the order {poParam, poParam1, poParam2} set by DummyAsync. Index 0
        ''' must be a GSM04300GridHeaderDTO, index 1 a GSM04300CopyDTO and index 2 a GSM04300RDTO,
        ''' or CType throws.
        ''' </summary>
        Private Function OnBeginDummy(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300GridHeaderDTO
            poParam = CType(inValues(0),GSM04300Front.GSM04300RegularServiceRef.GSM04300GridHeaderDTO)
            Dim poParam1 As GSM04300Front.GSM04300RegularServiceRef.GSM04300CopyDTO
            poParam1 = CType(inValues(1),GSM04300Front.GSM04300RegularServiceRef.GSM04300CopyDTO)
            Dim poParam2 As GSM04300Front.GSM04300RegularServiceRef.GSM04300RDTO
            poParam2 = CType(inValues(2),GSM04300Front.GSM04300RegularServiceRef.GSM04300RDTO)
            Return Me.BeginDummy(poParam, poParam1, poParam2, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Stores the Object result as the only element of the result array.
        ''' </summary>
        Private Function OnEndDummy(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Object
            retVal = Me.EndDummy(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises DummyCompleted on the captured context when handlers are attached.
        ''' </summary>
        Private Sub OnDummyCompleted(ByVal state As Object)
            If (Not (Me.DummyCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs)
                RaiseEvent DummyCompleted(Me, New DummyCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Dummy without user state; the three arguments are passed through unchanged.
        ''' </summary>
        Public Sub DummyAsync(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300GridHeaderDTO, ByVal poParam1 As GSM04300Front.GSM04300RegularServiceRef.GSM04300CopyDTO, ByVal poParam2 As GSM04300Front.GSM04300RegularServiceRef.GSM04300RDTO)
            Me.DummyAsync(poParam, poParam1, poParam2, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking Dummy. The result or error is delivered through DummyCompleted.
        ''' </summary>
        Public Sub DummyAsync(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300GridHeaderDTO, ByVal poParam1 As GSM04300Front.GSM04300RegularServiceRef.GSM04300CopyDTO, ByVal poParam2 As GSM04300Front.GSM04300RegularServiceRef.GSM04300RDTO, ByVal userState As Object)
            ' The three delegates are cached after the first call, just as for the other
            ' operations.
            If (Me.onBeginDummyDelegate Is Nothing) Then
                Me.onBeginDummyDelegate = AddressOf Me.OnBeginDummy
            End If
            If (Me.onEndDummyDelegate Is Nothing) Then
                Me.onEndDummyDelegate = AddressOf Me.OnEndDummy
            End If
            If (Me.onDummyCompletedDelegate Is Nothing) Then
                Me.onDummyCompletedDelegate = AddressOf Me.OnDummyCompleted
            End If
            ' Array order must match the indexes read by OnBeginDummy: 0, 1 and 2 for poParam,
            ' poParam1 and poParam2.
            Me.InvokeAsync(Me.onBeginDummyDelegate,  _
                    New Object() {poParam, poParam1, poParam2},  _
                    Me.onEndDummyDelegate,  _
                    Me.onDummyCompletedDelegate,  _
                    userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call that sends a GSM04300DTO and returns the service's reply typed as Object.
        ''' </summary>
        Public Function Deactivate(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO) As Object Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.Deactivate
            Return MyBase.Channel.Deactivate(poParam)
        End Function
        
        ''' <summary>
        ''' Begins Deactivate without blocking; EndDeactivate on the same client collects the
        ''' result.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDeactivate(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.BeginDeactivate
            Return MyBase.Channel.BeginDeactivate(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the Object result of Deactivate, or rethrows the failure.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndDeactivate(ByVal result As System.IAsyncResult) As Object Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.EndDeactivate
            Return MyBase.Channel.EndDeactivate(result)
        End Function
        
        ''' <summary>
        ''' Unpacks the DTO from index 0 of the array built in DeactivateAsync.
        ''' </summary>
        Private Function OnBeginDeactivate(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO
            poParam = CType(inValues(0),GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO)
            Return Me.BeginDeactivate(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The Object result is passed unchanged into a one-element array.
        ''' </summary>
        Private Function OnEndDeactivate(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Object
            retVal = Me.EndDeactivate(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises DeactivateCompleted through the captured context, but only when there are
        ''' subscribers.
        ''' </summary>
        Private Sub OnDeactivateCompleted(ByVal state As Object)
            If (Not (Me.DeactivateCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs)
                RaiseEvent DeactivateCompleted(Me, New DeactivateCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Deactivate without user state; UserState reaches handlers as Nothing.
        ''' </summary>
        Public Sub DeactivateAsync(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO)
            Me.DeactivateAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking Deactivate, reported through DeactivateCompleted.
        ''' </summary>
        Public Sub DeactivateAsync(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO, ByVal userState As Object)
            ' Lazy one-time creation of the three delegates for this operation.
            If (Me.onBeginDeactivateDelegate Is Nothing) Then
                Me.onBeginDeactivateDelegate = AddressOf Me.OnBeginDeactivate
            End If
            If (Me.onEndDeactivateDelegate Is Nothing) Then
                Me.onEndDeactivateDelegate = AddressOf Me.OnEndDeactivate
            End If
            If (Me.onDeactivateCompletedDelegate Is Nothing) Then
                Me.onDeactivateCompletedDelegate = AddressOf Me.OnDeactivateCompleted
            End If
            ' poParam is packed at index 0, where OnBeginDeactivate reads it.
            Me.InvokeAsync(Me.onBeginDeactivateDelegate,  _
                    New Object() {poParam},  _
                    Me.onEndDeactivateDelegate,  _
                    Me.onDeactivateCompletedDelegate,  _
                    userState)
        End Sub
        
        ''' <summary>
        ''' Sends a GSM04300DTO and returns the DTO the service replies with, a new object rather
        ''' than poParam itself.
        ''' </summary>
        Public Function CheckEnabledPrdctName(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO) As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.CheckEnabledPrdctName
            Return MyBase.Channel.CheckEnabledPrdctName(poParam)
        End Function
        
        ''' <summary>
        ''' Begins CheckEnabledPrdctName; pair it with EndCheckEnabledPrdctName on the same client.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCheckEnabledPrdctName(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.BeginCheckEnabledPrdctName
            Return MyBase.Channel.BeginCheckEnabledPrdctName(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes CheckEnabledPrdctName, returning its DTO or rethrowing its error.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCheckEnabledPrdctName(ByVal result As System.IAsyncResult) As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.EndCheckEnabledPrdctName
            Return MyBase.Channel.EndCheckEnabledPrdctName(result)
        End Function
        
        ''' <summary>
        ''' Reads the parameter from index 0 of the array set up by CheckEnabledPrdctNameAsync.
        ''' </summary>
        Private Function OnBeginCheckEnabledPrdctName(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO
            poParam = CType(inValues(0),GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO)
            Return Me.BeginCheckEnabledPrdctName(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the reply DTO as element 0 of the result array.
        ''' </summary>
        Private Function OnEndCheckEnabledPrdctName(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO
            retVal = Me.EndCheckEnabledPrdctName(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises CheckEnabledPrdctNameCompleted on the captured context when anyone has
        ''' subscribed.
        ''' </summary>
        Private Sub OnCheckEnabledPrdctNameCompleted(ByVal state As Object)
            If (Not (Me.CheckEnabledPrdctNameCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs)
                RaiseEvent CheckEnabledPrdctNameCompleted(Me, New CheckEnabledPrdctNameCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CheckEnabledPrdctName without user state.
        ''' </summary>
        Public Sub CheckEnabledPrdctNameAsync(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO)
            Me.CheckEnabledPrdctNameAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking CheckEnabledPrdctName, whose result arrives through
        ''' CheckEnabledPrdctNameCompleted.
        ''' </summary>
        Public Sub CheckEnabledPrdctNameAsync(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO, ByVal userState As Object)
            ' Delegates are created on the first call and reused afterwards.
            If (Me.onBeginCheckEnabledPrdctNameDelegate Is Nothing) Then
                Me.onBeginCheckEnabledPrdctNameDelegate = AddressOf Me.OnBeginCheckEnabledPrdctName
            End If
            If (Me.onEndCheckEnabledPrdctNameDelegate Is Nothing) Then
                Me.onEndCheckEnabledPrdctNameDelegate = AddressOf Me.OnEndCheckEnabledPrdctName
            End If
            If (Me.onCheckEnabledPrdctNameCompletedDelegate Is Nothing) Then
                Me.onCheckEnabledPrdctNameCompletedDelegate = AddressOf Me.OnCheckEnabledPrdctNameCompleted
            End If
            ' The single argument is packed at index 0 to match OnBeginCheckEnabledPrdctName.
            Me.InvokeAsync(Me.onBeginCheckEnabledPrdctNameDelegate,  _
                    New Object() {poParam},  _
                    Me.onEndCheckEnabledPrdctNameDelegate,  _
                    Me.onCheckEnabledPrdctNameCompletedDelegate,  _
                    userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call returning an Integer produced by the service; the shown code gives no
        ''' meaning to particular values.
        ''' </summary>
        Public Function CheckEnabledRpclmntCost(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO) As Integer Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.CheckEnabledRpclmntCost
            Return MyBase.Channel.CheckEnabledRpclmntCost(poParam)
        End Function
        
        ''' <summary>
        ''' Begins CheckEnabledRpclmntCost; EndCheckEnabledRpclmntCost on the same client yields the
        ''' Integer.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCheckEnabledRpclmntCost(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.BeginCheckEnabledRpclmntCost
            Return MyBase.Channel.BeginCheckEnabledRpclmntCost(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the Integer from the finished call, or rethrows the failure.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCheckEnabledRpclmntCost(ByVal result As System.IAsyncResult) As Integer Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.EndCheckEnabledRpclmntCost
            Return MyBase.Channel.EndCheckEnabledRpclmntCost(result)
        End Function
        
        ''' <summary>
        ''' Unpacks the DTO from index 0 of the array built in CheckEnabledRpclmntCostAsync.
        ''' </summary>
        Private Function OnBeginCheckEnabledRpclmntCost(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO
            poParam = CType(inValues(0),GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO)
            Return Me.BeginCheckEnabledRpclmntCost(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The Integer is boxed when it is put into the Object array. For example, a reply of 1
        ''' becomes a boxed 1 at index 0 of e.Results, which the completion args then receive.
        ''' </summary>
        Private Function OnEndCheckEnabledRpclmntCost(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Integer
            retVal = Me.EndCheckEnabledRpclmntCost(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises CheckEnabledRpclmntCostCompleted on the captured context when it has handlers.
        ''' </summary>
        Private Sub OnCheckEnabledRpclmntCostCompleted(ByVal state As Object)
            If (Not (Me.CheckEnabledRpclmntCostCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs)
                RaiseEvent CheckEnabledRpclmntCostCompleted(Me, New CheckEnabledRpclmntCostCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CheckEnabledRpclmntCost without user state.
        ''' </summary>
        Public Sub CheckEnabledRpclmntCostAsync(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO)
            Me.CheckEnabledRpclmntCostAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking CheckEnabledRpclmntCost. The Integer, or an error, comes back through
        ''' CheckEnabledRpclmntCostCompleted.
        ''' </summary>
        Public Sub CheckEnabledRpclmntCostAsync(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO, ByVal userState As Object)
            ' The three delegates are set once per client on first use.
            If (Me.onBeginCheckEnabledRpclmntCostDelegate Is Nothing) Then
                Me.onBeginCheckEnabledRpclmntCostDelegate = AddressOf Me.OnBeginCheckEnabledRpclmntCost
            End If
            If (Me.onEndCheckEnabledRpclmntCostDelegate Is Nothing) Then
                Me.onEndCheckEnabledRpclmntCostDelegate = AddressOf Me.OnEndCheckEnabledRpclmntCost
            End If
            If (Me.onCheckEnabledRpclmntCostCompletedDelegate Is Nothing) Then
                Me.onCheckEnabledRpclmntCostCompletedDelegate = AddressOf Me.OnCheckEnabledRpclmntCostCompleted
            End If
            ' poParam goes at index 0, which OnBeginCheckEnabledRpclmntCost reads.
            Me.InvokeAsync(Me.onBeginCheckEnabledRpclmntCostDelegate,  _
                    New Object() {poParam},  _
                    Me.onEndCheckEnabledRpclmntCostDelegate,  _
                    Me.onCheckEnabledRpclmntCostCompletedDelegate,  _
                    userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call that sends a GSM04300DTO and returns the reply typed as Object.
        ''' </summary>
        Public Function AddSRReqMaster(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO) As Object Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.AddSRReqMaster
            Return MyBase.Channel.AddSRReqMaster(poParam)
        End Function
        
        ''' <summary>
        ''' Begins AddSRReqMaster; complete it with EndAddSRReqMaster on the same client.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginAddSRReqMaster(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.BeginAddSRReqMaster
            Return MyBase.Channel.BeginAddSRReqMaster(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the Object result of AddSRReqMaster, or rethrows its failure.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndAddSRReqMaster(ByVal result As System.IAsyncResult) As Object Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.EndAddSRReqMaster
            Return MyBase.Channel.EndAddSRReqMaster(result)
        End Function
        
        ''' <summary>
        ''' Reads the DTO at index 0 of the array from AddSRReqMasterAsync.
        ''' </summary>
        Private Function OnBeginAddSRReqMaster(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO
            poParam = CType(inValues(0),GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO)
            Return Me.BeginAddSRReqMaster(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Puts the Object result into a one-element array for InvokeAsync.
        ''' </summary>
        Private Function OnEndAddSRReqMaster(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Object
            retVal = Me.EndAddSRReqMaster(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises AddSRReqMasterCompleted on the captured context, and only when there is a
        ''' subscriber.
        ''' </summary>
        Private Sub OnAddSRReqMasterCompleted(ByVal state As Object)
            If (Not (Me.AddSRReqMasterCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs)
                RaiseEvent AddSRReqMasterCompleted(Me, New AddSRReqMasterCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' AddSRReqMaster without user state.
        ''' </summary>
        Public Sub AddSRReqMasterAsync(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO)
            Me.AddSRReqMasterAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking AddSRReqMaster, whose outcome is reported through AddSRReqMasterCompleted.
        ''' </summary>
        Public Sub AddSRReqMasterAsync(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO, ByVal userState As Object)
            ' Delegates are created lazily and kept for later calls.
            If (Me.onBeginAddSRReqMasterDelegate Is Nothing) Then
                Me.onBeginAddSRReqMasterDelegate = AddressOf Me.OnBeginAddSRReqMaster
            End If
            If (Me.onEndAddSRReqMasterDelegate Is Nothing) Then
                Me.onEndAddSRReqMasterDelegate = AddressOf Me.OnEndAddSRReqMaster
            End If
            If (Me.onAddSRReqMasterCompletedDelegate Is Nothing) Then
                Me.onAddSRReqMasterCompletedDelegate = AddressOf Me.OnAddSRReqMasterCompleted
            End If
            ' A one-element argument array that matches OnBeginAddSRReqMaster.
            Me.InvokeAsync(Me.onBeginAddSRReqMasterDelegate,  _
                    New Object() {poParam},  _
                    Me.onEndAddSRReqMasterDelegate,  _
                    Me.onAddSRReqMasterCompletedDelegate,  _
                    userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call that sends a GSM04300DTO and returns the reply typed as Object.
        ''' </summary>
        Public Function AddPJReqMaster(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO) As Object Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.AddPJReqMaster
            Return MyBase.Channel.AddPJReqMaster(poParam)
        End Function
        
        ''' <summary>
        ''' Begins AddPJReqMaster; EndAddPJReqMaster on the same client collects its result.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginAddPJReqMaster(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.BeginAddPJReqMaster
            Return MyBase.Channel.BeginAddPJReqMaster(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the Object from AddPJReqMaster, or rethrows the failure.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndAddPJReqMaster(ByVal result As System.IAsyncResult) As Object Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.EndAddPJReqMaster
            Return MyBase.Channel.EndAddPJReqMaster(result)
        End Function
        
        ''' <summary>
        ''' Takes the DTO from index 0 of the array packed by AddPJReqMasterAsync.
        ''' </summary>
        Private Function OnBeginAddPJReqMaster(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO
            poParam = CType(inValues(0),GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO)
            Return Me.BeginAddPJReqMaster(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the Object result as the single element of the result array.
        ''' </summary>
        Private Function OnEndAddPJReqMaster(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Object
            retVal = Me.EndAddPJReqMaster(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises AddPJReqMasterCompleted through the captured context when there are handlers.
        ''' </summary>
        Private Sub OnAddPJReqMasterCompleted(ByVal state As Object)
            If (Not (Me.AddPJReqMasterCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs)
                RaiseEvent AddPJReqMasterCompleted(Me, New AddPJReqMasterCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' AddPJReqMaster without user state.
        ''' </summary>
        Public Sub AddPJReqMasterAsync(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO)
            Me.AddPJReqMasterAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking AddPJReqMaster, reported through AddPJReqMasterCompleted.
        ''' </summary>
        Public Sub AddPJReqMasterAsync(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO, ByVal userState As Object)
            ' One-time lazy creation of this operation's delegates.
            If (Me.onBeginAddPJReqMasterDelegate Is Nothing) Then
                Me.onBeginAddPJReqMasterDelegate = AddressOf Me.OnBeginAddPJReqMaster
            End If
            If (Me.onEndAddPJReqMasterDelegate Is Nothing) Then
                Me.onEndAddPJReqMasterDelegate = AddressOf Me.OnEndAddPJReqMaster
            End If
            If (Me.onAddPJReqMasterCompletedDelegate Is Nothing) Then
                Me.onAddPJReqMasterCompletedDelegate = AddressOf Me.OnAddPJReqMasterCompleted
            End If
            ' poParam is packed at index 0 to match OnBeginAddPJReqMaster.
            Me.InvokeAsync(Me.onBeginAddPJReqMasterDelegate,  _
                    New Object() {poParam},  _
                    Me.onEndAddPJReqMasterDelegate,  _
                    Me.onAddPJReqMasterCompletedDelegate,  _
                    userState)
        End Sub
        
        ''' <summary>
        ''' Sends a GSM04300DTO and waits for the DTO returned; only that returned object holds what
        ''' the service changed.
        ''' </summary>
        Public Function PrdctIdLostFocus(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO) As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.PrdctIdLostFocus
            Return MyBase.Channel.PrdctIdLostFocus(poParam)
        End Function
        
        ''' <summary>
        ''' Begins PrdctIdLostFocus without blocking; pair it with EndPrdctIdLostFocus.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginPrdctIdLostFocus(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.BeginPrdctIdLostFocus
            Return MyBase.Channel.BeginPrdctIdLostFocus(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes PrdctIdLostFocus, returning the reply DTO or rethrowing its error.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndPrdctIdLostFocus(ByVal result As System.IAsyncResult) As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.EndPrdctIdLostFocus
            Return MyBase.Channel.EndPrdctIdLostFocus(result)
        End Function
        
        ''' <summary>
        ''' Unpacks the DTO from index 0 of the array from PrdctIdLostFocusAsync.
        ''' </summary>
        Private Function OnBeginPrdctIdLostFocus(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO
            poParam = CType(inValues(0),GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO)
            Return Me.BeginPrdctIdLostFocus(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Stores the reply DTO as element 0 of the result array.
        ''' </summary>
        Private Function OnEndPrdctIdLostFocus(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO
            retVal = Me.EndPrdctIdLostFocus(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises PrdctIdLostFocusCompleted on the captured context when anyone is listening.
        ''' </summary>
        Private Sub OnPrdctIdLostFocusCompleted(ByVal state As Object)
            If (Not (Me.PrdctIdLostFocusCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs)
                RaiseEvent PrdctIdLostFocusCompleted(Me, New PrdctIdLostFocusCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' PrdctIdLostFocus without user state.
        ''' </summary>
        Public Sub PrdctIdLostFocusAsync(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO)
            Me.PrdctIdLostFocusAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking PrdctIdLostFocus. If several calls overlap, userState lets handlers match
        ''' each completion to its request.
        ''' </summary>
        Public Sub PrdctIdLostFocusAsync(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO, ByVal userState As Object)
            ' Delegates are built on the first call only.
            If (Me.onBeginPrdctIdLostFocusDelegate Is Nothing) Then
                Me.onBeginPrdctIdLostFocusDelegate = AddressOf Me.OnBeginPrdctIdLostFocus
            End If
            If (Me.onEndPrdctIdLostFocusDelegate Is Nothing) Then
                Me.onEndPrdctIdLostFocusDelegate = AddressOf Me.OnEndPrdctIdLostFocus
            End If
            If (Me.onPrdctIdLostFocusCompletedDelegate Is Nothing) Then
                Me.onPrdctIdLostFocusCompletedDelegate = AddressOf Me.OnPrdctIdLostFocusCompleted
            End If
            ' The single argument is packed at index 0, as OnBeginPrdctIdLostFocus expects.
            Me.InvokeAsync(Me.onBeginPrdctIdLostFocusDelegate,  _
                    New Object() {poParam},  _
                    Me.onEndPrdctIdLostFocusDelegate,  _
                    Me.onPrdctIdLostFocusCompletedDelegate,  _
                    userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call returning an Integer from the service for the given DTO.
        ''' </summary>
        Public Function CheckJournalGroup(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO) As Integer Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.CheckJournalGroup
            Return MyBase.Channel.CheckJournalGroup(poParam)
        End Function
        
        ''' <summary>
        ''' Begins CheckJournalGroup; EndCheckJournalGroup on the same client returns the Integer.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCheckJournalGroup(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.BeginCheckJournalGroup
            Return MyBase.Channel.BeginCheckJournalGroup(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the Integer of the finished call, or rethrows the failure.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCheckJournalGroup(ByVal result As System.IAsyncResult) As Integer Implements GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService.EndCheckJournalGroup
            Return MyBase.Channel.EndCheckJournalGroup(result)
        End Function
        
        ''' <summary>
        ''' Reads the DTO at index 0 of the array from CheckJournalGroupAsync.
        ''' </summary>
        Private Function OnBeginCheckJournalGroup(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO
            poParam = CType(inValues(0),GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO)
            Return Me.BeginCheckJournalGroup(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Boxes the Integer into a one-element array. For example, a reply of 0 still produces a
        ''' non-empty array holding a boxed 0, so zero stays distinct from the Nothing that Delete
        ''' produces.
        ''' </summary>
        Private Function OnEndCheckJournalGroup(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Integer
            retVal = Me.EndCheckJournalGroup(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises CheckJournalGroupCompleted on the captured context, but only when it has
        ''' handlers.
        ''' </summary>
        Private Sub OnCheckJournalGroupCompleted(ByVal state As Object)
            If (Not (Me.CheckJournalGroupCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300RegularServiceRef.IGSM04300RegularService).InvokeAsyncCompletedEventArgs)
                RaiseEvent CheckJournalGroupCompleted(Me, New CheckJournalGroupCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CheckJournalGroup without user state.
        ''' </summary>
        Public Sub CheckJournalGroupAsync(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO)
            Me.CheckJournalGroupAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking CheckJournalGroup, whose Integer or error arrives through
        ''' CheckJournalGroupCompleted.
        ''' </summary>
        Public Sub CheckJournalGroupAsync(ByVal poParam As GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO, ByVal userState As Object)
            ' The three delegates are created once per instance and reused afterwards.
            If (Me.onBeginCheckJournalGroupDelegate Is Nothing) Then
                Me.onBeginCheckJournalGroupDelegate = AddressOf Me.OnBeginCheckJournalGroup
            End If
            If (Me.onEndCheckJournalGroupDelegate Is Nothing) Then
                Me.onEndCheckJournalGroupDelegate = AddressOf Me.OnEndCheckJournalGroup
            End If
            If (Me.onCheckJournalGroupCompletedDelegate Is Nothing) Then
                Me.onCheckJournalGroupCompletedDelegate = AddressOf Me.OnCheckJournalGroupCompleted
            End If
            ' poParam is packed at index 0, the only slot OnBeginCheckJournalGroup reads.
            Me.InvokeAsync(Me.onBeginCheckJournalGroupDelegate,  _
                    New Object() {poParam},  _
                    Me.onEndCheckJournalGroupDelegate,  _
                    Me.onCheckJournalGroupCompletedDelegate,  _
                    userState)
        End Sub
    End Class
    
End Namespace
