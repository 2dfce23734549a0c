' Exposes the remote IGST01100Service operations to the front end through a WCF ClientBase proxy.
' Each operation has three calling styles: a blocking call, a Begin/End pair, and an XAsync method
' that reports back through an XCompleted event. Every style ends at MyBase.Channel, so they all
' share one channel per client instance. An XAsync call lazily caches three delegates, packs its
' arguments into an Object array and passes everything to ClientBase.InvokeAsync. OnBeginX unpacks
' that array and calls BeginX, OnEndX calls EndX and packs the reply, and OnXCompleted turns the
' packed reply into the typed event arguments. The argument order written into each array must
' match the indices read back in the matching OnBeginX.
Option Strict On
Option Explicit On


Namespace GST01100ServiceRef
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these pass-through members instead of
    ''' stopping inside them. Inheriting ClientBase of the contract supplies Channel, InvokeAsync
    ''' and endpoint handling. Implementing the same interface lets this client be handed to any
    ''' code that expects IGST01100Service, including code that drives the Begin/End pairs itself.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GST01100ServiceClient
        Inherits System.ServiceModel.ClientBase(Of GST01100Front.GST01100ServiceRef.IGST01100Service)
        Implements GST01100Front.GST01100ServiceRef.IGST01100Service
        
        ''' <summary>
        ''' Each operation owns three cached delegates, starting with this one. The begin delegate
        ''' is handed to InvokeAsync to start the call, the end delegate collects the reply, and the
        ''' SendOrPostCallback raises the completed event. All three start as Nothing, are filled on
        ''' the first XAsync call of that operation, and are reused for every later call on this
        ''' instance.
        ''' </summary>
        Private onBeginSvc_R_GetRecordDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_GetRecordDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Typed as SendOrPostCallback because InvokeAsync posts completion through the
        ''' synchronization context captured when the call started. Under a UI context, the
        ''' completed event is therefore raised on the UI thread rather than on a channel thread.
        ''' </summary>
        Private onSvc_R_GetRecordCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginSvc_R_SaveDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' Save's delegates follow the same pattern as GetRecord's, but its begin side unpacks two
        ''' arguments instead of one.
        ''' </summary>
        Private onEndSvc_R_SaveDelegate As EndOperationDelegate
        
        Private onSvc_R_SaveCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginSvc_R_DeleteDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' Delete's end delegate produces no result values, because the operation returns nothing.
        ''' </summary>
        Private onEndSvc_R_DeleteDelegate As EndOperationDelegate
        
        Private onSvc_R_DeleteCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetApprovalDescriptionDelegate As BeginOperationDelegate
        
        Private onEndGetApprovalDescriptionDelegate As EndOperationDelegate
        
        Private onGetApprovalDescriptionCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginCheckApprovalUserDelegate As BeginOperationDelegate
        
        Private onEndCheckApprovalUserDelegate As EndOperationDelegate
        
        Private onCheckApprovalUserCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginCheckUserRightDelegate As BeginOperationDelegate
        
        Private onEndCheckUserRightDelegate As EndOperationDelegate
        
        Private onCheckUserRightCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginValidationDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' Validation's end delegate boxes an Integer into the result array instead of a
        ''' GST01100DTO.
        ''' </summary>
        Private onEndValidationDelegate As EndOperationDelegate
        
        Private onValidationCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the endpoint configured for this contract in the application's configuration.
        ''' ClientBase raises an error when no single endpoint for the contract can be chosen there.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the named endpoint element from configuration, which lets a caller choose between
        ''' several endpoints declared for the same contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Same as the named form, but replaces the configured address with remoteAddress given as
        ''' a URI string. The binding and behaviors still come from the configuration element.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same address override, taking an EndpointAddress that is already built, which can also
        ''' carry identity and headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Bypasses configuration entirely: binding and address are supplied in code, so no
        ''' endpoint element is needed in the configuration file.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised once per Svc_R_GetRecordAsync call, after a reply, a failure or a cancellation.
        ''' The userState passed to the call comes back in e.UserState, which lets a handler tell
        ''' overlapping calls apart.
        ''' </summary>
        Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of Svc_R_GetRecordCompletedEventArgs)
        
        Public Event Svc_R_SaveCompleted As System.EventHandler(Of Svc_R_SaveCompletedEventArgs)
        
        ''' <summary>
        ''' Uses the plain AsyncCompletedEventArgs because Delete returns nothing. Handlers only see
        ''' Error, Cancelled and UserState.
        ''' </summary>
        Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event GetApprovalDescriptionCompleted As System.EventHandler(Of GetApprovalDescriptionCompletedEventArgs)
        
        Public Event CheckApprovalUserCompleted As System.EventHandler(Of CheckApprovalUserCompletedEventArgs)
        
        Public Event CheckUserRightCompleted As System.EventHandler(Of CheckUserRightCompletedEventArgs)
        
        ''' <summary>
        ''' Unlike the other operations, which return a GST01100DTO, Validation's result reaches
        ''' this event as an Integer.
        ''' </summary>
        Public Event ValidationCompleted As System.EventHandler(Of ValidationCompletedEventArgs)
        
        ''' <summary>
        ''' Blocking call: the caller's thread waits on Channel until the service replies or a fault
        ''' is thrown. The returned DTO is a new instance deserialized from the reply, so nothing
        ''' the service does to the entity shows up in poEntity itself.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As GST01100Front.GST01100ServiceRef.GST01100DTO) As GST01100Front.GST01100ServiceRef.GST01100DTO Implements GST01100Front.GST01100ServiceRef.IGST01100Service.Svc_R_GetRecord
            Return MyBase.Channel.Svc_R_GetRecord(poEntity)
        End Function
        
        ''' <summary>
        ''' Begin/End form for callers that manage IAsyncResult themselves; EditorBrowsable Advanced
        ''' hides it from default IntelliSense lists. Each BeginSvc_R_GetRecord needs one matching
        ''' EndSvc_R_GetRecord with the returned IAsyncResult, because that is where the reply or
        ''' fault is obtained.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As GST01100Front.GST01100ServiceRef.GST01100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GST01100Front.GST01100ServiceRef.IGST01100Service.BeginSvc_R_GetRecord
            Return MyBase.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks if called before the operation has finished. A fault raised during the call is
        ''' rethrown here rather than at Begin.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GST01100Front.GST01100ServiceRef.GST01100DTO Implements GST01100Front.GST01100ServiceRef.IGST01100Service.EndSvc_R_GetRecord
            Return MyBase.Channel.EndSvc_R_GetRecord(result)
        End Function
        
        ''' <summary>
        ''' Adapter with the BeginOperationDelegate shape that InvokeAsync calls. inValues is the
        ''' array built in Svc_R_GetRecordAsync, so index 0 is the DTO. Under Option Strict the
        ''' CType cast fails if an object of another type was packed there, while Nothing passes
        ''' through unchanged.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As GST01100Front.GST01100ServiceRef.GST01100DTO = CType(inValues(0),GST01100Front.GST01100ServiceRef.GST01100DTO)
            Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Called once the channel signals completion. The reply is wrapped in a one-element array
        ''' because InvokeAsync carries results as an Object array, which is what reaches
        ''' OnSvc_R_GetRecordCompleted as e.Results.
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GST01100Front.GST01100ServiceRef.GST01100DTO = Me.EndSvc_R_GetRecord(result)
            Dim returnValues(0) As Object
            returnValues(0) = retVal
            Return returnValues
        End Function
        
        ''' <summary>
        ''' Svc_R_GetRecordCompletedEvent is the hidden backing field VB declares for the event.
        ''' Because of this check, a call with no subscriber drops its result and any error without
        ''' notice. state is the InvokeAsyncCompletedEventArgs that InvokeAsync passes to the posted
        ''' callback.
        ''' </summary>
        Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GST01100Front.GST01100ServiceRef.IGST01100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GST01100Front.GST01100ServiceRef.IGST01100Service).InvokeAsyncCompletedEventArgs)
                ' Copies Results, Error, Cancelled and UserState into the typed event arguments so
                ' handlers never deal with the raw Object array.
                RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload without user state; the completed event then reports Nothing in e.UserState.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As GST01100Front.GST01100ServiceRef.GST01100DTO)
            Me.Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync starts the call and returns at once, so the outcome is delivered only
        ''' through Svc_R_GetRecordCompleted. Example: Svc_R_GetRecordAsync(dto, 1) packs {dto}.
        ''' OnBeginSvc_R_GetRecord reads inValues(0) as dto and OnEndSvc_R_GetRecord returns
        ''' {reply}. The handler then gets event args built from {reply} with UserState 1.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As GST01100Front.GST01100ServiceRef.GST01100DTO, ByVal userState As Object)
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
            End If
            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
            End If
            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Sends the entity together with the CRUD mode. The mode is passed through unchanged, and
        ''' the DTO returned by the service is handed back as is.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As GST01100Front.GST01100ServiceRef.GST01100DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GST01100Front.GST01100ServiceRef.GST01100DTO Implements GST01100Front.GST01100ServiceRef.IGST01100Service.Svc_R_Save
            Return MyBase.Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Save(ByVal poEntity As GST01100Front.GST01100ServiceRef.GST01100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GST01100Front.GST01100ServiceRef.IGST01100Service.BeginSvc_R_Save
            Return MyBase.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GST01100Front.GST01100ServiceRef.GST01100DTO Implements GST01100Front.GST01100ServiceRef.IGST01100Service.EndSvc_R_Save
            Return MyBase.Channel.EndSvc_R_Save(result)
        End Function
        
        ''' <summary>
        ''' Unpacks by position: index 0 must be the DTO and index 1 the eCRUDMode, matching the
        ''' array order in Svc_R_SaveAsync. Reordering that array without changing these indices
        ''' would make the casts fail.
        ''' </summary>
        Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As GST01100Front.GST01100ServiceRef.GST01100DTO = CType(inValues(0),GST01100Front.GST01100ServiceRef.GST01100DTO)
            Dim poCRUDMode As R_Common.eCRUDMode = CType(inValues(1),R_Common.eCRUDMode)
            Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Same one-element packing as GetRecord, so the DTO returned by Save is what
        ''' Svc_R_SaveCompleted receives in e.Results.
        ''' </summary>
        Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GST01100Front.GST01100ServiceRef.GST01100DTO = Me.EndSvc_R_Save(result)
            Dim returnValues(0) As Object
            returnValues(0) = retVal
            Return returnValues
        End Function
        
        ''' <summary>
        ''' Same guard as the other completion callbacks: with no handler attached to
        ''' Svc_R_SaveCompleted, the saved DTO and any error are discarded.
        ''' </summary>
        Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GST01100Front.GST01100ServiceRef.IGST01100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GST01100Front.GST01100ServiceRef.IGST01100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload without user state, which forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As GST01100Front.GST01100ServiceRef.GST01100DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
            Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub
        
        ''' <summary>
        ''' The array {poEntity, poCRUDMode} is matched index by index in OnBeginSvc_R_Save, so
        ''' parameter changes must be made in both places together.
        ''' </summary>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As GST01100Front.GST01100ServiceRef.GST01100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal userState As Object)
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
        ''' There is no reply value; returning without an exception is the only sign that the call
        ''' went through.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As GST01100Front.GST01100ServiceRef.GST01100DTO) Implements GST01100Front.GST01100ServiceRef.IGST01100Service.Svc_R_Delete
            MyBase.Channel.Svc_R_Delete(poEntity)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Delete(ByVal poEntity As GST01100Front.GST01100ServiceRef.GST01100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GST01100Front.GST01100ServiceRef.IGST01100Service.BeginSvc_R_Delete
            Return MyBase.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must still be called to finish the operation and to surface any fault, even though it
        ''' returns nothing.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements GST01100Front.GST01100ServiceRef.IGST01100Service.EndSvc_R_Delete
            MyBase.Channel.EndSvc_R_Delete(result)
        End Sub
        
        Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As GST01100Front.GST01100ServiceRef.GST01100DTO = CType(inValues(0),GST01100Front.GST01100ServiceRef.GST01100DTO)
            Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing instead of a result array because there is no reply.
        ''' OnSvc_R_DeleteCompleted never reads e.Results, so nothing depends on that value.
        ''' </summary>
        Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
            Me.EndSvc_R_Delete(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Builds a plain AsyncCompletedEventArgs from Error, Cancelled and UserState only, because
        ''' there is no result to pass on.
        ''' </summary>
        Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GST01100Front.GST01100ServiceRef.IGST01100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GST01100Front.GST01100ServiceRef.IGST01100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As GST01100Front.GST01100ServiceRef.GST01100DTO)
            Me.Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the Delete delegates like the other operations and packs the single entity at
        ''' index 0 for OnBeginSvc_R_Delete.
        ''' </summary>
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As GST01100Front.GST01100ServiceRef.GST01100DTO, ByVal userState As Object)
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
        ''' DTO in, DTO out. As with the other operations, the reply is a separately deserialized
        ''' object, so poParam is left as the caller built it.
        ''' </summary>
        Public Function GetApprovalDescription(ByVal poParam As GST01100Front.GST01100ServiceRef.GST01100DTO) As GST01100Front.GST01100ServiceRef.GST01100DTO Implements GST01100Front.GST01100ServiceRef.IGST01100Service.GetApprovalDescription
            Return MyBase.Channel.GetApprovalDescription(poParam)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetApprovalDescription(ByVal poParam As GST01100Front.GST01100ServiceRef.GST01100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GST01100Front.GST01100ServiceRef.IGST01100Service.BeginGetApprovalDescription
            Return MyBase.Channel.BeginGetApprovalDescription(poParam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetApprovalDescription(ByVal result As System.IAsyncResult) As GST01100Front.GST01100ServiceRef.GST01100DTO Implements GST01100Front.GST01100ServiceRef.IGST01100Service.EndGetApprovalDescription
            Return MyBase.Channel.EndGetApprovalDescription(result)
        End Function
        
        ''' <summary>
        ''' Index 0 of the array built in GetApprovalDescriptionAsync is the request DTO.
        ''' </summary>
        Private Function OnBeginGetApprovalDescription(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As GST01100Front.GST01100ServiceRef.GST01100DTO = CType(inValues(0),GST01100Front.GST01100ServiceRef.GST01100DTO)
            Return Me.BeginGetApprovalDescription(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the returned DTO at index 0 for GetApprovalDescriptionCompletedEventArgs.
        ''' </summary>
        Private Function OnEndGetApprovalDescription(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GST01100Front.GST01100ServiceRef.GST01100DTO = Me.EndGetApprovalDescription(result)
            Dim returnValues(0) As Object
            returnValues(0) = retVal
            Return returnValues
        End Function
        
        ''' <summary>
        ''' If no handler is attached to GetApprovalDescriptionCompleted, the reply and any error
        ''' are dropped without notice.
        ''' </summary>
        Private Sub OnGetApprovalDescriptionCompleted(ByVal state As Object)
            If (Not (Me.GetApprovalDescriptionCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GST01100Front.GST01100ServiceRef.IGST01100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GST01100Front.GST01100ServiceRef.IGST01100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetApprovalDescriptionCompleted(Me, New GetApprovalDescriptionCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetApprovalDescriptionAsync(ByVal poParam As GST01100Front.GST01100ServiceRef.GST01100DTO)
            Me.GetApprovalDescriptionAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Delegates are created on the first call and reused; the request is packed at index 0 and
        ''' read back by OnBeginGetApprovalDescription.
        ''' </summary>
        Public Overloads Sub GetApprovalDescriptionAsync(ByVal poParam As GST01100Front.GST01100ServiceRef.GST01100DTO, ByVal userState As Object)
            If (Me.onBeginGetApprovalDescriptionDelegate Is Nothing) Then
                Me.onBeginGetApprovalDescriptionDelegate = AddressOf Me.OnBeginGetApprovalDescription
            End If
            If (Me.onEndGetApprovalDescriptionDelegate Is Nothing) Then
                Me.onEndGetApprovalDescriptionDelegate = AddressOf Me.OnEndGetApprovalDescription
            End If
            If (Me.onGetApprovalDescriptionCompletedDelegate Is Nothing) Then
                Me.onGetApprovalDescriptionCompletedDelegate = AddressOf Me.OnGetApprovalDescriptionCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetApprovalDescriptionDelegate, New Object() {poParam}, Me.onEndGetApprovalDescriptionDelegate, Me.onGetApprovalDescriptionCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the DTO to the service unchanged and returns whatever DTO the service sends back;
        ''' no checks happen on this side.
        ''' </summary>
        Public Function CheckApprovalUser(ByVal poParam As GST01100Front.GST01100ServiceRef.GST01100DTO) As GST01100Front.GST01100ServiceRef.GST01100DTO Implements GST01100Front.GST01100ServiceRef.IGST01100Service.CheckApprovalUser
            Return MyBase.Channel.CheckApprovalUser(poParam)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCheckApprovalUser(ByVal poParam As GST01100Front.GST01100ServiceRef.GST01100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GST01100Front.GST01100ServiceRef.IGST01100Service.BeginCheckApprovalUser
            Return MyBase.Channel.BeginCheckApprovalUser(poParam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCheckApprovalUser(ByVal result As System.IAsyncResult) As GST01100Front.GST01100ServiceRef.GST01100DTO Implements GST01100Front.GST01100ServiceRef.IGST01100Service.EndCheckApprovalUser
            Return MyBase.Channel.EndCheckApprovalUser(result)
        End Function
        
        ''' <summary>
        ''' Reads the request DTO from index 0, as packed in CheckApprovalUserAsync.
        ''' </summary>
        Private Function OnBeginCheckApprovalUser(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As GST01100Front.GST01100ServiceRef.GST01100DTO = CType(inValues(0),GST01100Front.GST01100ServiceRef.GST01100DTO)
            Return Me.BeginCheckApprovalUser(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the returned DTO in a one-element array so it travels through InvokeAsync to the
        ''' completion callback.
        ''' </summary>
        Private Function OnEndCheckApprovalUser(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GST01100Front.GST01100ServiceRef.GST01100DTO = Me.EndCheckApprovalUser(result)
            Dim returnValues(0) As Object
            returnValues(0) = retVal
            Return returnValues
        End Function
        
        ''' <summary>
        ''' With no handler attached to CheckApprovalUserCompleted, the reply and any error are
        ''' lost.
        ''' </summary>
        Private Sub OnCheckApprovalUserCompleted(ByVal state As Object)
            If (Not (Me.CheckApprovalUserCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GST01100Front.GST01100ServiceRef.IGST01100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GST01100Front.GST01100ServiceRef.IGST01100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent CheckApprovalUserCompleted(Me, New CheckApprovalUserCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub CheckApprovalUserAsync(ByVal poParam As GST01100Front.GST01100ServiceRef.GST01100DTO)
            Me.CheckApprovalUserAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate caching as the other operations; the outcome arrives only through
        ''' CheckApprovalUserCompleted.
        ''' </summary>
        Public Overloads Sub CheckApprovalUserAsync(ByVal poParam As GST01100Front.GST01100ServiceRef.GST01100DTO, ByVal userState As Object)
            If (Me.onBeginCheckApprovalUserDelegate Is Nothing) Then
                Me.onBeginCheckApprovalUserDelegate = AddressOf Me.OnBeginCheckApprovalUser
            End If
            If (Me.onEndCheckApprovalUserDelegate Is Nothing) Then
                Me.onEndCheckApprovalUserDelegate = AddressOf Me.OnEndCheckApprovalUser
            End If
            If (Me.onCheckApprovalUserCompletedDelegate Is Nothing) Then
                Me.onCheckApprovalUserCompletedDelegate = AddressOf Me.OnCheckApprovalUserCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginCheckApprovalUserDelegate, New Object() {poParam}, Me.onEndCheckApprovalUserDelegate, Me.onCheckApprovalUserCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous pass-through; a fault from the service surfaces here as an exception thrown
        ''' to the caller.
        ''' </summary>
        Public Function CheckUserRight(ByVal poParam As GST01100Front.GST01100ServiceRef.GST01100DTO) As GST01100Front.GST01100ServiceRef.GST01100DTO Implements GST01100Front.GST01100ServiceRef.IGST01100Service.CheckUserRight
            Return MyBase.Channel.CheckUserRight(poParam)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCheckUserRight(ByVal poParam As GST01100Front.GST01100ServiceRef.GST01100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GST01100Front.GST01100ServiceRef.IGST01100Service.BeginCheckUserRight
            Return MyBase.Channel.BeginCheckUserRight(poParam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCheckUserRight(ByVal result As System.IAsyncResult) As GST01100Front.GST01100ServiceRef.GST01100DTO Implements GST01100Front.GST01100ServiceRef.IGST01100Service.EndCheckUserRight
            Return MyBase.Channel.EndCheckUserRight(result)
        End Function
        
        ''' <summary>
        ''' Reads the request DTO from index 0, as packed in CheckUserRightAsync.
        ''' </summary>
        Private Function OnBeginCheckUserRight(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As GST01100Front.GST01100ServiceRef.GST01100DTO = CType(inValues(0),GST01100Front.GST01100ServiceRef.GST01100DTO)
            Return Me.BeginCheckUserRight(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the DTO returned by the service at index 0 for CheckUserRightCompletedEventArgs.
        ''' </summary>
        Private Function OnEndCheckUserRight(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GST01100Front.GST01100ServiceRef.GST01100DTO = Me.EndCheckUserRight(result)
            Dim returnValues(0) As Object
            returnValues(0) = retVal
            Return returnValues
        End Function
        
        ''' <summary>
        ''' Raises CheckUserRightCompleted only when a handler is attached; otherwise the reply and
        ''' any error are dropped.
        ''' </summary>
        Private Sub OnCheckUserRightCompleted(ByVal state As Object)
            If (Not (Me.CheckUserRightCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GST01100Front.GST01100ServiceRef.IGST01100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GST01100Front.GST01100ServiceRef.IGST01100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent CheckUserRightCompleted(Me, New CheckUserRightCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub CheckUserRightAsync(ByVal poParam As GST01100Front.GST01100ServiceRef.GST01100DTO)
            Me.CheckUserRightAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call through InvokeAsync and returns immediately; CheckUserRightCompleted
        ''' reports the result, the error or the cancellation.
        ''' </summary>
        Public Overloads Sub CheckUserRightAsync(ByVal poParam As GST01100Front.GST01100ServiceRef.GST01100DTO, ByVal userState As Object)
            If (Me.onBeginCheckUserRightDelegate Is Nothing) Then
                Me.onBeginCheckUserRightDelegate = AddressOf Me.OnBeginCheckUserRight
            End If
            If (Me.onEndCheckUserRightDelegate Is Nothing) Then
                Me.onEndCheckUserRightDelegate = AddressOf Me.OnEndCheckUserRight
            End If
            If (Me.onCheckUserRightCompletedDelegate Is Nothing) Then
                Me.onCheckUserRightCompletedDelegate = AddressOf Me.OnCheckUserRightCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginCheckUserRightDelegate, New Object() {poParam}, Me.onEndCheckUserRightDelegate, Me.onCheckUserRightCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Returns the service's Integer unchanged; no interpretation of the value happens on this
        ''' side.
        ''' </summary>
        Public Function Validation(ByVal poParam As GST01100Front.GST01100ServiceRef.GST01100DTO) As Integer Implements GST01100Front.GST01100ServiceRef.IGST01100Service.Validation
            Return MyBase.Channel.Validation(poParam)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginValidation(ByVal poParam As GST01100Front.GST01100ServiceRef.GST01100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GST01100Front.GST01100ServiceRef.IGST01100Service.BeginValidation
            Return MyBase.Channel.BeginValidation(poParam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndValidation(ByVal result As System.IAsyncResult) As Integer Implements GST01100Front.GST01100ServiceRef.IGST01100Service.EndValidation
            Return MyBase.Channel.EndValidation(result)
        End Function
        
        ''' <summary>
        ''' Reads the request DTO from index 0, as packed in ValidationAsync.
        ''' </summary>
        Private Function OnBeginValidation(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As GST01100Front.GST01100ServiceRef.GST01100DTO = CType(inValues(0),GST01100Front.GST01100ServiceRef.GST01100DTO)
            Return Me.BeginValidation(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' retVal is boxed when stored into the Object array. ValidationCompletedEventArgs receives
        ''' it through e.Results together with the error and user state.
        ''' </summary>
        Private Function OnEndValidation(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Integer = Me.EndValidation(result)
            Dim returnValues(0) As Object
            returnValues(0) = retVal
            Return returnValues
        End Function
        
        ''' <summary>
        ''' Same guard as the other callbacks: without a ValidationCompleted handler, the Integer
        ''' result and any error are discarded.
        ''' </summary>
        Private Sub OnValidationCompleted(ByVal state As Object)
            If (Not (Me.ValidationCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GST01100Front.GST01100ServiceRef.IGST01100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GST01100Front.GST01100ServiceRef.IGST01100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent ValidationCompleted(Me, New ValidationCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub ValidationAsync(ByVal poParam As GST01100Front.GST01100ServiceRef.GST01100DTO)
            Me.ValidationAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Last of the seven operations and built the same way: three delegates cached on first
        ''' use, the DTO packed at index 0, and completion delivered through ValidationCompleted on
        ''' the captured synchronization context.
        ''' </summary>
        Public Overloads Sub ValidationAsync(ByVal poParam As GST01100Front.GST01100ServiceRef.GST01100DTO, ByVal userState As Object)
            If (Me.onBeginValidationDelegate Is Nothing) Then
                Me.onBeginValidationDelegate = AddressOf Me.OnBeginValidation
            End If
            If (Me.onEndValidationDelegate Is Nothing) Then
                Me.onEndValidationDelegate = AddressOf Me.OnEndValidation
            End If
            If (Me.onValidationCompletedDelegate Is Nothing) Then
                Me.onValidationCompletedDelegate = AddressOf Me.OnValidationCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginValidationDelegate, New Object() {poParam}, Me.onEndValidationDelegate, Me.onValidationCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
