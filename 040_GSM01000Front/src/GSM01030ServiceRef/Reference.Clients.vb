' Wraps two WCF service contracts in client classes, so callers can reach record retrieval, save,
' delete, a list-forwarding operation and a Message-returning operation either by blocking calls
' or through completion events. Each synchronous method and each Begin/End pair forwards straight
' to the channel that ClientBase opens for the contract. Each event-based Async method packs its
' arguments into an object array and hands three cached delegates to ClientBase.InvokeAsync. The
' OnBegin delegate unpacks the array and calls Begin, the OnEnd delegate calls End and packs any
' return value, and the completion delegate turns the resulting InvokeAsyncCompletedEventArgs into
' a typed event. The order of values in each packed array must match the indexes its OnBegin
' method reads.
Namespace GSM01030ServiceRef
    
    ''' <summary>
    ''' Client for the record contract; all four operations go through the one channel owned by the
    ''' ClientBase instance, whether called directly, through Begin/End, or through the event-based
    ''' Async methods.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GSM01030ServiceClient
        Inherits System.ServiceModel.ClientBase(Of GSM01000Front.GSM01030ServiceRef.IGSM01030Service)
        Implements GSM01000Front.GSM01030ServiceRef.IGSM01030Service
        
        ''' <summary>
        ''' Delegate fields come in threes per operation: begin, end and completion. Each starts as
        ''' Nothing, is filled on the first event-based call of its operation, and is then reused
        ''' for the life of the client, so repeated calls build no new delegates.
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
        
        Private onBegindummy1Delegate As BeginOperationDelegate
        
        Private onEnddummy1Delegate As EndOperationDelegate
        
        Private ondummy1CompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Takes the endpoint for this contract from the application configuration; ClientBase
        ''' throws when no matching endpoint, or more than one, is configured.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The string address replaces the address held in the named endpoint configuration, while
        ''' the binding still comes from that configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration entry, because the caller supplies both the binding and the
        ''' address.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised through the SendOrPostCallback that InvokeAsync posts to the synchronization
        ''' context captured when the Async method was called, so a handler started from a UI thread
        ''' runs back on that thread.
        ''' </summary>
        Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of GSM01000Front.GSM01030ServiceRef.Svc_R_GetRecordCompletedEventArgs)
        
        Public Event Svc_R_SaveCompleted As System.EventHandler(Of GSM01000Front.GSM01030ServiceRef.Svc_R_SaveCompletedEventArgs)
        
        ''' <summary>
        ''' Delete and dummy1 return no value, so their events carry only the error, the cancel flag
        ''' and the user state in plain AsyncCompletedEventArgs.
        ''' </summary>
        Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event dummy1Completed As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' Blocking call; faults and communication errors surface here as exceptions rather than
        ''' through an event.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As GSM01030ParamDTO) As GSM01030ParamDTO Implements GSM01000Front.GSM01030ServiceRef.IGSM01030Service.Svc_R_GetRecord
            Return MyBase.Channel.Svc_R_GetRecord(poEntity)
        End Function
        
        ''' <summary>
        ''' For callers who manage IAsyncResult themselves: the IAsyncResult returned here must be
        ''' passed to EndSvc_R_GetRecord, which is where the result or the error is obtained.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As GSM01030ParamDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM01000Front.GSM01030ServiceRef.IGSM01030Service.BeginSvc_R_GetRecord
            Return MyBase.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GSM01030ParamDTO Implements GSM01000Front.GSM01030ServiceRef.IGSM01030Service.EndSvc_R_GetRecord
            Return MyBase.Channel.EndSvc_R_GetRecord(result)
        End Function
        
        ''' <summary>
        ''' Runs inside InvokeAsync; inValues is the array built in Svc_R_GetRecordAsync, whose
        ''' element 0 is the entity.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As GSM01030ParamDTO = CType(inValues(0),GSM01030ParamDTO)
            Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single return value as element 0 of an object array, which InvokeAsync keeps
        ''' as Results for the completion args. An exception thrown by EndSvc_R_GetRecord is caught
        ''' by InvokeAsync and delivered as Error instead.
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GSM01030ParamDTO = Me.EndSvc_R_GetRecord(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs on the captured context once the call has finished, whether it succeeded, failed or
        ''' was cancelled.
        ''' </summary>
        Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
            ' The implicit backing field of the event is Nothing while no handler is attached. In
            ' that case the cast and the args allocation are skipped, and the finished call,
            ' including any error it carries, is dropped unseen.
            If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
                ' state is the InvokeAsyncCompletedEventArgs that InvokeAsync creates for a call
                ' started through Svc_R_GetRecordAsync; Results, Error, Cancelled and UserState
                ' are copied into the typed args.
                Dim e As System.ServiceModel.ClientBase(Of GSM01000Front.GSM01030ServiceRef.IGSM01030Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM01000Front.GSM01030ServiceRef.IGSM01030Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Each event raised for a call started here carries Nothing as UserState, so overlapping
        ''' calls cannot be told apart in the handler.
        ''' </summary>
        Public Sub Svc_R_GetRecordAsync(ByVal poEntity As GSM01030ParamDTO)
            Me.Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub
        
        Public Sub Svc_R_GetRecordAsync(ByVal poEntity As GSM01030ParamDTO, ByVal userState As Object)
            ' The three delegates are created only on first use; later calls reuse the cached
            ' ones.
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
            End If
            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
            End If
            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
            End If
            ' The entity goes in as the only element of the array, matching index 0 read by
            ' OnBeginSvc_R_GetRecord.
            MyBase.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' The CRUD mode travels as a separate parameter beside the entity, and the service's reply
        ''' DTO is returned.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As GSM01030ParamDTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GSM01030ParamDTO Implements GSM01000Front.GSM01030ServiceRef.IGSM01030Service.Svc_R_Save
            Return MyBase.Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Save(ByVal poEntity As GSM01030ParamDTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM01000Front.GSM01030ServiceRef.IGSM01030Service.BeginSvc_R_Save
            Return MyBase.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GSM01030ParamDTO Implements GSM01000Front.GSM01030ServiceRef.IGSM01030Service.EndSvc_R_Save
            Return MyBase.Channel.EndSvc_R_Save(result)
        End Function
        
        ''' <summary>
        ''' Unpacks the two-element array built in Svc_R_SaveAsync before starting the call.
        ''' </summary>
        Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As GSM01030ParamDTO = CType(inValues(0),GSM01030ParamDTO)
            ' Index 1 holds the mode. For Svc_R_SaveAsync(dto, mode) the array is {dto, mode}, so
            ' dto is cast from index 0 and mode from index 1; swapping them when packing would
            ' break both casts.
            Dim poCRUDMode As R_Common.eCRUDMode = CType(inValues(1),R_Common.eCRUDMode)
            Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Same packing as OnEndSvc_R_GetRecord: the returned DTO becomes element 0 of Results.
        ''' </summary>
        Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GSM01030ParamDTO = Me.EndSvc_R_Save(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Skipped entirely when no handler is attached; otherwise the typed args are built from
        ''' the packed results.
        ''' </summary>
        Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM01000Front.GSM01030ServiceRef.IGSM01030Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM01000Front.GSM01030ServiceRef.IGSM01030Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the save with Nothing as user state.
        ''' </summary>
        Public Sub Svc_R_SaveAsync(ByVal poEntity As GSM01030ParamDTO, ByVal poCRUDMode As R_Common.eCRUDMode)
            Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub
        
        Public Sub Svc_R_SaveAsync(ByVal poEntity As GSM01030ParamDTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal userState As Object)
            If (Me.onBeginSvc_R_SaveDelegate Is Nothing) Then
                Me.onBeginSvc_R_SaveDelegate = AddressOf Me.OnBeginSvc_R_Save
            End If
            If (Me.onEndSvc_R_SaveDelegate Is Nothing) Then
                Me.onEndSvc_R_SaveDelegate = AddressOf Me.OnEndSvc_R_Save
            End If
            If (Me.onSvc_R_SaveCompletedDelegate Is Nothing) Then
                Me.onSvc_R_SaveCompletedDelegate = AddressOf Me.OnSvc_R_SaveCompleted
            End If
            ' The array order {poEntity, poCRUDMode} is the contract between this call and the
            ' indexes in OnBeginSvc_R_Save.
            MyBase.InvokeAsync(Me.onBeginSvc_R_SaveDelegate, New Object() {poEntity, poCRUDMode}, Me.onEndSvc_R_SaveDelegate, Me.onSvc_R_SaveCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Returns no value; a failure shows up only as an exception.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As GSM01030ParamDTO) Implements GSM01000Front.GSM01030ServiceRef.IGSM01030Service.Svc_R_Delete
            MyBase.Channel.Svc_R_Delete(poEntity)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Delete(ByVal poEntity As GSM01030ParamDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM01000Front.GSM01030ServiceRef.IGSM01030Service.BeginSvc_R_Delete
            Return MyBase.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginSvc_R_Delete; it yields nothing but rethrows any
        ''' error of the call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements GSM01000Front.GSM01030ServiceRef.IGSM01030Service.EndSvc_R_Delete
            MyBase.Channel.EndSvc_R_Delete(result)
        End Sub
        
        Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As GSM01030ParamDTO = CType(inValues(0),GSM01030ParamDTO)
            Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Delete has no result, so no array is built; the completion event uses
        ''' AsyncCompletedEventArgs, which never reads Results.
        ''' </summary>
        Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
            Me.EndSvc_R_Delete(result)
            Return Nothing
        End Function
        
        Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM01000Front.GSM01030ServiceRef.IGSM01030Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM01000Front.GSM01030ServiceRef.IGSM01030Service).InvokeAsyncCompletedEventArgs)
                ' Results is not passed on, because Delete yields none.
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub Svc_R_DeleteAsync(ByVal poEntity As GSM01030ParamDTO)
            Me.Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches the delete delegates, then starts the call with the entity at index 0.
        ''' </summary>
        Public Sub Svc_R_DeleteAsync(ByVal poEntity As GSM01030ParamDTO, ByVal userState As Object)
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
        ''' Takes a list and returns nothing; it follows the same blocking, Begin/End and event
        ''' patterns as Delete.
        ''' </summary>
        Public Sub dummy1(ByVal poPar As System.Collections.Generic.List(Of GSM01030CmbDTO)) Implements GSM01000Front.GSM01030ServiceRef.IGSM01030Service.dummy1
            MyBase.Channel.dummy1(poPar)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function Begindummy1(ByVal poPar As System.Collections.Generic.List(Of GSM01030CmbDTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM01000Front.GSM01030ServiceRef.IGSM01030Service.Begindummy1
            Return MyBase.Channel.Begindummy1(poPar, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub Enddummy1(ByVal result As System.IAsyncResult) Implements GSM01000Front.GSM01030ServiceRef.IGSM01030Service.Enddummy1
            MyBase.Channel.Enddummy1(result)
        End Sub
        
        Private Function OnBegindummy1(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Element 0 must be the list that dummy1Async placed there.
            Dim poPar As System.Collections.Generic.List(Of GSM01030CmbDTO) = CType(inValues(0),System.Collections.Generic.List(Of GSM01030CmbDTO))
            Return Me.Begindummy1(poPar, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing for the same reason as OnEndSvc_R_Delete: there is no result to pack.
        ''' </summary>
        Private Function OnEnddummy1(ByVal result As System.IAsyncResult) As Object()
            Me.Enddummy1(result)
            Return Nothing
        End Function
        
        Private Sub Ondummy1Completed(ByVal state As Object)
            ' Skipped when no handler is attached, so errors from an unobserved call are dropped.
            If (Not (Me.dummy1CompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM01000Front.GSM01030ServiceRef.IGSM01030Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM01000Front.GSM01030ServiceRef.IGSM01030Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent dummy1Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub dummy1Async(ByVal poPar As System.Collections.Generic.List(Of GSM01030CmbDTO))
            Me.dummy1Async(poPar, Nothing)
        End Sub
        
        Public Sub dummy1Async(ByVal poPar As System.Collections.Generic.List(Of GSM01030CmbDTO), ByVal userState As Object)
            If (Me.onBegindummy1Delegate Is Nothing) Then
                Me.onBegindummy1Delegate = AddressOf Me.OnBegindummy1
            End If
            If (Me.onEnddummy1Delegate Is Nothing) Then
                Me.onEnddummy1Delegate = AddressOf Me.OnEnddummy1
            End If
            If (Me.ondummy1CompletedDelegate Is Nothing) Then
                Me.ondummy1CompletedDelegate = AddressOf Me.Ondummy1Completed
            End If
            ' The list is the only array element, matching index 0 read in OnBegindummy1.
            MyBase.InvokeAsync(Me.onBegindummy1Delegate, New Object() {poPar}, Me.onEnddummy1Delegate, Me.ondummy1CompletedDelegate, userState)
        End Sub
    End Class
    
End Namespace

Namespace GSM01030StreamingServiceRef
    
    ''' <summary>
    ''' Event args for the getTransParam completion; they keep the raw results array from
    ''' InvokeAsync and expose its first element as a Message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class getTransParamCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array produced by OnEndgetTransParam, with the Message at element 0; it is
        ''' Nothing-free only when the call succeeded.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws before any result is read: a TargetInvocationException wrapping Error if
                ' the call failed, or an InvalidOperationException if it was cancelled. results(0)
                ' is therefore reached only after a successful call.
                Me.RaiseExceptionIfNecessary
                ' A Message body can be read, written or copied only once, so a second handler
                ' reading this same Result after the first has consumed it will fail.
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Client for the contract with a single parameterless operation that returns a raw Message; it
    ''' uses the same InvokeAsync arrangement as GSM01030ServiceClient, with one triple of cached
    ''' delegates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GSM01030StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of GSM01000Front.GSM01030StreamingServiceRef.IGSM01030StreamingService)
        Implements GSM01000Front.GSM01030StreamingServiceRef.IGSM01030StreamingService
        
        ''' <summary>
        ''' Filled on the first getTransParamAsync call and reused afterwards.
        ''' </summary>
        Private onBegingetTransParamDelegate As BeginOperationDelegate
        
        Private onEndgetTransParamDelegate As EndOperationDelegate
        
        Private ongetTransParamCompletedDelegate As System.Threading.SendOrPostCallback
        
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
        
        Public Event getTransParamCompleted As System.EventHandler(Of GSM01000Front.GSM01030StreamingServiceRef.getTransParamCompletedEventArgs)
        
        ''' <summary>
        ''' Parameterless: the whole reply comes back as an untyped Message rather than a DTO.
        ''' </summary>
        Public Function getTransParam() As System.ServiceModel.Channels.Message Implements GSM01000Front.GSM01030StreamingServiceRef.IGSM01030StreamingService.getTransParam
            Return MyBase.Channel.getTransParam
        End Function
        
        ''' <summary>
        ''' The IAsyncResult returned here must be passed to EndgetTransParam to obtain the Message
        ''' or the error.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetTransParam(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM01000Front.GSM01030StreamingServiceRef.IGSM01030StreamingService.BegingetTransParam
            Return MyBase.Channel.BegingetTransParam(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetTransParam(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM01000Front.GSM01030StreamingServiceRef.IGSM01030StreamingService.EndgetTransParam
            Return MyBase.Channel.EndgetTransParam(result)
        End Function
        
        ''' <summary>
        ''' inValues is Nothing here, because getTransParamAsync passes Nothing as the argument
        ''' array; this method must therefore not index it.
        ''' </summary>
        Private Function OnBegingetTransParam(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetTransParam(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The Message becomes element 0, which getTransParamCompletedEventArgs.Result reads back.
        ''' </summary>
        Private Function OnEndgetTransParam(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetTransParam(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetTransParamCompleted(ByVal state As Object)
            ' As with the other operations, no args are built and nothing is raised when no
            ' handler is attached.
            If (Not (Me.getTransParamCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM01000Front.GSM01030StreamingServiceRef.IGSM01030StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM01000Front.GSM01030StreamingServiceRef.IGSM01030StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getTransParamCompleted(Me, New getTransParamCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the call with Nothing as user state.
        ''' </summary>
        Public Sub getTransParamAsync()
            Me.getTransParamAsync(Nothing)
        End Sub
        
        Public Sub getTransParamAsync(ByVal userState As Object)
            If (Me.onBegingetTransParamDelegate Is Nothing) Then
                Me.onBegingetTransParamDelegate = AddressOf Me.OnBegingetTransParam
            End If
            If (Me.onEndgetTransParamDelegate Is Nothing) Then
                Me.onEndgetTransParamDelegate = AddressOf Me.OnEndgetTransParam
            End If
            If (Me.ongetTransParamCompletedDelegate Is Nothing) Then
                Me.ongetTransParamCompletedDelegate = AddressOf Me.OngetTransParamCompleted
            End If
            ' Nothing stands in for the argument array, since the operation takes no parameters
            ' and OnBegingetTransParam ignores it.
            MyBase.InvokeAsync(Me.onBegingetTransParamDelegate, Nothing, Me.onEndgetTransParamDelegate, Me.ongetTransParamCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
