' Client proxy for a WCF service with eight operations that take no arguments and each reply with
' a raw System.ServiceModel.Channels.Message. Each operation is offered three ways: a blocking
' call, a Begin/End pair that forwards straight to the channel, and an event-based Async method
' that hands private begin, end and completion delegates to ClientBase.InvokeAsync. On the event
' path the end adapter packs the reply into a one-element Object array, ClientBase returns it as
' Results of an InvokeAsyncCompletedEventArgs, and the completion handler rewraps it in the
' operation's own event args before raising its Completed event. Beyond ClientBase, the only state
' kept is the lazily filled delegate cache, three fields per operation.
Imports System.ServiceModel
Imports System.ServiceModel.Channels

Namespace SAM01200StreamingServiceRef
    
    ''' <summary>
    ''' Endpoint, binding and channel lifetime all come from ClientBase; the class adds no open,
    ''' close or abort logic, so callers close or abort the client through the inherited members.
    ''' DebuggerStepThrough makes the debugger step over these forwarding members rather than into
    ''' them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class SAM01200StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService)
        Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService
        
        ''' <summary>
        ''' Cached begin delegate for the event-based getUserList call. This field and the next two
        ''' start as Nothing, are filled on the first getUserListAsync call and are reused on later
        ''' ones. The same three-field pattern repeats below for each operation.
        ''' </summary>
        Private onBegingetUserListDelegate As BeginOperationDelegate
        
        Private onEndgetUserListDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Typed as SendOrPostCallback because ClientBase does not call the completion directly; it
        ''' posts it through an AsyncOperation created when the call starts.
        ''' </summary>
        Private ongetUserListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetUserCompanyListDelegate As BeginOperationDelegate
        
        Private onEndgetUserCompanyListDelegate As EndOperationDelegate
        
        Private ongetUserCompanyListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetUserMenuListDelegate As BeginOperationDelegate
        
        Private onEndgetUserMenuListDelegate As EndOperationDelegate
        
        Private ongetUserMenuListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetCompanyMultipleDelegate As BeginOperationDelegate
        
        Private onEndgetCompanyMultipleDelegate As EndOperationDelegate
        
        Private ongetCompanyMultipleCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetMenuMultipleDelegate As BeginOperationDelegate
        
        Private onEndgetMenuMultipleDelegate As EndOperationDelegate
        
        Private ongetMenuMultipleCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetCompanyCopyListDelegate As BeginOperationDelegate
        
        Private onEndgetCompanyCopyListDelegate As EndOperationDelegate
        
        Private ongetCompanyCopyListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetMenuCopyListDelegate As BeginOperationDelegate
        
        Private onEndgetMenuCopyListDelegate As EndOperationDelegate
        
        Private ongetMenuCopyListCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The GetAssignmentUserList members use a capital G throughout, in the event and the Async
        ''' methods too, so code subscribing to them must match that casing.
        ''' </summary>
        Private onBeginGetAssignmentUserListDelegate As BeginOperationDelegate
        
        Private onEndGetAssignmentUserListDelegate As EndOperationDelegate
        
        Private onGetAssignmentUserListCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the default client endpoint from configuration for this contract; ClientBase fails
        ''' when none is configured or when the choice is ambiguous.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the named endpoint element from configuration, which is the way to choose when
        ''' several endpoints exist for this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes binding and behaviors from the named endpoint element but replaces its address
        ''' with the given URI string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Like the string overload, but the EndpointAddress object can also carry identity and
        ''' address headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code with no configuration lookup, so transfer mode and
        ''' message size limits needed for large Message replies must already be set on this
        ''' binding.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised at most once per getUserListAsync call, when the reply, an error or a
        ''' cancellation arrives; nothing is raised if no handler is attached at that moment.
        ''' </summary>
        Public Event getUserListCompleted As System.EventHandler(Of getUserListCompletedEventArgs)
        
        Public Event getUserCompanyListCompleted As System.EventHandler(Of getUserCompanyListCompletedEventArgs)
        
        Public Event getUserMenuListCompleted As System.EventHandler(Of getUserMenuListCompletedEventArgs)
        
        Public Event getCompanyMultipleCompleted As System.EventHandler(Of getCompanyMultipleCompletedEventArgs)
        
        Public Event getMenuMultipleCompleted As System.EventHandler(Of getMenuMultipleCompletedEventArgs)
        
        Public Event getCompanyCopyListCompleted As System.EventHandler(Of getCompanyCopyListCompletedEventArgs)
        
        Public Event getMenuCopyListCompleted As System.EventHandler(Of getMenuCopyListCompletedEventArgs)
        
        ''' <summary>
        ''' Raised for GetAssignmentUserListAsync calls only; the blocking and Begin/End paths never
        ''' touch these events.
        ''' </summary>
        Public Event GetAssignmentUserListCompleted As System.EventHandler(Of GetAssignmentUserListCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks until the reply arrives. A Message body can be read only once, so the caller must
        ''' read or copy it before handing it on, and should close it when done.
        ''' </summary>
        Public Function getUserList() As System.ServiceModel.Channels.Message Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.getUserList
            Return MyBase.Channel.getUserList
        End Function
        
        ''' <summary>
        ''' Low-level start hidden from IntelliSense by EditorBrowsable Advanced. The callback runs
        ''' when the call completes and asyncState is carried in the returned IAsyncResult; each
        ''' call is to be finished with EndgetUserList on that result.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetUserList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.BegingetUserList
            Return MyBase.Channel.BegingetUserList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Any fault or communication error from the call surfaces here as an exception, which is
        ''' where Begin/End callers must handle failures.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetUserList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.EndgetUserList
            Return MyBase.Channel.EndgetUserList(result)
        End Function
        
        ''' <summary>
        ''' Adapter with the BeginOperationDelegate signature. inValues is ignored because the
        ''' operation has no parameters, and callback and asyncState come from
        ''' ClientBase.InvokeAsync, not from the caller's userState.
        ''' </summary>
        Private Function OnBegingetUserList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetUserList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Adapter with the EndOperationDelegate signature; the returned array becomes e.Results in
        ''' the completion handler and is passed unchanged to getUserListCompletedEventArgs.
        ''' </summary>
        Private Function OnEndgetUserList(ByVal result As System.IAsyncResult) As Object()
            ' If this throws, ClientBase catches the exception and reports it through e.Error
            ' instead of letting it escape to the thread that finished the call.
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetUserList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs through the posted callback, so with a captured synchronization context such as a
        ''' UI thread the event is raised on that context.
        ''' </summary>
        Private Sub OngetUserListCompleted(ByVal state As Object)
            ' getUserListCompletedEvent is the hidden backing delegate VB generates for the event;
            ' testing it skips building event args when nobody is listening.
            If (Not (Me.getUserListCompletedEvent) Is Nothing) Then
                ' This delegate is handed only to InvokeAsync, so state is the completion args
                ' object ClientBase posts.
                Dim e As System.ServiceModel.ClientBase(Of SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService).InvokeAsyncCompletedEventArgs)
                ' Error, Cancelled and UserState pass through as received; handlers should test
                ' Error first, since a failed call carries no reply in Results.
                RaiseEvent getUserListCompleted(Me, New getUserListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' With no caller state, the Completed event reports UserState as Nothing.
        ''' </summary>
        Public Sub getUserListAsync()
            Me.getUserListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns at once; userState comes back unchanged in the Completed
        ''' event, letting one handler tell overlapping calls apart.
        ''' </summary>
        Public Sub getUserListAsync(ByVal userState As Object)
            ' The Nothing checks are not synchronized, so two threads making the first call
            ' together may each assign a delegate; both point to the same method.
            If (Me.onBegingetUserListDelegate Is Nothing) Then
                Me.onBegingetUserListDelegate = AddressOf Me.OnBegingetUserList
            End If
            If (Me.onEndgetUserListDelegate Is Nothing) Then
                Me.onEndgetUserListDelegate = AddressOf Me.OnEndgetUserList
            End If
            If (Me.ongetUserListCompletedDelegate Is Nothing) Then
                Me.ongetUserListCompletedDelegate = AddressOf Me.OngetUserListCompleted
            End If
            ' Nothing is passed as inValues because getUserList takes no arguments. ClientBase
            ' runs the begin adapter, then the end adapter when the reply arrives, then posts the
            ' completion callback.
            MyBase.InvokeAsync(Me.onBegingetUserListDelegate, Nothing, Me.onEndgetUserListDelegate, Me.ongetUserListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Same blocking shape as getUserList; once the underlying channel has faulted, this call
        ''' throws instead of sending.
        ''' </summary>
        Public Function getUserCompanyList() As System.ServiceModel.Channels.Message Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.getUserCompanyList
            Return MyBase.Channel.getUserCompanyList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetUserCompanyList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.BegingetUserCompanyList
            Return MyBase.Channel.BegingetUserCompanyList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetUserCompanyList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.EndgetUserCompanyList
            Return MyBase.Channel.EndgetUserCompanyList(result)
        End Function
        
        ''' <summary>
        ''' The unused inValues slot exists because BeginOperationDelegate has one fixed signature
        ''' for operations with and without parameters.
        ''' </summary>
        Private Function OnBegingetUserCompanyList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetUserCompanyList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The generic InvokeAsync path moves results as Object arrays whatever the operation, so
        ''' the single Message reply sits at index 0.
        ''' </summary>
        Private Function OnEndgetUserCompanyList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetUserCompanyList(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetUserCompanyListCompleted(ByVal state As Object)
            ' If handlers were removed between starting the call and its completion, the result is
            ' not passed anywhere.
            If (Not (Me.getUserCompanyListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getUserCompanyListCompleted(Me, New getUserCompanyListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub getUserCompanyListAsync()
            Me.getUserCompanyListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The cached delegates are bound to this instance, so the Completed event fires on the
        ''' same client object that started the call.
        ''' </summary>
        Public Sub getUserCompanyListAsync(ByVal userState As Object)
            If (Me.onBegingetUserCompanyListDelegate Is Nothing) Then
                Me.onBegingetUserCompanyListDelegate = AddressOf Me.OnBegingetUserCompanyList
            End If
            If (Me.onEndgetUserCompanyListDelegate Is Nothing) Then
                Me.onEndgetUserCompanyListDelegate = AddressOf Me.OnEndgetUserCompanyList
            End If
            If (Me.ongetUserCompanyListCompletedDelegate Is Nothing) Then
                Me.ongetUserCompanyListCompletedDelegate = AddressOf Me.OngetUserCompanyListCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetUserCompanyListDelegate, Nothing, Me.onEndgetUserCompanyListDelegate, Me.ongetUserCompanyListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' The menu list arrives as an unparsed Message; any reading into typed data happens in the
        ''' caller.
        ''' </summary>
        Public Function getUserMenuList() As System.ServiceModel.Channels.Message Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.getUserMenuList
            Return MyBase.Channel.getUserMenuList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetUserMenuList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.BegingetUserMenuList
            Return MyBase.Channel.BegingetUserMenuList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass the IAsyncResult returned by BegingetUserMenuList, not one from another operation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetUserMenuList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.EndgetUserMenuList
            Return MyBase.Channel.EndgetUserMenuList(result)
        End Function
        
        Private Function OnBegingetUserMenuList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetUserMenuList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the reply in the order getUserMenuListCompletedEventArgs receives it through
        ''' e.Results.
        ''' </summary>
        Private Function OnEndgetUserMenuList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetUserMenuList(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetUserMenuListCompleted(ByVal state As Object)
            ' A handler that is attached after the reply has been posted but before this check
            ' still receives the event.
            If (Not (Me.getUserMenuListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getUserMenuListCompleted(Me, New getUserMenuListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub getUserMenuListAsync()
            Me.getUserMenuListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Several getUserMenuListAsync calls may be outstanding at once and can complete in any
        ''' order, so userState is the only link between a call and its event.
        ''' </summary>
        Public Sub getUserMenuListAsync(ByVal userState As Object)
            If (Me.onBegingetUserMenuListDelegate Is Nothing) Then
                Me.onBegingetUserMenuListDelegate = AddressOf Me.OnBegingetUserMenuList
            End If
            If (Me.onEndgetUserMenuListDelegate Is Nothing) Then
                Me.onEndgetUserMenuListDelegate = AddressOf Me.OnEndgetUserMenuList
            End If
            If (Me.ongetUserMenuListCompletedDelegate Is Nothing) Then
                Me.ongetUserMenuListCompletedDelegate = AddressOf Me.OngetUserMenuListCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetUserMenuListDelegate, Nothing, Me.onEndgetUserMenuListDelegate, Me.ongetUserMenuListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call; a timeout or fault from the service is thrown here to the caller.
        ''' </summary>
        Public Function getCompanyMultiple() As System.ServiceModel.Channels.Message Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.getCompanyMultiple
            Return MyBase.Channel.getCompanyMultiple
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetCompanyMultiple(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.BegingetCompanyMultiple
            Return MyBase.Channel.BegingetCompanyMultiple(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetCompanyMultiple(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.EndgetCompanyMultiple
            Return MyBase.Channel.EndgetCompanyMultiple(result)
        End Function
        
        ''' <summary>
        ''' Forwards to the public Begin method so the event path and the Begin/End path share one
        ''' channel call.
        ''' </summary>
        Private Function OnBegingetCompanyMultiple(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetCompanyMultiple(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' If the End call throws, no array is returned and ClientBase supplies the exception as
        ''' e.Error.
        ''' </summary>
        Private Function OnEndgetCompanyMultiple(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetCompanyMultiple(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetCompanyMultipleCompleted(ByVal state As Object)
            If (Not (Me.getCompanyMultipleCompletedEvent) Is Nothing) Then
                ' The cast relies on this callback being registered only through InvokeAsync in
                ' getCompanyMultipleAsync.
                Dim e As System.ServiceModel.ClientBase(Of SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getCompanyMultipleCompleted(Me, New getCompanyMultipleCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub getCompanyMultipleAsync()
            Me.getCompanyMultipleAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The three Nothing checks run on every call, but after the first one they only reuse the
        ''' cached delegates.
        ''' </summary>
        Public Sub getCompanyMultipleAsync(ByVal userState As Object)
            If (Me.onBegingetCompanyMultipleDelegate Is Nothing) Then
                Me.onBegingetCompanyMultipleDelegate = AddressOf Me.OnBegingetCompanyMultiple
            End If
            If (Me.onEndgetCompanyMultipleDelegate Is Nothing) Then
                Me.onEndgetCompanyMultipleDelegate = AddressOf Me.OnEndgetCompanyMultiple
            End If
            If (Me.ongetCompanyMultipleCompletedDelegate Is Nothing) Then
                Me.ongetCompanyMultipleCompletedDelegate = AddressOf Me.OngetCompanyMultipleCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetCompanyMultipleDelegate, Nothing, Me.onEndgetCompanyMultipleDelegate, Me.ongetCompanyMultipleCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Reply is the raw message as received; reading its body consumes it, so pass it on only
        ''' once.
        ''' </summary>
        Public Function getMenuMultiple() As System.ServiceModel.Channels.Message Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.getMenuMultiple
            Return MyBase.Channel.getMenuMultiple
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetMenuMultiple(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.BegingetMenuMultiple
            Return MyBase.Channel.BegingetMenuMultiple(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetMenuMultiple(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.EndgetMenuMultiple
            Return MyBase.Channel.EndgetMenuMultiple(result)
        End Function
        
        ''' <summary>
        ''' callback here is ClientBase's own completion hook, which is what later drives the end
        ''' adapter and the posted event.
        ''' </summary>
        Private Function OnBegingetMenuMultiple(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetMenuMultiple(callback, asyncState)
        End Function
        
        Private Function OnEndgetMenuMultiple(ByVal result As System.IAsyncResult) As Object()
            ' Ending the call here on the completion path lets ClientBase turn a thrown fault into
            ' e.Error.
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetMenuMultiple(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetMenuMultipleCompleted(ByVal state As Object)
            ' getMenuMultipleCompletedEvent is Nothing while no handler is attached, which makes
            ' the whole raise step a no-op.
            If (Not (Me.getMenuMultipleCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getMenuMultipleCompleted(Me, New getMenuMultipleCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub getMenuMultipleAsync()
            Me.getMenuMultipleAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns before any network work finishes; results arrive only through
        ''' getMenuMultipleCompleted.
        ''' </summary>
        Public Sub getMenuMultipleAsync(ByVal userState As Object)
            If (Me.onBegingetMenuMultipleDelegate Is Nothing) Then
                Me.onBegingetMenuMultipleDelegate = AddressOf Me.OnBegingetMenuMultiple
            End If
            If (Me.onEndgetMenuMultipleDelegate Is Nothing) Then
                Me.onEndgetMenuMultipleDelegate = AddressOf Me.OnEndgetMenuMultiple
            End If
            If (Me.ongetMenuMultipleCompletedDelegate Is Nothing) Then
                Me.ongetMenuMultipleCompletedDelegate = AddressOf Me.OngetMenuMultipleCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetMenuMultipleDelegate, Nothing, Me.onEndgetMenuMultipleDelegate, Me.ongetMenuMultipleCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call sharing the channel that ClientBase created for this client with all the
        ''' other operations.
        ''' </summary>
        Public Function getCompanyCopyList() As System.ServiceModel.Channels.Message Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.getCompanyCopyList
            Return MyBase.Channel.getCompanyCopyList
        End Function
        
        ''' <summary>
        ''' Begin/End path with no event involved; the caller's callback runs on whichever thread
        ''' completes the call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetCompanyCopyList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.BegingetCompanyCopyList
            Return MyBase.Channel.BegingetCompanyCopyList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetCompanyCopyList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.EndgetCompanyCopyList
            Return MyBase.Channel.EndgetCompanyCopyList(result)
        End Function
        
        Private Function OnBegingetCompanyCopyList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetCompanyCopyList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Result array for the event path; its length is one because the operation returns exactly
        ''' one Message.
        ''' </summary>
        Private Function OnEndgetCompanyCopyList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetCompanyCopyList(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetCompanyCopyListCompleted(ByVal state As Object)
            If (Not (Me.getCompanyCopyListCompletedEvent) Is Nothing) Then
                ' Cancelled is carried over as ClientBase reports it.
                Dim e As System.ServiceModel.ClientBase(Of SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getCompanyCopyListCompleted(Me, New getCompanyCopyListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub getCompanyCopyListAsync()
            Me.getCompanyCopyListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is not examined here; it is only carried through to the event args.
        ''' </summary>
        Public Sub getCompanyCopyListAsync(ByVal userState As Object)
            If (Me.onBegingetCompanyCopyListDelegate Is Nothing) Then
                Me.onBegingetCompanyCopyListDelegate = AddressOf Me.OnBegingetCompanyCopyList
            End If
            If (Me.onEndgetCompanyCopyListDelegate Is Nothing) Then
                Me.onEndgetCompanyCopyListDelegate = AddressOf Me.OnEndgetCompanyCopyList
            End If
            If (Me.ongetCompanyCopyListCompletedDelegate Is Nothing) Then
                Me.ongetCompanyCopyListCompletedDelegate = AddressOf Me.OngetCompanyCopyListCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetCompanyCopyListDelegate, Nothing, Me.onEndgetCompanyCopyListDelegate, Me.ongetCompanyCopyListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Returns the reply without inspecting it; an empty or fault body is left for the caller
        ''' to detect.
        ''' </summary>
        Public Function getMenuCopyList() As System.ServiceModel.Channels.Message Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.getMenuCopyList
            Return MyBase.Channel.getMenuCopyList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetMenuCopyList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.BegingetMenuCopyList
            Return MyBase.Channel.BegingetMenuCopyList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetMenuCopyList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.EndgetMenuCopyList
            Return MyBase.Channel.EndgetMenuCopyList(result)
        End Function
        
        ''' <summary>
        ''' Begin adapter for getMenuCopyListAsync; it never reads inValues, which is passed as
        ''' Nothing below.
        ''' </summary>
        Private Function OnBegingetMenuCopyList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetMenuCopyList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The returned array is the e.Results that OngetMenuCopyListCompleted forwards.
        ''' </summary>
        Private Function OnEndgetMenuCopyList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetMenuCopyList(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetMenuCopyListCompleted(ByVal state As Object)
            If (Not (Me.getMenuCopyListCompletedEvent) Is Nothing) Then
                ' The state object is the args ClientBase built, holding either this array or the
                ' caught exception.
                Dim e As System.ServiceModel.ClientBase(Of SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getMenuCopyListCompleted(Me, New getMenuCopyListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub getMenuCopyListAsync()
            Me.getMenuCopyListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Delegates are created once per client instance and reused, so repeated calls do not
        ''' allocate new ones.
        ''' </summary>
        Public Sub getMenuCopyListAsync(ByVal userState As Object)
            If (Me.onBegingetMenuCopyListDelegate Is Nothing) Then
                Me.onBegingetMenuCopyListDelegate = AddressOf Me.OnBegingetMenuCopyList
            End If
            If (Me.onEndgetMenuCopyListDelegate Is Nothing) Then
                Me.onEndgetMenuCopyListDelegate = AddressOf Me.OnEndgetMenuCopyList
            End If
            If (Me.ongetMenuCopyListCompletedDelegate Is Nothing) Then
                Me.ongetMenuCopyListCompletedDelegate = AddressOf Me.OngetMenuCopyListCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetMenuCopyListDelegate, Nothing, Me.onEndgetMenuCopyListDelegate, Me.ongetMenuCopyListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for the assignment user list, with the same Message ownership rules as the
        ''' other operations.
        ''' </summary>
        Public Function GetAssignmentUserList() As System.ServiceModel.Channels.Message Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.GetAssignmentUserList
            Return MyBase.Channel.GetAssignmentUserList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetAssignmentUserList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.BeginGetAssignmentUserList
            Return MyBase.Channel.BeginGetAssignmentUserList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetAssignmentUserList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService.EndGetAssignmentUserList
            Return MyBase.Channel.EndGetAssignmentUserList(result)
        End Function
        
        ''' <summary>
        ''' Ignores inValues and forwards ClientBase's callback and state to
        ''' BeginGetAssignmentUserList.
        ''' </summary>
        Private Function OnBeginGetAssignmentUserList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetAssignmentUserList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single reply for ClientBase's result array.
        ''' </summary>
        Private Function OnEndGetAssignmentUserList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetAssignmentUserList(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetAssignmentUserListCompleted(ByVal state As Object)
            ' GetAssignmentUserListCompletedEvent is the backing field VB generates for the
            ' capital-G event declared above.
            If (Not (Me.GetAssignmentUserListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01200Front.SAM01200StreamingServiceRef.ISAM01200StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetAssignmentUserListCompleted(Me, New GetAssignmentUserListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub GetAssignmentUserListAsync()
            Me.GetAssignmentUserListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Like the other Async methods, it fills its three cached delegates on first use and
        ''' passes Nothing as inValues, since the operation has no parameters.
        ''' </summary>
        Public Sub GetAssignmentUserListAsync(ByVal userState As Object)
            If (Me.onBeginGetAssignmentUserListDelegate Is Nothing) Then
                Me.onBeginGetAssignmentUserListDelegate = AddressOf Me.OnBeginGetAssignmentUserList
            End If
            If (Me.onEndGetAssignmentUserListDelegate Is Nothing) Then
                Me.onEndGetAssignmentUserListDelegate = AddressOf Me.OnEndGetAssignmentUserList
            End If
            If (Me.onGetAssignmentUserListCompletedDelegate Is Nothing) Then
                Me.onGetAssignmentUserListCompletedDelegate = AddressOf Me.OnGetAssignmentUserListCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetAssignmentUserListDelegate, Nothing, Me.onEndGetAssignmentUserListDelegate, Me.onGetAssignmentUserListCompletedDelegate, userState)
        End Sub
        
    End Class
    
End Namespace
