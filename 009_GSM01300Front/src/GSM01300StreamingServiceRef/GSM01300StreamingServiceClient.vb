' Wraps a remote service contract whose seven operations take no arguments and each return a raw
' System.ServiceModel.Channels.Message. Each operation can be called in three ways: a blocking
' call, a Begin/End pair, or an event-based *Async method. The *Async path is the most involved.
' getXAsync stores three delegates in per-operation fields and hands them to
' ClientBase.InvokeAsync. InvokeAsync then calls OnBeginX and later OnEndX, and posts the packed
' result to OnXCompleted, which raises the public XCompleted event. Each operation keeps its own
' delegate fields and event, so the operations share only the channel that ClientBase owns.
Namespace GSM01300StreamingServiceRef
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members rather than into them. The
    ''' class both inherits ClientBase and implements the contract itself. Every public contract
    ''' member forwards to MyBase.Channel, which ClientBase creates from the endpoint chosen in the
    ''' constructor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GSM01300StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of GSM01300Front.GSM01300StreamingServiceRef.IGSM01300StreamingService)
        Implements GSM01300Front.GSM01300StreamingServiceRef.IGSM01300StreamingService
        
        ''' <summary>
        ''' Each operation owns a Begin, End and Completed delegate field. They stay Nothing until
        ''' the first call to that operation's *Async method fills them, and that instance reuses
        ''' them on every later call.
        ''' </summary>
        Private onBegingetCoaTypeDelegate As BeginOperationDelegate
        
        Private onEndgetCoaTypeDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' This callback is the one InvokeAsync posts through the operation context it captured
        ''' when the call started. As a result, the getCoaTypeCompleted handlers run on the caller's
        ''' synchronization context (for example a UI thread) when one exists, instead of on the I/O
        ''' thread that finished the call.
        ''' </summary>
        Private ongetCoaTypeCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetBsIsDelegate As BeginOperationDelegate
        
        Private onEndgetBsIsDelegate As EndOperationDelegate
        
        Private ongetBsIsCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetDbCrDelegate As BeginOperationDelegate
        
        Private onEndgetDbCrDelegate As EndOperationDelegate
        
        Private ongetDbCrCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetCoaListDelegate As BeginOperationDelegate
        
        Private onEndgetCoaListDelegate As EndOperationDelegate
        
        Private ongetCoaListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetAvailableListDelegate As BeginOperationDelegate
        
        Private onEndgetAvailableListDelegate As EndOperationDelegate
        
        Private ongetAvailableListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetSelectedListDelegate As BeginOperationDelegate
        
        Private onEndgetSelectedListDelegate As EndOperationDelegate
        
        Private ongetSelectedListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetReportDelegate As BeginOperationDelegate
        
        Private onEndgetReportDelegate As EndOperationDelegate
        
        Private ongetReportCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Takes binding and address from the application configuration entry for this contract.
        ''' ClientBase raises an error when no suitable endpoint entry can be found.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Chooses the configuration entry by name, which is needed when more than one endpoint is
        ''' configured for the same contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the named configuration's binding and behaviors but overrides its address with the
        ''' given string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but the address comes as an EndpointAddress, which can also
        ''' carry identity and headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file at all: the caller supplies both binding and address in
        ''' code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Each XCompleted event is raised only by the matching OnXCompleted, which only
        ''' InvokeAsync reaches. Calls made through the blocking or Begin/End members never raise
        ''' these events.
        ''' </summary>
        Public Event getCoaTypeCompleted As EventHandler(Of getCoaTypeCompletedEventArgs)
        
        Public Event getBsIsCompleted As EventHandler(Of getBsIsCompletedEventArgs)
        
        Public Event getDbCrCompleted As EventHandler(Of getDbCrCompletedEventArgs)
        
        Public Event getCoaListCompleted As EventHandler(Of getCoaListCompletedEventArgs)
        
        Public Event getAvailableListCompleted As EventHandler(Of getAvailableListCompletedEventArgs)
        
        Public Event getSelectedListCompleted As EventHandler(Of getSelectedListCompletedEventArgs)
        
        Public Event getReportCompleted As EventHandler(Of getReportCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks until the reply arrives and returns it as an unread Message. A Message body can
        ''' be consumed only once, so a caller that needs the content twice must buffer it first,
        ''' for example with CreateBufferedCopy.
        ''' </summary>
        Public Function getCoaType() As System.ServiceModel.Channels.Message Implements IGSM01300StreamingService.getCoaType
            Return MyBase.Channel.getCoaType
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetCoaType(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01300StreamingService.BegingetCoaType
            ' Passes callback and asyncState through unchanged. The returned IAsyncResult must
            ' later go to EndgetCoaType to collect the reply.
            Return MyBase.Channel.BegingetCoaType(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetCoaType(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements IGSM01300StreamingService.EndgetCoaType
            ' Waits if the call has not finished yet. Any fault or communication error from the
            ' call surfaces here as an exception.
            Return MyBase.Channel.EndgetCoaType(result)
        End Function
        
        ''' <summary>
        ''' Ignores inValues, because the operation has no parameters and getCoaTypeAsync passes
        ''' Nothing for them.
        ''' </summary>
        Private Function OnBegingetCoaType(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetCoaType(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' InvokeAsync expects results as an object array. The single reply Message becomes element
        ''' 0, and that array is what later arrives as e.Results in OngetCoaTypeCompleted.
        ''' </summary>
        Private Function OnEndgetCoaType(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetCoaType(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetCoaTypeCompleted(ByVal state As Object)
            ' getCoaTypeCompletedEvent is the hidden field behind the event. When no handler is
            ' attached, the cast and the allocation of event args are skipped.
            If (Not (Me.getCoaTypeCompletedEvent) Is Nothing) Then
                ' InvokeAsync always posts its completion state as InvokeAsyncCompletedEventArgs,
                ' so this cast holds on that path. Calling this method with any other state would
                ' throw.
                Dim e As System.ServiceModel.ClientBase(Of IGSM01300StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IGSM01300StreamingService).InvokeAsyncCompletedEventArgs)
                ' Copies Results, Error, Cancelled and UserState into the operation-specific args.
                ' Handlers must check Error first, because a failed call completes through this
                ' same path.
                RaiseEvent getCoaTypeCompleted(Me, New getCoaTypeCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same as the other overload with no user state, so UserState in the completed args will
        ''' be Nothing.
        ''' </summary>
        Public Overloads Sub getCoaTypeAsync()
            Me.getCoaTypeAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState travels untouched to the completed event. Passing a distinct value per call
        ''' lets a handler tell overlapping requests apart.
        ''' </summary>
        Public Overloads Sub getCoaTypeAsync(ByVal userState As Object)
            ' The three null checks build each delegate only once per client instance. Repeated
            ' calls reuse the same delegate objects instead of allocating new ones.
            If (Me.onBegingetCoaTypeDelegate Is Nothing) Then
                Me.onBegingetCoaTypeDelegate = AddressOf Me.OnBegingetCoaType
            End If
            If (Me.onEndgetCoaTypeDelegate Is Nothing) Then
                Me.onEndgetCoaTypeDelegate = AddressOf Me.OnEndgetCoaType
            End If
            If (Me.ongetCoaTypeCompletedDelegate Is Nothing) Then
                Me.ongetCoaTypeCompletedDelegate = AddressOf Me.OngetCoaTypeCompleted
            End If
            ' Trace: getCoaTypeAsync("a") leads to OnBegingetCoaType, then BegingetCoaType. When
            ' the reply Message m is ready, OnEndgetCoaType returns {m}, and OngetCoaTypeCompleted
            ' raises getCoaTypeCompleted with Results {m} and UserState "a".
            MyBase.InvokeAsync(Me.onBegingetCoaTypeDelegate, Nothing, Me.onEndgetCoaTypeDelegate, Me.ongetCoaTypeCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Same blocking pattern as getCoaType. The reply is a single unread Message, not typed
        ''' data.
        ''' </summary>
        Public Function getBsIs() As System.ServiceModel.Channels.Message Implements IGSM01300StreamingService.getBsIs
            Return MyBase.Channel.getBsIs
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetBsIs(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01300StreamingService.BegingetBsIs
            ' The asyncState given here comes back on the IAsyncResult and is also passed to the
            ' callback.
            Return MyBase.Channel.BegingetBsIs(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetBsIs(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements IGSM01300StreamingService.EndgetBsIs
            ' Must receive the IAsyncResult returned by BegingetBsIs for this same client. Errors
            ' from the call are raised here.
            Return MyBase.Channel.EndgetBsIs(result)
        End Function
        
        ''' <summary>
        ''' The inValues array is unused because getBsIs takes no input.
        ''' </summary>
        Private Function OnBegingetBsIs(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetBsIs(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the Message into the one-element array that InvokeAsync reports as e.Results.
        ''' </summary>
        Private Function OnEndgetBsIs(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetBsIs(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetBsIsCompleted(ByVal state As Object)
            ' Skips building event args when no handler is subscribed to getBsIsCompleted.
            If (Not (Me.getBsIsCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IGSM01300StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IGSM01300StreamingService).InvokeAsyncCompletedEventArgs)
                ' Builds getBsIsCompletedEventArgs from the InvokeAsync result, carrying the error
                ' and cancellation flags along with the Message array.
                RaiseEvent getBsIsCompleted(Me, New getBsIsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getBsIsAsync()
            Me.getBsIsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates this operation's three delegates on first use, then starts the call with no
        ''' input values.
        ''' </summary>
        Public Overloads Sub getBsIsAsync(ByVal userState As Object)
            If (Me.onBegingetBsIsDelegate Is Nothing) Then
                Me.onBegingetBsIsDelegate = AddressOf Me.OnBegingetBsIs
            End If
            If (Me.onEndgetBsIsDelegate Is Nothing) Then
                Me.onEndgetBsIsDelegate = AddressOf Me.OnEndgetBsIs
            End If
            If (Me.ongetBsIsCompletedDelegate Is Nothing) Then
                Me.ongetBsIsCompletedDelegate = AddressOf Me.OngetBsIsCompleted
            End If
            ' Returns at once. The outcome arrives only through the getBsIsCompleted event.
            MyBase.InvokeAsync(Me.onBegingetBsIsDelegate, Nothing, Me.onEndgetBsIsDelegate, Me.ongetBsIsCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Same blocking forwarder pattern as the earlier operations, for getDbCr.
        ''' </summary>
        Public Function getDbCr() As System.ServiceModel.Channels.Message Implements IGSM01300StreamingService.getDbCr
            Return MyBase.Channel.getDbCr
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetDbCr(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01300StreamingService.BegingetDbCr
            ' Begin half of the getDbCr pair; it must be matched with EndgetDbCr.
            Return MyBase.Channel.BegingetDbCr(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetDbCr(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements IGSM01300StreamingService.EndgetDbCr
            ' Completes the getDbCr call and returns its Message, or throws the call's error.
            Return MyBase.Channel.EndgetDbCr(result)
        End Function
        
        Private Function OnBegingetDbCr(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetDbCr(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Turns the single Message into the results array that InvokeAsync expects.
        ''' </summary>
        Private Function OnEndgetDbCr(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetDbCr(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetDbCrCompleted(ByVal state As Object)
            If (Not (Me.getDbCrCompletedEvent) Is Nothing) Then
                ' The state object carries Results, Error, Cancelled and UserState from the
                ' finished InvokeAsync call.
                Dim e As System.ServiceModel.ClientBase(Of IGSM01300StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IGSM01300StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getDbCrCompleted(Me, New getDbCrCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getDbCrAsync()
            Me.getDbCrAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily fills the getDbCr delegate fields, so the first call pays the small allocation
        ''' cost and later calls do not.
        ''' </summary>
        Public Overloads Sub getDbCrAsync(ByVal userState As Object)
            If (Me.onBegingetDbCrDelegate Is Nothing) Then
                Me.onBegingetDbCrDelegate = AddressOf Me.OnBegingetDbCr
            End If
            If (Me.onEndgetDbCrDelegate Is Nothing) Then
                Me.onEndgetDbCrDelegate = AddressOf Me.OnEndgetDbCr
            End If
            If (Me.ongetDbCrCompletedDelegate Is Nothing) Then
                Me.ongetDbCrCompletedDelegate = AddressOf Me.OngetDbCrCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetDbCrDelegate, Nothing, Me.onEndgetDbCrDelegate, Me.ongetDbCrCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for getCoaList; the list content is inside the returned Message body.
        ''' </summary>
        Public Function getCoaList() As System.ServiceModel.Channels.Message Implements IGSM01300StreamingService.getCoaList
            Return MyBase.Channel.getCoaList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetCoaList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01300StreamingService.BegingetCoaList
            ' Starts getCoaList without blocking; the callback runs when the reply is ready.
            Return MyBase.Channel.BegingetCoaList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetCoaList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements IGSM01300StreamingService.EndgetCoaList
            ' Ends getCoaList and yields the Message. Calling it before completion waits for the
            ' reply.
            Return MyBase.Channel.EndgetCoaList(result)
        End Function
        
        Private Function OnBegingetCoaList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetCoaList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Element 0 of the returned array is the getCoaList reply.
        ''' </summary>
        Private Function OnEndgetCoaList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetCoaList(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetCoaListCompleted(ByVal state As Object)
            ' Nothing is raised unless some code has attached to getCoaListCompleted.
            If (Not (Me.getCoaListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IGSM01300StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IGSM01300StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getCoaListCompleted(Me, New getCoaListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getCoaListAsync()
            Me.getCoaListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based getCoaList. userState is echoed back so a handler can match replies to
        ''' requests.
        ''' </summary>
        Public Overloads Sub getCoaListAsync(ByVal userState As Object)
            If (Me.onBegingetCoaListDelegate Is Nothing) Then
                Me.onBegingetCoaListDelegate = AddressOf Me.OnBegingetCoaList
            End If
            If (Me.onEndgetCoaListDelegate Is Nothing) Then
                Me.onEndgetCoaListDelegate = AddressOf Me.OnEndgetCoaList
            End If
            If (Me.ongetCoaListCompletedDelegate Is Nothing) Then
                Me.ongetCoaListCompletedDelegate = AddressOf Me.OngetCoaListCompleted
            End If
            ' Nothing is passed as the inValues argument because getCoaList has no parameters.
            MyBase.InvokeAsync(Me.onBegingetCoaListDelegate, Nothing, Me.onEndgetCoaListDelegate, Me.ongetCoaListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for getAvailableList, forwarded straight to the channel.
        ''' </summary>
        Public Function getAvailableList() As System.ServiceModel.Channels.Message Implements IGSM01300StreamingService.getAvailableList
            Return MyBase.Channel.getAvailableList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetAvailableList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01300StreamingService.BegingetAvailableList
            ' Async start of getAvailableList; callback and state are not inspected here.
            Return MyBase.Channel.BegingetAvailableList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetAvailableList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements IGSM01300StreamingService.EndgetAvailableList
            ' Returns the getAvailableList reply Message for the given IAsyncResult.
            Return MyBase.Channel.EndgetAvailableList(result)
        End Function
        
        Private Function OnBegingetAvailableList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetAvailableList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Single-element result array for InvokeAsync; its order must match what the completed
        ''' args read.
        ''' </summary>
        Private Function OnEndgetAvailableList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetAvailableList(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetAvailableListCompleted(ByVal state As Object)
            ' Guards the cast and the event raise behind an attached-handler check.
            If (Not (Me.getAvailableListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IGSM01300StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IGSM01300StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getAvailableListCompleted(Me, New getAvailableListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getAvailableListAsync()
            Me.getAvailableListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Wires this operation's three delegates once, then hands them to InvokeAsync.
        ''' </summary>
        Public Overloads Sub getAvailableListAsync(ByVal userState As Object)
            If (Me.onBegingetAvailableListDelegate Is Nothing) Then
                Me.onBegingetAvailableListDelegate = AddressOf Me.OnBegingetAvailableList
            End If
            If (Me.onEndgetAvailableListDelegate Is Nothing) Then
                Me.onEndgetAvailableListDelegate = AddressOf Me.OnEndgetAvailableList
            End If
            If (Me.ongetAvailableListCompletedDelegate Is Nothing) Then
                Me.ongetAvailableListCompletedDelegate = AddressOf Me.OngetAvailableListCompleted
            End If
            ' Completion is reported on the getAvailableListCompleted event, on the context
            ' captured when this call began.
            MyBase.InvokeAsync(Me.onBegingetAvailableListDelegate, Nothing, Me.onEndgetAvailableListDelegate, Me.ongetAvailableListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for getSelectedList, returning the raw reply.
        ''' </summary>
        Public Function getSelectedList() As System.ServiceModel.Channels.Message Implements IGSM01300StreamingService.getSelectedList
            Return MyBase.Channel.getSelectedList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetSelectedList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01300StreamingService.BegingetSelectedList
            ' Begin half of getSelectedList, using the same asyncState flow as the other pairs.
            Return MyBase.Channel.BegingetSelectedList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetSelectedList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements IGSM01300StreamingService.EndgetSelectedList
            ' End half of getSelectedList; it rethrows any error from the remote call.
            Return MyBase.Channel.EndgetSelectedList(result)
        End Function
        
        Private Function OnBegingetSelectedList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetSelectedList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The Message becomes e.Results(0) for the completed callback.
        ''' </summary>
        Private Function OnEndgetSelectedList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetSelectedList(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetSelectedListCompleted(ByVal state As Object)
            ' Handler check for getSelectedListCompleted before any work is done.
            If (Not (Me.getSelectedListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IGSM01300StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IGSM01300StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getSelectedListCompleted(Me, New getSelectedListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getSelectedListAsync()
            Me.getSelectedListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState reaches getSelectedListCompletedEventArgs unchanged.
        ''' </summary>
        Public Overloads Sub getSelectedListAsync(ByVal userState As Object)
            If (Me.onBegingetSelectedListDelegate Is Nothing) Then
                Me.onBegingetSelectedListDelegate = AddressOf Me.OnBegingetSelectedList
            End If
            If (Me.onEndgetSelectedListDelegate Is Nothing) Then
                Me.onEndgetSelectedListDelegate = AddressOf Me.OnEndgetSelectedList
            End If
            If (Me.ongetSelectedListCompletedDelegate Is Nothing) Then
                Me.ongetSelectedListCompletedDelegate = AddressOf Me.OngetSelectedListCompleted
            End If
            ' Starts getSelectedList through InvokeAsync and does not wait for it.
            MyBase.InvokeAsync(Me.onBegingetSelectedListDelegate, Nothing, Me.onEndgetSelectedListDelegate, Me.ongetSelectedListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for getReport. The reply Message can carry a large body, which the caller
        ''' reads once.
        ''' </summary>
        Public Function getReport() As System.ServiceModel.Channels.Message Implements IGSM01300StreamingService.getReport
            Return MyBase.Channel.getReport
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetReport(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01300StreamingService.BegingetReport
            ' Starts getReport asynchronously and returns the IAsyncResult to pass to
            ' EndgetReport.
            Return MyBase.Channel.BegingetReport(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetReport(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements IGSM01300StreamingService.EndgetReport
            ' Finishes getReport and returns its Message, or throws if the call failed.
            Return MyBase.Channel.EndgetReport(result)
        End Function
        
        Private Function OnBegingetReport(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetReport(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the report Message for InvokeAsync's object-array result contract.
        ''' </summary>
        Private Function OnEndgetReport(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetReport(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetReportCompleted(ByVal state As Object)
            ' Raises getReportCompleted only when at least one handler is attached.
            If (Not (Me.getReportCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IGSM01300StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IGSM01300StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getReportCompleted(Me, New getReportCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getReportAsync()
            Me.getReportAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based getReport. The three delegates are built on the first call and reused
        ''' afterwards.
        ''' </summary>
        Public Overloads Sub getReportAsync(ByVal userState As Object)
            If (Me.onBegingetReportDelegate Is Nothing) Then
                Me.onBegingetReportDelegate = AddressOf Me.OnBegingetReport
            End If
            If (Me.onEndgetReportDelegate Is Nothing) Then
                Me.onEndgetReportDelegate = AddressOf Me.OnEndgetReport
            End If
            If (Me.ongetReportCompletedDelegate Is Nothing) Then
                Me.ongetReportCompletedDelegate = AddressOf Me.OngetReportCompleted
            End If
            ' Last step of the async path: InvokeAsync drives Begin and End and finally posts
            ' OngetReportCompleted with the packed results.
            MyBase.InvokeAsync(Me.onBegingetReportDelegate, Nothing, Me.onEndgetReportDelegate, Me.ongetReportCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
