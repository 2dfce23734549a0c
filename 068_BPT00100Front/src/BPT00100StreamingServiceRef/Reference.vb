' Client-side proxy for a WCF service contract whose five parameterless operations each answer
' with a raw Message. For every operation the client class offers three call styles: a blocking
' call, a Begin/End pair that forwards straight to the channel, and an event-based Async method
' that ClientBase.InvokeAsync drives through private begin, end and completion handlers. The end
' handler packs the reply into a one-element array. The completion handler wraps that array, with
' the error, cancel flag and user state, in one of the event argument classes and raises the
' matching Completed event. Handler delegates are stored in fields on first use and reused by
' later calls.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.ServiceModel
Imports System.ServiceModel.Channels

Namespace BPT00100StreamingServiceRef

    ''' <summary>
    ''' Carries the outcome of an asynchronous getComboPropertyList call to
    ''' getComboPropertyListCompleted subscribers; the four classes that follow have the same layout
    ''' for their own operations.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class getComboPropertyListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Values produced by the end handler: for these operations a one-element array with the
        ''' reply Message at index 0, or Nothing when the call failed, which is why Result checks
        ''' for errors before indexing.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Error, cancellation and user state go to the AsyncCompletedEventArgs base, which exposes
        ''' them as Error, Cancelled and UserState; only the result array is kept here.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the same Message object on every read, and a Message body can be consumed only
        ''' once, so a handler should read the body one time and keep what it needs.
        ''' </summary>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' On a failed or cancelled call this throws instead of returning: a
                ' TargetInvocationException wrapping Error when Error is set, or an
                ' InvalidOperationException when Cancelled is true.
                Me.RaiseExceptionIfNecessary
                ' Index 0 is the single slot the end handler fills; the cast matches the Message
                ' type the end handler stored there.
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as getComboPropertyListCompletedEventArgs, carrying the outcome of
    ''' getTransactionListAsync to getTransactionListCompleted.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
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
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape again, for getTenantListAsync and the getTenantListCompleted event.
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
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape, for getComboUnitListAsync and the getComboUnitListCompleted event.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class getComboUnitListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape, for getWorkingListAsync and the getWorkingListCompleted event.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class getWorkingListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' ClientBase owns the channel and its lifetime; this class only forwards calls to
    ''' MyBase.Channel or schedules them through InvokeAsync, and Close or Abort inherited from
    ''' ClientBase end the connection.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class BPT00100StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of BPT00100Front.BPT00100StreamingServiceRef.IBPT00100StreamingService)
        Implements BPT00100Front.BPT00100StreamingServiceRef.IBPT00100StreamingService
        
        ''' <summary>
        ''' Begin, end and completion delegates for getComboPropertyListAsync start as Nothing and
        ''' are filled on the first Async call, so later calls reuse the same instances. Each of the
        ''' other four operations has its own three fields in the same roles.
        ''' </summary>
        Private onBegingetComboPropertyListDelegate As BeginOperationDelegate
        
        Private onEndgetComboPropertyListDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' A SendOrPostCallback because InvokeAsync posts the completion to the synchronization
        ''' context captured when the call started; on a UI thread the Completed event therefore
        ''' runs on that thread.
        ''' </summary>
        Private ongetComboPropertyListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetTransactionListDelegate As BeginOperationDelegate
        
        Private onEndgetTransactionListDelegate As EndOperationDelegate
        
        Private ongetTransactionListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetTenantListDelegate As BeginOperationDelegate
        
        Private onEndgetTenantListDelegate As EndOperationDelegate
        
        Private ongetTenantListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetComboUnitListDelegate As BeginOperationDelegate
        
        Private onEndgetComboUnitListDelegate As EndOperationDelegate
        
        Private ongetComboUnitListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetWorkingListDelegate As BeginOperationDelegate
        
        Private onEndgetWorkingListDelegate As EndOperationDelegate
        
        Private ongetWorkingListCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the client endpoint for this contract from the application configuration;
        ''' ClientBase throws if there is no such endpoint or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects the configured client endpoint by its name attribute, which lets the
        ''' configuration hold several endpoints for this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes binding and behaviours from the named endpoint but sends to remoteAddress instead
        ''' of the configured address; the string is parsed as a URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration at all: binding and address come entirely from the caller.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised once for each getComboPropertyListAsync call, whether it succeeded, failed or was
        ''' cancelled, so handlers should check e.Error and e.Cancelled before reading e.Result. The
        ''' four events below follow the same rule.
        ''' </summary>
        Public Event getComboPropertyListCompleted As System.EventHandler(Of getComboPropertyListCompletedEventArgs)
        
        Public Event getTransactionListCompleted As System.EventHandler(Of getTransactionListCompletedEventArgs)
        
        Public Event getTenantListCompleted As System.EventHandler(Of getTenantListCompletedEventArgs)
        
        Public Event getComboUnitListCompleted As System.EventHandler(Of getComboUnitListCompletedEventArgs)
        
        Public Event getWorkingListCompleted As System.EventHandler(Of getWorkingListCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks the calling thread until the reply Message arrives; faults and communication
        ''' errors surface here as exceptions from the channel.
        ''' </summary>
        Public Function getComboPropertyList() As System.ServiceModel.Channels.Message Implements BPT00100Front.BPT00100StreamingServiceRef.IBPT00100StreamingService.getComboPropertyList
            Return MyBase.Channel.getComboPropertyList
        End Function
        
        ''' <summary>
        ''' Starts the operation without blocking; callback runs when the reply is ready, and
        ''' asyncState comes back through the IAsyncResult.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetComboPropertyList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPT00100Front.BPT00100StreamingServiceRef.IBPT00100StreamingService.BegingetComboPropertyList
            Return MyBase.Channel.BegingetComboPropertyList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult returned by BegingetComboPropertyList; it returns the
        ''' reply or rethrows the failure of the call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetComboPropertyList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPT00100Front.BPT00100StreamingServiceRef.IBPT00100StreamingService.EndgetComboPropertyList
            Return MyBase.Channel.EndgetComboPropertyList(result)
        End Function
        
        ''' <summary>
        ''' Adapts to BeginOperationDelegate for InvokeAsync; inValues is ignored because the
        ''' operation takes no parameters, and the Async method passes Nothing for it.
        ''' </summary>
        Private Function OnBegingetComboPropertyList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetComboPropertyList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Adapts to EndOperationDelegate by wrapping the reply in the object array that
        ''' InvokeAsync later hands over as e.Results, which the event args read back at index 0. If
        ''' EndgetComboPropertyList throws, InvokeAsync records the exception as the error instead.
        ''' </summary>
        Private Function OnEndgetComboPropertyList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetComboPropertyList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion callback posted by InvokeAsync; state holds the results, error, cancel flag
        ''' and user state of the finished call.
        ''' </summary>
        Private Sub OngetComboPropertyListCompleted(ByVal state As Object)
            ' getComboPropertyListCompletedEvent is the hidden backing field of the event and is
            ' Nothing while no handler is attached; in that case the outcome is dropped, including
            ' any error.
            If (Not (Me.getComboPropertyListCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync passing its InvokeAsyncCompletedEventArgs as
                ' state; anything else would raise InvalidCastException.
                Dim e As System.ServiceModel.ClientBase(Of BPT00100StreamingServiceRef.IBPT00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPT00100StreamingServiceRef.IBPT00100StreamingService).InvokeAsyncCompletedEventArgs)
                ' Rewraps the general-purpose arguments in the typed class so subscribers get
                ' Result as a Message.
                RaiseEvent getComboPropertyListCompleted(Me, New getComboPropertyListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as user state, so handlers see e.UserState = Nothing.
        ''' </summary>
        Public Overloads Sub getComboPropertyListAsync()
            Me.getComboPropertyListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState travels unchanged through InvokeAsync to e.UserState, which lets a caller tell
        ''' apart several overlapping calls on the same client.
        ''' </summary>
        Public Overloads Sub getComboPropertyListAsync(ByVal userState As Object)
            ' Each delegate is created only when its field is still Nothing, so a second call
            ' creates no new delegate objects.
            If (Me.onBegingetComboPropertyListDelegate Is Nothing) Then
                Me.onBegingetComboPropertyListDelegate = AddressOf Me.OnBegingetComboPropertyList
            End If
            If (Me.onEndgetComboPropertyListDelegate Is Nothing) Then
                Me.onEndgetComboPropertyListDelegate = AddressOf Me.OnEndgetComboPropertyList
            End If
            If (Me.ongetComboPropertyListCompletedDelegate Is Nothing) Then
                Me.ongetComboPropertyListCompletedDelegate = AddressOf Me.OngetComboPropertyListCompleted
            End If
            ' Arguments in order are begin adapter, input values (Nothing, since none are needed),
            ' end adapter, completion callback and user state; InvokeAsync returns at once and the
            ' outcome arrives later through OngetComboPropertyListCompleted.
            MyBase.InvokeAsync(Me.onBegingetComboPropertyListDelegate, Nothing, Me.onEndgetComboPropertyListDelegate, Me.ongetComboPropertyListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for getTransactionList, with the same error behaviour as
        ''' getComboPropertyList.
        ''' </summary>
        Public Function getTransactionList() As System.ServiceModel.Channels.Message Implements BPT00100Front.BPT00100StreamingServiceRef.IBPT00100StreamingService.getTransactionList
            Return MyBase.Channel.getTransactionList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetTransactionList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPT00100Front.BPT00100StreamingServiceRef.IBPT00100StreamingService.BegingetTransactionList
            Return MyBase.Channel.BegingetTransactionList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetTransactionList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPT00100Front.BPT00100StreamingServiceRef.IBPT00100StreamingService.EndgetTransactionList
            Return MyBase.Channel.EndgetTransactionList(result)
        End Function
        
        ''' <summary>
        ''' inValues is unused here as well, because the call has no inputs.
        ''' </summary>
        Private Function OnBegingetTransactionList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetTransactionList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Puts the reply in slot 0 of a new one-element array, the position
        ''' getTransactionListCompletedEventArgs.Result reads.
        ''' </summary>
        Private Function OnEndgetTransactionList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetTransactionList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Does nothing when getTransactionListCompleted has no handlers attached.
        ''' </summary>
        Private Sub OngetTransactionListCompleted(ByVal state As Object)
            If (Not (Me.getTransactionListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPT00100StreamingServiceRef.IBPT00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPT00100StreamingServiceRef.IBPT00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getTransactionListCompleted(Me, New getTransactionListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getTransactionListAsync()
            Me.getTransactionListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Same sequence as getComboPropertyListAsync but with this operation's own cached
        ''' delegates, so a completion is raised only on getTransactionListCompleted.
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
        ''' Blocking call for getTenantList that returns the raw reply Message.
        ''' </summary>
        Public Function getTenantList() As System.ServiceModel.Channels.Message Implements BPT00100Front.BPT00100StreamingServiceRef.IBPT00100StreamingService.getTenantList
            Return MyBase.Channel.getTenantList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetTenantList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPT00100Front.BPT00100StreamingServiceRef.IBPT00100StreamingService.BegingetTenantList
            Return MyBase.Channel.BegingetTenantList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetTenantList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPT00100Front.BPT00100StreamingServiceRef.IBPT00100StreamingService.EndgetTenantList
            Return MyBase.Channel.EndgetTenantList(result)
        End Function
        
        ''' <summary>
        ''' Begin adapter for getTenantListAsync; the unused inValues only satisfies the
        ''' BeginOperationDelegate signature.
        ''' </summary>
        Private Function OnBegingetTenantList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetTenantList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' A failure in EndgetTenantList propagates to InvokeAsync, which then reports it through
        ''' e.Error rather than as a result.
        ''' </summary>
        Private Function OnEndgetTenantList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetTenantList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs on the context captured by getTenantListAsync and raises getTenantListCompleted
        ''' only when a handler is attached.
        ''' </summary>
        Private Sub OngetTenantListCompleted(ByVal state As Object)
            If (Not (Me.getTenantListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPT00100StreamingServiceRef.IBPT00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPT00100StreamingServiceRef.IBPT00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getTenantListCompleted(Me, New getTenantListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getTenantListAsync()
            Me.getTenantListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The three delegate fields for getTenantList are filled on the first call and reused
        ''' afterwards.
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
            ' Returns immediately; the reply reaches subscribers through OngetTenantListCompleted
            ' and getTenantListCompleted.
            MyBase.InvokeAsync(Me.onBegingetTenantListDelegate, Nothing, Me.onEndgetTenantListDelegate, Me.ongetTenantListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for getComboUnitList that returns the raw reply Message.
        ''' </summary>
        Public Function getComboUnitList() As System.ServiceModel.Channels.Message Implements BPT00100Front.BPT00100StreamingServiceRef.IBPT00100StreamingService.getComboUnitList
            Return MyBase.Channel.getComboUnitList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetComboUnitList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPT00100Front.BPT00100StreamingServiceRef.IBPT00100StreamingService.BegingetComboUnitList
            Return MyBase.Channel.BegingetComboUnitList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetComboUnitList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPT00100Front.BPT00100StreamingServiceRef.IBPT00100StreamingService.EndgetComboUnitList
            Return MyBase.Channel.EndgetComboUnitList(result)
        End Function
        
        ''' <summary>
        ''' Begin adapter for getComboUnitListAsync; inValues stays unused.
        ''' </summary>
        Private Function OnBegingetComboUnitList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetComboUnitList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the reply in a one-element array, so getComboUnitListCompletedEventArgs.Result
        ''' finds it at index 0.
        ''' </summary>
        Private Function OnEndgetComboUnitList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetComboUnitList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' With no handler on getComboUnitListCompleted the finished call is simply ignored.
        ''' </summary>
        Private Sub OngetComboUnitListCompleted(ByVal state As Object)
            If (Not (Me.getComboUnitListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPT00100StreamingServiceRef.IBPT00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPT00100StreamingServiceRef.IBPT00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getComboUnitListCompleted(Me, New getComboUnitListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getComboUnitListAsync()
            Me.getComboUnitListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState passes through to e.UserState of getComboUnitListCompleted, so overlapping
        ''' calls can be told apart.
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
            ' Hands the cached getComboUnitList delegates to InvokeAsync, with Nothing as the
            ' input values.
            MyBase.InvokeAsync(Me.onBegingetComboUnitListDelegate, Nothing, Me.onEndgetComboUnitListDelegate, Me.ongetComboUnitListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for getWorkingList that returns the raw reply Message.
        ''' </summary>
        Public Function getWorkingList() As System.ServiceModel.Channels.Message Implements BPT00100Front.BPT00100StreamingServiceRef.IBPT00100StreamingService.getWorkingList
            Return MyBase.Channel.getWorkingList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetWorkingList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPT00100Front.BPT00100StreamingServiceRef.IBPT00100StreamingService.BegingetWorkingList
            Return MyBase.Channel.BegingetWorkingList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetWorkingList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPT00100Front.BPT00100StreamingServiceRef.IBPT00100StreamingService.EndgetWorkingList
            Return MyBase.Channel.EndgetWorkingList(result)
        End Function
        
        ''' <summary>
        ''' Begin adapter for getWorkingListAsync; inValues stays unused.
        ''' </summary>
        Private Function OnBegingetWorkingList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetWorkingList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The single reply goes into slot 0, the position getWorkingListCompletedEventArgs.Result
        ''' reads.
        ''' </summary>
        Private Function OnEndgetWorkingList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetWorkingList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises getWorkingListCompleted only when at least one handler is attached.
        ''' </summary>
        Private Sub OngetWorkingListCompleted(ByVal state As Object)
            If (Not (Me.getWorkingListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPT00100StreamingServiceRef.IBPT00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPT00100StreamingServiceRef.IBPT00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getWorkingListCompleted(Me, New getWorkingListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getWorkingListAsync()
            Me.getWorkingListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the three getWorkingList delegates on first use, as the other Async methods do
        ''' for their operations.
        ''' </summary>
        Public Overloads Sub getWorkingListAsync(ByVal userState As Object)
            If (Me.onBegingetWorkingListDelegate Is Nothing) Then
                Me.onBegingetWorkingListDelegate = AddressOf Me.OnBegingetWorkingList
            End If
            If (Me.onEndgetWorkingListDelegate Is Nothing) Then
                Me.onEndgetWorkingListDelegate = AddressOf Me.OnEndgetWorkingList
            End If
            If (Me.ongetWorkingListCompletedDelegate Is Nothing) Then
                Me.ongetWorkingListCompletedDelegate = AddressOf Me.OngetWorkingListCompleted
            End If
            ' Returns immediately; the outcome arrives later through OngetWorkingListCompleted on
            ' the captured synchronization context.
            MyBase.InvokeAsync(Me.onBegingetWorkingListDelegate, Nothing, Me.onEndgetWorkingListDelegate, Me.ongetWorkingListCompletedDelegate, userState)
        End Sub
    End Class
    
End Namespace
