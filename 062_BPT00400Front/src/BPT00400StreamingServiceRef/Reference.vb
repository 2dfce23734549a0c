' Wraps a WCF client channel for a contract with five parameterless operations, each returning a
' raw System.ServiceModel.Channels.Message rather than a typed value. Each operation can be called
' directly on the channel, through a Begin/End pair, or through an event-based Async method. The
' event path runs through ClientBase.InvokeAsync: a private OnBegin adapter starts the call, an
' OnEnd adapter packs the Message into a one-element array, and a completion callback wraps that
' array in the operation's CompletedEventArgs and raises its event. Each event-args Result reads
' element 0, so the packing and that index must stay in step.
Option Strict On
Option Explicit On


Namespace BPT00400StreamingServiceRef
    
    ''' <summary>
    ''' Carries the outcome of one getComboPropertyListAsync call to the
    ''' getComboPropertyListCompleted event: the error, the cancel flag and the caller's user state
    ''' go to the base class, and the returned Message stays in the results array.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class getComboPropertyListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array built by OnEndgetComboPropertyList, with the Message at index 0; it is
        ''' Nothing when the call failed before that adapter ran, which is why Result checks for an
        ''' error before indexing.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Receives the fields of ClientBase's InvokeAsyncCompletedEventArgs one for one; the array
        ''' is stored as given, not copied.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Gives the same Message object on each read, and a Message body can be consumed only
        ''' once, so a handler should read it once and keep the object rather than read its body on
        ''' each access.
        ''' </summary>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws a TargetInvocationException wrapping the call's error, or an
                ' InvalidOperationException if the call was cancelled, before the array is
                ' touched; a handler that first checks e.Error avoids the throw.
                Me.RaiseExceptionIfNecessary
                ' The cast cannot fail for a successful call, because OnEndgetComboPropertyList
                ' puts exactly one Message into the array.
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as the property-list event args, but filled by OnEndgetComboUnitList and handed
    ''' to the getComboUnitListCompleted event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class getComboUnitListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Set from the InvokeAsync results; index 0 is the Message from EndgetComboUnitList, and
        ''' the array may be Nothing if the call failed.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Rethrows the unit-list call's failure or cancellation here, so Result is reached
                ' only when the array holds the Message.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for getComboOvertimeListCompleted, filled from the one-element array built by
    ''' OnEndgetComboOvertimeList.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class getComboOvertimeListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' An unsuccessful overtime-list call surfaces here as an exception rather than as
                ' a Nothing result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for getTransactionListCompleted, filled from the array built by
    ''' OnEndgetTransactionList.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class getTransactionListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 0 matches the single slot filled in OnEndgetTransactionList; adding values
                ' there would leave this index pointing at the first one.
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for getTenantListCompleted, filled from the array built by OnEndgetTenantList.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class getTenantListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' A failed or cancelled tenant-list call throws here, so handlers wanting to
                ' handle errors quietly should test e.Error or e.Cancelled first.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Client proxy whose Channel property gives the underlying contract channel; each of the five
    ''' operations has a synchronous method, a Begin/End pair, private adapters for InvokeAsync, a
    ''' completion event and two Async overloads.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class BPT00400StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService)
        Implements BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService
        
        ''' <summary>
        ''' Adapter delegates for each operation are created on the first Async call and reused by
        ''' later calls on the same client, so repeated calls do not allocate new delegates; this
        ''' begin delegate points at OnBegingetComboPropertyList.
        ''' </summary>
        Private onBegingetComboPropertyListDelegate As BeginOperationDelegate
        
        Private onEndgetComboPropertyListDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Run by InvokeAsync once the call ends, on the synchronization context captured when the
        ''' Async method was called, such as a UI thread.
        ''' </summary>
        Private ongetComboPropertyListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetComboUnitListDelegate As BeginOperationDelegate
        
        Private onEndgetComboUnitListDelegate As EndOperationDelegate
        
        Private ongetComboUnitListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetComboOvertimeListDelegate As BeginOperationDelegate
        
        Private onEndgetComboOvertimeListDelegate As EndOperationDelegate
        
        Private ongetComboOvertimeListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetTransactionListDelegate As BeginOperationDelegate
        
        Private onEndgetTransactionListDelegate As EndOperationDelegate
        
        Private ongetTransactionListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetTenantListDelegate As BeginOperationDelegate
        
        Private onEndgetTenantListDelegate As EndOperationDelegate
        
        Private ongetTenantListCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the single endpoint for this contract found in the application configuration;
        ''' ClientBase throws if none or more than one matches.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the named endpoint element from configuration, useful when several endpoints share
        ''' the contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes binding and behaviors from the named configuration but sends to the given address
        ''' string instead of the configured one.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client from code alone, with no configuration file entry needed.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised by OngetComboPropertyListCompleted; it has no subscribers until the caller
        ''' attaches one before or during the Async call, and a result arriving with none attached
        ''' is dropped.
        ''' </summary>
        Public Event getComboPropertyListCompleted As System.EventHandler(Of BPT00400Front.BPT00400StreamingServiceRef.getComboPropertyListCompletedEventArgs)
        
        Public Event getComboUnitListCompleted As System.EventHandler(Of BPT00400Front.BPT00400StreamingServiceRef.getComboUnitListCompletedEventArgs)
        
        Public Event getComboOvertimeListCompleted As System.EventHandler(Of BPT00400Front.BPT00400StreamingServiceRef.getComboOvertimeListCompletedEventArgs)
        
        Public Event getTransactionListCompleted As System.EventHandler(Of BPT00400Front.BPT00400StreamingServiceRef.getTransactionListCompletedEventArgs)
        
        Public Event getTenantListCompleted As System.EventHandler(Of BPT00400Front.BPT00400StreamingServiceRef.getTenantListCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks the calling thread until the service replies; the Channel property opens the
        ''' channel on first use if it is not already open.
        ''' </summary>
        Public Function getComboPropertyList() As System.ServiceModel.Channels.Message Implements BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService.getComboPropertyList
            Return MyBase.Channel.getComboPropertyList
        End Function
        
        ''' <summary>
        ''' Starts the call and returns at once; the callback fires when it ends, and asyncState
        ''' comes back on the IAsyncResult.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetComboPropertyList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService.BegingetComboPropertyList
            Return MyBase.Channel.BegingetComboPropertyList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from a matching BegingetComboPropertyList call; it returns
        ''' the Message or rethrows a fault or communication error raised during the call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetComboPropertyList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService.EndgetComboPropertyList
            Return MyBase.Channel.EndgetComboPropertyList(result)
        End Function
        
        ''' <summary>
        ''' Matches InvokeAsync's BeginOperationDelegate shape; inValues is ignored because the
        ''' operation takes no parameters, and the Async method passes Nothing for it anyway.
        ''' </summary>
        Private Function OnBegingetComboPropertyList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetComboPropertyList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the single return value into an array because InvokeAsync carries results as
        ''' Object(); the event args later read it back from index 0.
        ''' </summary>
        Private Function OnEndgetComboPropertyList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetComboPropertyList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Receives the InvokeAsyncCompletedEventArgs that ClientBase passes as state and
        ''' repackages it as the operation-specific event args.
        ''' </summary>
        Private Sub OngetComboPropertyListCompleted(ByVal state As Object)
            ' Tests the event's hidden backing field, so the args object is built only when a
            ' handler is attached.
            If (Not (Me.getComboPropertyListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getComboPropertyListCompleted(Me, New BPT00400Front.BPT00400StreamingServiceRef.getComboPropertyListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends Nothing as the user state, so handlers cannot tell this call apart from other
        ''' calls through e.UserState.
        ''' </summary>
        Public Overloads Sub getComboPropertyListAsync()
            Me.getComboPropertyListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The user state is passed through untouched to the completed event, letting a caller with
        ''' several calls outstanding match each result to its request.
        ''' </summary>
        Public Overloads Sub getComboPropertyListAsync(ByVal userState As Object)
            If (Me.onBegingetComboPropertyListDelegate Is Nothing) Then
                Me.onBegingetComboPropertyListDelegate = AddressOf Me.OnBegingetComboPropertyList
            End If
            If (Me.onEndgetComboPropertyListDelegate Is Nothing) Then
                Me.onEndgetComboPropertyListDelegate = AddressOf Me.OnEndgetComboPropertyList
            End If
            If (Me.ongetComboPropertyListCompletedDelegate Is Nothing) Then
                Me.ongetComboPropertyListCompletedDelegate = AddressOf Me.OngetComboPropertyListCompleted
            End If
            ' Nothing is passed for the input values because the operation has no parameters; the
            ' end and completion delegates are called by ClientBase when the Begin call finishes.
            MyBase.InvokeAsync(Me.onBegingetComboPropertyListDelegate, Nothing, Me.onEndgetComboPropertyListDelegate, Me.ongetComboPropertyListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for the unit list; it follows the same channel and error behaviour as
        ''' getComboPropertyList.
        ''' </summary>
        Public Function getComboUnitList() As System.ServiceModel.Channels.Message Implements BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService.getComboUnitList
            Return MyBase.Channel.getComboUnitList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetComboUnitList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService.BegingetComboUnitList
            Return MyBase.Channel.BegingetComboUnitList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetComboUnitList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService.EndgetComboUnitList
            ' Needs the IAsyncResult from BegingetComboUnitList; one from another operation's
            ' Begin method would not match this End call.
            Return MyBase.Channel.EndgetComboUnitList(result)
        End Function
        
        Private Function OnBegingetComboUnitList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetComboUnitList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the unit-list Message as element 0, the slot
        ''' getComboUnitListCompletedEventArgs.Result reads.
        ''' </summary>
        Private Function OnEndgetComboUnitList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetComboUnitList(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetComboUnitListCompleted(ByVal state As Object)
            ' With no handler attached to getComboUnitListCompleted, the finished call's result is
            ' discarded here.
            If (Not (Me.getComboUnitListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getComboUnitListCompleted(Me, New BPT00400Front.BPT00400StreamingServiceRef.getComboUnitListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getComboUnitListAsync()
            Me.getComboUnitListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the three unit-list adapters on first use and then starts the call through
        ''' InvokeAsync.
        ''' </summary>
        Public Overloads Sub getComboUnitListAsync(ByVal userState As Object)
            If (Me.onBegingetComboUnitListDelegate Is Nothing) Then
                Me.onBegingetComboUnitListDelegate = AddressOf Me.OnBegingetComboUnitList
            End If
            If (Me.onEndgetComboUnitListDelegate Is Nothing) Then
                Me.onEndgetComboUnitListDelegate = AddressOf Me.OnEndgetComboUnitList
            End If
            If (Me.ongetComboUnitListCompletedDelegate Is Nothing) Then
                Me.ongetComboUnitListCompletedDelegate = AddressOf Me.OngetComboUnitListCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetComboUnitListDelegate, Nothing, Me.onEndgetComboUnitListDelegate, Me.ongetComboUnitListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for the overtime list, returned as an unread Message.
        ''' </summary>
        Public Function getComboOvertimeList() As System.ServiceModel.Channels.Message Implements BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService.getComboOvertimeList
            Return MyBase.Channel.getComboOvertimeList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetComboOvertimeList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService.BegingetComboOvertimeList
            Return MyBase.Channel.BegingetComboOvertimeList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetComboOvertimeList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService.EndgetComboOvertimeList
            Return MyBase.Channel.EndgetComboOvertimeList(result)
        End Function
        
        ''' <summary>
        ''' Adapter for InvokeAsync; it forwards only the callback and state to
        ''' BegingetComboOvertimeList.
        ''' </summary>
        Private Function OnBegingetComboOvertimeList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetComboOvertimeList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' One-element packing for the overtime list, read back by
        ''' getComboOvertimeListCompletedEventArgs.Result.
        ''' </summary>
        Private Function OnEndgetComboOvertimeList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetComboOvertimeList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Converts ClientBase's completion data into getComboOvertimeListCompletedEventArgs and
        ''' raises getComboOvertimeListCompleted.
        ''' </summary>
        Private Sub OngetComboOvertimeListCompleted(ByVal state As Object)
            If (Not (Me.getComboOvertimeListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getComboOvertimeListCompleted(Me, New BPT00400Front.BPT00400StreamingServiceRef.getComboOvertimeListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getComboOvertimeListAsync()
            Me.getComboOvertimeListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate setup as the other Async methods, using the overtime-list adapters.
        ''' </summary>
        Public Overloads Sub getComboOvertimeListAsync(ByVal userState As Object)
            If (Me.onBegingetComboOvertimeListDelegate Is Nothing) Then
                Me.onBegingetComboOvertimeListDelegate = AddressOf Me.OnBegingetComboOvertimeList
            End If
            If (Me.onEndgetComboOvertimeListDelegate Is Nothing) Then
                Me.onEndgetComboOvertimeListDelegate = AddressOf Me.OnEndgetComboOvertimeList
            End If
            If (Me.ongetComboOvertimeListCompletedDelegate Is Nothing) Then
                Me.ongetComboOvertimeListCompletedDelegate = AddressOf Me.OngetComboOvertimeListCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetComboOvertimeListDelegate, Nothing, Me.onEndgetComboOvertimeListDelegate, Me.ongetComboOvertimeListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for the transaction list.
        ''' </summary>
        Public Function getTransactionList() As System.ServiceModel.Channels.Message Implements BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService.getTransactionList
            Return MyBase.Channel.getTransactionList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetTransactionList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService.BegingetTransactionList
            Return MyBase.Channel.BegingetTransactionList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetTransactionList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService.EndgetTransactionList
            Return MyBase.Channel.EndgetTransactionList(result)
        End Function
        
        ''' <summary>
        ''' InvokeAsync adapter for the transaction list; inValues is unused.
        ''' </summary>
        Private Function OnBegingetTransactionList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetTransactionList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Places the transaction-list Message at index 0 for the event args.
        ''' </summary>
        Private Function OnEndgetTransactionList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetTransactionList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises getTransactionListCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OngetTransactionListCompleted(ByVal state As Object)
            If (Not (Me.getTransactionListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getTransactionListCompleted(Me, New BPT00400Front.BPT00400StreamingServiceRef.getTransactionListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getTransactionListAsync()
            Me.getTransactionListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the transaction-list call through InvokeAsync after creating its adapters if they
        ''' do not exist yet.
        ''' </summary>
        Public Overloads Sub getTransactionListAsync(ByVal userState As Object)
            If (Me.onBegingetTransactionListDelegate Is Nothing) Then
                Me.onBegingetTransactionListDelegate = AddressOf Me.OnBegingetTransactionList
            End If
            If (Me.onEndgetTransactionListDelegate Is Nothing) Then
                Me.onEndgetTransactionListDelegate = AddressOf Me.OnEndgetTransactionList
            End If
            If (Me.ongetTransactionListCompletedDelegate Is Nothing) Then
                Me.ongetTransactionListCompletedDelegate = AddressOf Me.OngetTransactionListCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetTransactionListDelegate, Nothing, Me.onEndgetTransactionListDelegate, Me.ongetTransactionListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for the tenant list.
        ''' </summary>
        Public Function getTenantList() As System.ServiceModel.Channels.Message Implements BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService.getTenantList
            Return MyBase.Channel.getTenantList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetTenantList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService.BegingetTenantList
            Return MyBase.Channel.BegingetTenantList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetTenantList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService.EndgetTenantList
            Return MyBase.Channel.EndgetTenantList(result)
        End Function
        
        ''' <summary>
        ''' InvokeAsync adapter for the tenant list; inValues is unused.
        ''' </summary>
        Private Function OnBegingetTenantList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetTenantList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Places the tenant-list Message at index 0 for getTenantListCompletedEventArgs.
        ''' </summary>
        Private Function OnEndgetTenantList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetTenantList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises getTenantListCompleted with the error, cancel flag, user state and the packed
        ''' result.
        ''' </summary>
        Private Sub OngetTenantListCompleted(ByVal state As Object)
            If (Not (Me.getTenantListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPT00400Front.BPT00400StreamingServiceRef.IBPT00400StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getTenantListCompleted(Me, New BPT00400Front.BPT00400StreamingServiceRef.getTenantListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getTenantListAsync()
            Me.getTenantListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the tenant-list call through InvokeAsync; any error reaches the handler through
        ''' e.Error and rethrows on Result, not from this method.
        ''' </summary>
        Public Overloads Sub getTenantListAsync(ByVal userState As Object)
            If (Me.onBegingetTenantListDelegate Is Nothing) Then
                Me.onBegingetTenantListDelegate = AddressOf Me.OnBegingetTenantList
            End If
            If (Me.onEndgetTenantListDelegate Is Nothing) Then
                Me.onEndgetTenantListDelegate = AddressOf Me.OnEndgetTenantList
            End If
            If (Me.ongetTenantListCompletedDelegate Is Nothing) Then
                Me.ongetTenantListCompletedDelegate = AddressOf Me.OngetTenantListCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetTenantListDelegate, Nothing, Me.onEndgetTenantListDelegate, Me.ongetTenantListCompletedDelegate, userState)
        End Sub
        
    End Class
    
End Namespace
