' Gives the front end a proxy for a remote service contract with eight operations, each offered
' three ways: a blocking call, a Begin/End pair, and an event-based Async method. The blocking and
' Begin/End forms forward directly to the channel that ClientBase manages. The Async form goes
' through ClientBase.InvokeAsync. InvokeAsync calls a private OnBegin adapter that unpacks an
' object array of arguments, then an OnEnd adapter that packs the reply into an object array, and
' finally an On...Completed callback that raises the matching public event. Three lazily created
' delegate fields per operation hold these adapters. The argument order packed in each Async
' method must match the indexes its OnBegin adapter reads.
Option Strict On
Option Explicit On


Namespace GSM00500ServiceRef
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these forwarding members. The ClientBase
    ''' base class owns the channel, its opening and closing, and the InvokeAsync machinery that the
    ''' Async methods rely on.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GSM00500ServiceClient
        Inherits System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500ServiceRef.IGSM00500Service)
        Implements GSM00500Front.GSM00500ServiceRef.IGSM00500Service
        
        ''' <summary>
        ''' Begin adapter for the record fetch. It stays Nothing until the first
        ''' Svc_R_GetRecordAsync call assigns it, and that same delegate is reused by later calls on
        ''' this proxy instance.
        ''' </summary>
        Private onBeginSvc_R_GetRecordDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' End adapter that turns the fetched DTO into the one-element result array InvokeAsync
        ''' expects.
        ''' </summary>
        Private onEndSvc_R_GetRecordDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Callback InvokeAsync invokes on the synchronization context captured when the call
        ''' started, so the completed event reaches handlers there, for example on the UI thread.
        ''' </summary>
        Private onSvc_R_GetRecordCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Begin adapter for saves; unlike most operations it unpacks two arguments, the entity
        ''' followed by the CRUD mode.
        ''' </summary>
        Private onBeginSvc_R_SaveDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_SaveDelegate As EndOperationDelegate
        
        Private onSvc_R_SaveCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The delete delegates follow the same lazy pattern. Their end adapter yields no result
        ''' array because the operation has no reply value.
        ''' </summary>
        Private onBeginSvc_R_DeleteDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_DeleteDelegate As EndOperationDelegate
        
        Private onSvc_R_DeleteCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegates for CheckLevelChild, whose end adapter boxes an Integer reply rather than a
        ''' DTO.
        ''' </summary>
        Private onBeginCheckLevelChildDelegate As BeginOperationDelegate
        
        Private onEndCheckLevelChildDelegate As EndOperationDelegate
        
        Private onCheckLevelChildCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginActivateProcessDelegate As BeginOperationDelegate
        
        Private onEndActivateProcessDelegate As EndOperationDelegate
        
        Private onActivateProcessCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegates for InitializeDepartment, which takes two strings and, like delete, returns
        ''' nothing.
        ''' </summary>
        Private onBeginInitializeDepartmentDelegate As BeginOperationDelegate
        
        Private onEndInitializeDepartmentDelegate As EndOperationDelegate
        
        Private onInitializeDepartmentCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegates for CheckLoad, whose end adapter boxes a Boolean reply.
        ''' </summary>
        Private onBeginCheckLoadDelegate As BeginOperationDelegate
        
        Private onEndCheckLoadDelegate As EndOperationDelegate
        
        Private onCheckLoadCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginRSP_GSM_DEPARTMENT_MOVE_DEPARTMENTDelegate As BeginOperationDelegate
        
        Private onEndRSP_GSM_DEPARTMENT_MOVE_DEPARTMENTDelegate As EndOperationDelegate
        
        Private onRSP_GSM_DEPARTMENT_MOVE_DEPARTMENTCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the single endpoint configured for this contract in the application configuration.
        ''' ClientBase throws if no such endpoint exists, or if several exist and none is named.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the configured endpoint element by its name; needed when more than one endpoint
        ''' serves this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the named endpoint's binding and behaviors but sends calls to the given address
        ''' string instead of the configured one.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but takes an EndpointAddress object, which can also carry
        ''' identity and headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the proxy from code alone, with no lookup in the configuration file.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised once for each completed Svc_R_GetRecordAsync call; handlers should check Error
        ''' and Cancelled before using the returned DTO.
        ''' </summary>
        Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of Svc_R_GetRecordCompletedEventArgs)
        
        Public Event Svc_R_SaveCompleted As System.EventHandler(Of Svc_R_SaveCompletedEventArgs)
        
        ''' <summary>
        ''' Delete and InitializeDepartment have no reply value, so their events use plain
        ''' AsyncCompletedEventArgs, which carry only the error, cancellation flag and user state.
        ''' </summary>
        Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event CheckLevelChildCompleted As System.EventHandler(Of CheckLevelChildCompletedEventArgs)
        
        Public Event ActivateProcessCompleted As System.EventHandler(Of ActivateProcessCompletedEventArgs)
        
        Public Event InitializeDepartmentCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event CheckLoadCompleted As System.EventHandler(Of CheckLoadCompletedEventArgs)
        
        Public Event RSP_GSM_DEPARTMENT_MOVE_DEPARTMENTCompleted As System.EventHandler(Of RSP_GSM_DEPARTMENT_MOVE_DEPARTMENTCompletedEventArgs)
        
        ''' <summary>
        ''' Blocking call that sends the DTO over the ClientBase channel and waits for the reply
        ''' DTO. Communication failures and service faults surface here as exceptions.
        ''' </summary>
        Function Svc_R_GetRecord(ByVal poEntity As GSM00500DTO) As GSM00500DTO Implements IGSM00500Service.Svc_R_GetRecord
            Return MyBase.Channel.Svc_R_GetRecord(poEntity)
        End Function
        
        ''' <summary>
        ''' Starts the fetch without blocking. The returned IAsyncResult must later be passed to
        ''' EndSvc_R_GetRecord, typically from inside the callback.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As GSM00500DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM00500Service.BeginSvc_R_GetRecord
            Return MyBase.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a fetch begun by BeginSvc_R_GetRecord. It blocks if the reply has not yet
        ''' arrived and rethrows any failure from the call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GSM00500DTO Implements IGSM00500Service.EndSvc_R_GetRecord
            Return MyBase.Channel.EndSvc_R_GetRecord(result)
        End Function
        
        ''' <summary>
        ''' Called by InvokeAsync with the packed arguments; index 0 must hold the DTO that
        ''' Svc_R_GetRecordAsync placed there.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As GSM00500DTO = CType(inValues(0),GSM00500DTO)
            Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the reply so that e.Results(0) holds the DTO when the completion callback runs.
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GSM00500DTO = Me.EndSvc_R_GetRecord(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' The state object is the InvokeAsyncCompletedEventArgs that ClientBase builds after the
        ''' end adapter runs or fails.
        ''' </summary>
        Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
            ' Tests the event's hidden backing field. With no subscriber, the reply and any error
            ' are dropped without creating event args.
            If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500ServiceRef.IGSM00500Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500ServiceRef.IGSM00500Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as user state, so handlers cannot tell
        ''' overlapping fetches apart by UserState.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As GSM00500DTO)
            Me.Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the three adapters on first use, then passes them to InvokeAsync with the
        ''' argument array. The method returns at once, and the result arrives later through
        ''' Svc_R_GetRecordCompleted.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As GSM00500DTO, ByVal userState As Object)
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
            End If
            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
            End If
            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
            End If
            ' This one-element array is the contract with OnBeginSvc_R_GetRecord, which reads the
            ' entity from index 0.
            MyBase.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking save. The CRUD mode travels with the entity, and the DTO the service returns is
        ''' handed back to the caller unchanged.
        ''' </summary>
        Function Svc_R_Save(ByVal poEntity As GSM00500DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GSM00500DTO Implements IGSM00500Service.Svc_R_Save
            Return MyBase.Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of a save; pair it with EndSvc_R_Save using the returned
        ''' IAsyncResult.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginSvc_R_Save(ByVal poEntity As GSM00500DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM00500Service.BeginSvc_R_Save
            Return MyBase.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GSM00500DTO Implements IGSM00500Service.EndSvc_R_Save
            Return MyBase.Channel.EndSvc_R_Save(result)
        End Function
        
        ''' <summary>
        ''' Reads the entity from index 0 and the mode from index 1. If the array order were
        ''' swapped, both CType conversions would fail with a cast error.
        ''' </summary>
        Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As GSM00500DTO = CType(inValues(0),GSM00500DTO)
            Dim poCRUDMode As R_Common.eCRUDMode = CType(inValues(1),R_Common.eCRUDMode)
            Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the saved DTO returned by the service as the single element of e.Results.
        ''' </summary>
        Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GSM00500DTO = Me.EndSvc_R_Save(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises Svc_R_SaveCompleted only when a handler is attached; otherwise the outcome of the
        ''' save is discarded.
        ''' </summary>
        Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500ServiceRef.IGSM00500Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500ServiceRef.IGSM00500Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload with no user state; it forwards with Nothing in its place.
        ''' </summary>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As GSM00500DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
            Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the save adapters, then starts the call through InvokeAsync and returns
        ''' without waiting.
        ''' </summary>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As GSM00500DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal userState As Object)
            If (Me.onBeginSvc_R_SaveDelegate Is Nothing) Then
                Me.onBeginSvc_R_SaveDelegate = AddressOf Me.OnBeginSvc_R_Save
            End If
            If (Me.onEndSvc_R_SaveDelegate Is Nothing) Then
                Me.onEndSvc_R_SaveDelegate = AddressOf Me.OnEndSvc_R_Save
            End If
            If (Me.onSvc_R_SaveCompletedDelegate Is Nothing) Then
                Me.onSvc_R_SaveCompletedDelegate = AddressOf Me.OnSvc_R_SaveCompleted
            End If
            ' Entity first and mode second, matching the indexes OnBeginSvc_R_Save reads.
            MyBase.InvokeAsync(Me.onBeginSvc_R_SaveDelegate, New Object() {poEntity, poCRUDMode}, Me.onEndSvc_R_SaveDelegate, Me.onSvc_R_SaveCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' No value comes back from this call. A normal return means the service replied without a
        ''' fault, while a failure arrives as an exception.
        ''' </summary>
        Sub Svc_R_Delete(ByVal poEntity As GSM00500DTO) Implements IGSM00500Service.Svc_R_Delete
            MyBase.Channel.Svc_R_Delete(poEntity)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginSvc_R_Delete(ByVal poEntity As GSM00500DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM00500Service.BeginSvc_R_Delete
            Return MyBase.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a delete begun by BeginSvc_R_Delete; its only observable outcome is whether it
        ''' throws.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements IGSM00500Service.EndSvc_R_Delete
            MyBase.Channel.EndSvc_R_Delete(result)
        End Sub
        
        Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As GSM00500DTO = CType(inValues(0),GSM00500DTO)
            Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing instead of an array because there is no reply value, and
        ''' OnSvc_R_DeleteCompleted never reads e.Results.
        ''' </summary>
        Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
            Me.EndSvc_R_Delete(result)
            Return Nothing
        End Function
        
        Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500ServiceRef.IGSM00500Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500ServiceRef.IGSM00500Service).InvokeAsyncCompletedEventArgs)
                ' Builds plain AsyncCompletedEventArgs because there is nothing to pass on besides
                ' the error, cancellation flag and user state.
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As GSM00500DTO)
            Me.Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy setup as the other Async methods. Because the event carries no result, a
        ''' handler learns of success only from a Nothing Error.
        ''' </summary>
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As GSM00500DTO, ByVal userState As Object)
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
        ''' Blocking call that returns the Integer the service computes for the given DTO.
        ''' </summary>
        Function CheckLevelChild(ByVal poParam As GSM00500DTO) As Integer Implements IGSM00500Service.CheckLevelChild
            Return MyBase.Channel.CheckLevelChild(poParam)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginCheckLevelChild(ByVal poParam As GSM00500DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM00500Service.BeginCheckLevelChild
            Return MyBase.Channel.BeginCheckLevelChild(poParam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndCheckLevelChild(ByVal result As System.IAsyncResult) As Integer Implements IGSM00500Service.EndCheckLevelChild
            Return MyBase.Channel.EndCheckLevelChild(result)
        End Function
        
        Private Function OnBeginCheckLevelChild(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As GSM00500DTO = CType(inValues(0),GSM00500DTO)
            Return Me.BeginCheckLevelChild(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Boxes the Integer into the array. For example, a reply of 2 becomes {2}, and
        ''' CheckLevelChildCompletedEventArgs is built from that array.
        ''' </summary>
        Private Function OnEndCheckLevelChild(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Integer = Me.EndCheckLevelChild(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Converts the ClientBase completion args into the typed CheckLevelChild event args, but
        ''' only when a handler is attached.
        ''' </summary>
        Private Sub OnCheckLevelChildCompleted(ByVal state As Object)
            If (Not (Me.CheckLevelChildCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500ServiceRef.IGSM00500Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500ServiceRef.IGSM00500Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent CheckLevelChildCompleted(Me, New CheckLevelChildCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub CheckLevelChildAsync(ByVal poParam As GSM00500DTO)
            Me.CheckLevelChildAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts CheckLevelChild asynchronously, with the DTO as the only array element.
        ''' </summary>
        Public Overloads Sub CheckLevelChildAsync(ByVal poParam As GSM00500DTO, ByVal userState As Object)
            If (Me.onBeginCheckLevelChildDelegate Is Nothing) Then
                Me.onBeginCheckLevelChildDelegate = AddressOf Me.OnBeginCheckLevelChild
            End If
            If (Me.onEndCheckLevelChildDelegate Is Nothing) Then
                Me.onEndCheckLevelChildDelegate = AddressOf Me.OnEndCheckLevelChild
            End If
            If (Me.onCheckLevelChildCompletedDelegate Is Nothing) Then
                Me.onCheckLevelChildCompletedDelegate = AddressOf Me.OnCheckLevelChildCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginCheckLevelChildDelegate, New Object() {poParam}, Me.onEndCheckLevelChildDelegate, Me.onCheckLevelChildCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call that sends a DTO and receives a DTO back from the service.
        ''' </summary>
        Function ActivateProcess(ByVal poParam As GSM00500DTO) As GSM00500DTO Implements IGSM00500Service.ActivateProcess
            Return MyBase.Channel.ActivateProcess(poParam)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginActivateProcess(ByVal poParam As GSM00500DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM00500Service.BeginActivateProcess
            Return MyBase.Channel.BeginActivateProcess(poParam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndActivateProcess(ByVal result As System.IAsyncResult) As GSM00500DTO Implements IGSM00500Service.EndActivateProcess
            Return MyBase.Channel.EndActivateProcess(result)
        End Function
        
        ''' <summary>
        ''' Reads the single DTO argument that ActivateProcessAsync packed at index 0.
        ''' </summary>
        Private Function OnBeginActivateProcess(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As GSM00500DTO = CType(inValues(0),GSM00500DTO)
            Return Me.BeginActivateProcess(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Places the returned DTO in e.Results for ActivateProcessCompletedEventArgs.
        ''' </summary>
        Private Function OnEndActivateProcess(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GSM00500DTO = Me.EndActivateProcess(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnActivateProcessCompleted(ByVal state As Object)
            If (Not (Me.ActivateProcessCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500ServiceRef.IGSM00500Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500ServiceRef.IGSM00500Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent ActivateProcessCompleted(Me, New ActivateProcessCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub ActivateProcessAsync(ByVal poParam As GSM00500DTO)
            Me.ActivateProcessAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the ActivateProcess adapters on first use and starts the call, which returns
        ''' immediately.
        ''' </summary>
        Public Overloads Sub ActivateProcessAsync(ByVal poParam As GSM00500DTO, ByVal userState As Object)
            If (Me.onBeginActivateProcessDelegate Is Nothing) Then
                Me.onBeginActivateProcessDelegate = AddressOf Me.OnBeginActivateProcess
            End If
            If (Me.onEndActivateProcessDelegate Is Nothing) Then
                Me.onEndActivateProcessDelegate = AddressOf Me.OnEndActivateProcess
            End If
            If (Me.onActivateProcessCompletedDelegate Is Nothing) Then
                Me.onActivateProcessCompletedDelegate = AddressOf Me.OnActivateProcessCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginActivateProcessDelegate, New Object() {poParam}, Me.onEndActivateProcessDelegate, Me.onActivateProcessCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call that takes a company id and a user id. There is no reply value, so only an
        ''' exception signals failure.
        ''' </summary>
        Sub InitializeDepartment(ByVal pcCompId As String, ByVal pcUserId As String) Implements IGSM00500Service.InitializeDepartment
            MyBase.Channel.InitializeDepartment(pcCompId, pcUserId)
        End Sub
        
        ''' <summary>
        ''' Non-blocking start with both strings. EndInitializeDepartment must be called with the
        ''' returned IAsyncResult to observe any failure.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginInitializeDepartment(ByVal pcCompId As String, ByVal pcUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM00500Service.BeginInitializeDepartment
            Return MyBase.Channel.BeginInitializeDepartment(pcCompId, pcUserId, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Sub EndInitializeDepartment(ByVal result As System.IAsyncResult) Implements IGSM00500Service.EndInitializeDepartment
            MyBase.Channel.EndInitializeDepartment(result)
        End Sub
        
        ''' <summary>
        ''' Takes the company id from index 0 and the user id from index 1. Both are strings, so a
        ''' swapped array would still compile and run but would send the values to the wrong
        ''' parameters.
        ''' </summary>
        Private Function OnBeginInitializeDepartment(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim pcCompId As String = CType(inValues(0),String)
            Dim pcUserId As String = CType(inValues(1),String)
            Return Me.BeginInitializeDepartment(pcCompId, pcUserId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing because the operation has no reply to pass on.
        ''' </summary>
        Private Function OnEndInitializeDepartment(ByVal result As System.IAsyncResult) As Object()
            Me.EndInitializeDepartment(result)
            Return Nothing
        End Function
        
        Private Sub OnInitializeDepartmentCompleted(ByVal state As Object)
            If (Not (Me.InitializeDepartmentCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500ServiceRef.IGSM00500Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500ServiceRef.IGSM00500Service).InvokeAsyncCompletedEventArgs)
                ' Uses plain AsyncCompletedEventArgs, the same way the delete completion does.
                RaiseEvent InitializeDepartmentCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub InitializeDepartmentAsync(ByVal pcCompId As String, ByVal pcUserId As String)
            Me.InitializeDepartmentAsync(pcCompId, pcUserId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The array order built below (company id, then user id) must stay in step with
        ''' OnBeginInitializeDepartment.
        ''' </summary>
        Public Overloads Sub InitializeDepartmentAsync(ByVal pcCompId As String, ByVal pcUserId As String, ByVal userState As Object)
            If (Me.onBeginInitializeDepartmentDelegate Is Nothing) Then
                Me.onBeginInitializeDepartmentDelegate = AddressOf Me.OnBeginInitializeDepartment
            End If
            If (Me.onEndInitializeDepartmentDelegate Is Nothing) Then
                Me.onEndInitializeDepartmentDelegate = AddressOf Me.OnEndInitializeDepartment
            End If
            If (Me.onInitializeDepartmentCompletedDelegate Is Nothing) Then
                Me.onInitializeDepartmentCompletedDelegate = AddressOf Me.OnInitializeDepartmentCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginInitializeDepartmentDelegate, New Object() {pcCompId, pcUserId}, Me.onEndInitializeDepartmentDelegate, Me.onInitializeDepartmentCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call that sends a company id string and returns the service's Boolean answer.
        ''' </summary>
        Function CheckLoad(ByVal pcCompId As String) As Boolean Implements IGSM00500Service.CheckLoad
            Return MyBase.Channel.CheckLoad(pcCompId)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginCheckLoad(ByVal pcCompId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM00500Service.BeginCheckLoad
            Return MyBase.Channel.BeginCheckLoad(pcCompId, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndCheckLoad(ByVal result As System.IAsyncResult) As Boolean Implements IGSM00500Service.EndCheckLoad
            Return MyBase.Channel.EndCheckLoad(result)
        End Function
        
        ''' <summary>
        ''' Reads the single company id string from index 0.
        ''' </summary>
        Private Function OnBeginCheckLoad(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim pcCompId As String = CType(inValues(0),String)
            Return Me.BeginCheckLoad(pcCompId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Boxes the Boolean, so e.Results holds, for example, {True} for
        ''' CheckLoadCompletedEventArgs.
        ''' </summary>
        Private Function OnEndCheckLoad(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Boolean = Me.EndCheckLoad(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises CheckLoadCompleted only when a handler is attached. Otherwise the Boolean result
        ''' and any error are lost.
        ''' </summary>
        Private Sub OnCheckLoadCompleted(ByVal state As Object)
            If (Not (Me.CheckLoadCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500ServiceRef.IGSM00500Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500ServiceRef.IGSM00500Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent CheckLoadCompleted(Me, New CheckLoadCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub CheckLoadAsync(ByVal pcCompId As String)
            Me.CheckLoadAsync(pcCompId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts CheckLoad asynchronously. If no user state is passed, the handler receives
        ''' Nothing as UserState.
        ''' </summary>
        Public Overloads Sub CheckLoadAsync(ByVal pcCompId As String, ByVal userState As Object)
            If (Me.onBeginCheckLoadDelegate Is Nothing) Then
                Me.onBeginCheckLoadDelegate = AddressOf Me.OnBeginCheckLoad
            End If
            If (Me.onEndCheckLoadDelegate Is Nothing) Then
                Me.onEndCheckLoadDelegate = AddressOf Me.OnEndCheckLoad
            End If
            If (Me.onCheckLoadCompletedDelegate Is Nothing) Then
                Me.onCheckLoadCompletedDelegate = AddressOf Me.OnCheckLoadCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginCheckLoadDelegate, New Object() {pcCompId}, Me.onEndCheckLoadDelegate, Me.onCheckLoadCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call that sends a DTO and returns the DTO the service replies with.
        ''' </summary>
        Function RSP_GSM_DEPARTMENT_MOVE_DEPARTMENT(ByVal poParam As GSM00500DTO) As GSM00500DTO Implements IGSM00500Service.RSP_GSM_DEPARTMENT_MOVE_DEPARTMENT
            Return MyBase.Channel.RSP_GSM_DEPARTMENT_MOVE_DEPARTMENT(poParam)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginRSP_GSM_DEPARTMENT_MOVE_DEPARTMENT(ByVal poParam As GSM00500DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM00500Service.BeginRSP_GSM_DEPARTMENT_MOVE_DEPARTMENT
            Return MyBase.Channel.BeginRSP_GSM_DEPARTMENT_MOVE_DEPARTMENT(poParam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndRSP_GSM_DEPARTMENT_MOVE_DEPARTMENT(ByVal result As System.IAsyncResult) As GSM00500DTO Implements IGSM00500Service.EndRSP_GSM_DEPARTMENT_MOVE_DEPARTMENT
            Return MyBase.Channel.EndRSP_GSM_DEPARTMENT_MOVE_DEPARTMENT(result)
        End Function
        
        ''' <summary>
        ''' Reads the single DTO argument that RSP_GSM_DEPARTMENT_MOVE_DEPARTMENTAsync packed at
        ''' index 0.
        ''' </summary>
        Private Function OnBeginRSP_GSM_DEPARTMENT_MOVE_DEPARTMENT(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As GSM00500DTO = CType(inValues(0),GSM00500DTO)
            Return Me.BeginRSP_GSM_DEPARTMENT_MOVE_DEPARTMENT(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the returned DTO as the only element of e.Results.
        ''' </summary>
        Private Function OnEndRSP_GSM_DEPARTMENT_MOVE_DEPARTMENT(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GSM00500DTO = Me.EndRSP_GSM_DEPARTMENT_MOVE_DEPARTMENT(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Builds the typed completion args from the ClientBase args only when a handler exists to
        ''' receive them.
        ''' </summary>
        Private Sub OnRSP_GSM_DEPARTMENT_MOVE_DEPARTMENTCompleted(ByVal state As Object)
            If (Not (Me.RSP_GSM_DEPARTMENT_MOVE_DEPARTMENTCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500ServiceRef.IGSM00500Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500ServiceRef.IGSM00500Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent RSP_GSM_DEPARTMENT_MOVE_DEPARTMENTCompleted(Me, New RSP_GSM_DEPARTMENT_MOVE_DEPARTMENTCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub RSP_GSM_DEPARTMENT_MOVE_DEPARTMENTAsync(ByVal poParam As GSM00500DTO)
            Me.RSP_GSM_DEPARTMENT_MOVE_DEPARTMENTAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate setup as the other operations. Each call starts a separate
        ''' InvokeAsync operation, and its outcome is reported through
        ''' RSP_GSM_DEPARTMENT_MOVE_DEPARTMENTCompleted.
        ''' </summary>
        Public Overloads Sub RSP_GSM_DEPARTMENT_MOVE_DEPARTMENTAsync(ByVal poParam As GSM00500DTO, ByVal userState As Object)
            If (Me.onBeginRSP_GSM_DEPARTMENT_MOVE_DEPARTMENTDelegate Is Nothing) Then
                Me.onBeginRSP_GSM_DEPARTMENT_MOVE_DEPARTMENTDelegate = AddressOf Me.OnBeginRSP_GSM_DEPARTMENT_MOVE_DEPARTMENT
            End If
            If (Me.onEndRSP_GSM_DEPARTMENT_MOVE_DEPARTMENTDelegate Is Nothing) Then
                Me.onEndRSP_GSM_DEPARTMENT_MOVE_DEPARTMENTDelegate = AddressOf Me.OnEndRSP_GSM_DEPARTMENT_MOVE_DEPARTMENT
            End If
            If (Me.onRSP_GSM_DEPARTMENT_MOVE_DEPARTMENTCompletedDelegate Is Nothing) Then
                Me.onRSP_GSM_DEPARTMENT_MOVE_DEPARTMENTCompletedDelegate = AddressOf Me.OnRSP_GSM_DEPARTMENT_MOVE_DEPARTMENTCompleted
            End If
            ' One-element array holding the DTO, matching the single index
            ' OnBeginRSP_GSM_DEPARTMENT_MOVE_DEPARTMENT reads.
            MyBase.InvokeAsync(Me.onBeginRSP_GSM_DEPARTMENT_MOVE_DEPARTMENTDelegate, New Object() {poParam}, Me.onEndRSP_GSM_DEPARTMENT_MOVE_DEPARTMENTDelegate, Me.onRSP_GSM_DEPARTMENT_MOVE_DEPARTMENTCompletedDelegate, userState)
        End Sub
        
    End Class
    
End Namespace
