' Calls a remote service through the WCF ClientBase class, and offers each operation of the
' IGSI00100StreamingService contract in three forms: a blocking call, a Begin/End pair, and an
' event-based XxxAsync method. The six fetch operations take no arguments and return a raw WCF
' Message, while Dummy sends two lists of DTOs and returns nothing. For the event-based form,
' XxxAsync hands three delegates to ClientBase.InvokeAsync. InvokeAsync calls OnBeginXxx to start
' the request, then OnEndXxx to collect the result into an object array, then OnXxxCompleted to
' raise the public XxxCompleted event. Each instance caches these delegates in private fields and
' builds them on first use.
Option Strict On
Option Explicit On


Namespace GSI00100StreamingServiceRef
    
    ''' <summary>
    ''' Every public operation forwards to MyBase.Channel, the typed channel that ClientBase creates
    ''' for the contract. The class keeps no data of its own beyond the cached delegates, so results
    ''' and errors come straight from that channel. ClientBase owns the channel's lifetime, and
    ''' calling Close or Abort on this instance ends it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GSI00100StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService)
        Implements GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService
        
        ''' <summary>
        ''' Begin-step delegate for GetCmbGroupAsync. It stays Nothing until the first
        ''' GetCmbGroupAsync call on this instance and is then reused by later calls, so no new
        ''' delegate is built per request. Every other delegate field here follows the same lazy
        ''' pattern.
        ''' </summary>
        Private onBeginGetCmbGroupDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' End-step delegate. InvokeAsync calls it with the finished IAsyncResult, and the object
        ''' array it returns becomes the Results of the completion arguments.
        ''' </summary>
        Private onEndGetCmbGroupDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' InvokeAsync posts this callback through the synchronization context captured when the
        ''' call started. In a UI application, GetCmbGroupCompleted therefore fires on the thread
        ''' that called GetCmbGroupAsync, not on a network thread.
        ''' </summary>
        Private onGetCmbGroupCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio for GetCmbByFieldAsync, filled lazily like the GetCmbGroup trio above.
        ''' </summary>
        Private onBeginGetCmbByFieldDelegate As BeginOperationDelegate
        
        Private onEndGetCmbByFieldDelegate As EndOperationDelegate
        
        Private onGetCmbByFieldCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio for GetCmbUserAsync, filled on the first GetCmbUserAsync call.
        ''' </summary>
        Private onBeginGetCmbUserDelegate As BeginOperationDelegate
        
        Private onEndGetCmbUserDelegate As EndOperationDelegate
        
        Private onGetCmbUserCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio for GetCmbProgramAsync, filled on the first GetCmbProgramAsync call.
        ''' </summary>
        Private onBeginGetCmbProgramDelegate As BeginOperationDelegate
        
        Private onEndGetCmbProgramDelegate As EndOperationDelegate
        
        Private onGetCmbProgramCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio for GetAuditHistoryAsync, filled on the first GetAuditHistoryAsync call.
        ''' </summary>
        Private onBeginGetAuditHistoryDelegate As BeginOperationDelegate
        
        Private onEndGetAuditHistoryDelegate As EndOperationDelegate
        
        Private onGetAuditHistoryCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio for GetAuditHistoryByPKAsync, filled on the first GetAuditHistoryByPKAsync
        ''' call.
        ''' </summary>
        Private onBeginGetAuditHistoryByPKDelegate As BeginOperationDelegate
        
        Private onEndGetAuditHistoryByPKDelegate As EndOperationDelegate
        
        Private onGetAuditHistoryByPKCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio for DummyAsync. Unlike the others, its begin step reads arguments and its
        ''' end step returns no results.
        ''' </summary>
        Private onBeginDummyDelegate As BeginOperationDelegate
        
        Private onEndDummyDelegate As EndOperationDelegate
        
        Private onDummyCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Reads the client endpoint for this contract from the application configuration, so the
        ''' binding and address come entirely from config.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' endpointConfigurationName selects a named client endpoint element in configuration,
        ''' which is needed when config holds more than one endpoint for this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes the binding from the named configuration element but sends to remoteAddress
        ''' instead of the configured address.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but the address is an EndpointAddress object, which can
        ''' also carry identity and headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Uses no configuration at all; the caller supplies both the binding and the address in
        ''' code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised once for each GetCmbGroupAsync call, including calls that failed or were
        ''' cancelled. A handler should check Error before it reads the result.
        ''' </summary>
        Public Event GetCmbGroupCompleted As System.EventHandler(Of GetCmbGroupCompletedEventArgs)
        
        ''' <summary>
        ''' Raised once for each GetCmbByFieldAsync call; the arguments carry the reply Message or
        ''' the error.
        ''' </summary>
        Public Event GetCmbByFieldCompleted As System.EventHandler(Of GetCmbByFieldCompletedEventArgs)
        
        ''' <summary>
        ''' Raised once for each GetCmbUserAsync call; the arguments carry the reply Message or the
        ''' error.
        ''' </summary>
        Public Event GetCmbUserCompleted As System.EventHandler(Of GetCmbUserCompletedEventArgs)
        
        ''' <summary>
        ''' Raised once for each GetCmbProgramAsync call; the arguments carry the reply Message or
        ''' the error.
        ''' </summary>
        Public Event GetCmbProgramCompleted As System.EventHandler(Of GetCmbProgramCompletedEventArgs)
        
        ''' <summary>
        ''' Raised once for each GetAuditHistoryAsync call; the arguments carry the reply Message or
        ''' the error.
        ''' </summary>
        Public Event GetAuditHistoryCompleted As System.EventHandler(Of GetAuditHistoryCompletedEventArgs)
        
        ''' <summary>
        ''' Raised once for each GetAuditHistoryByPKAsync call; the arguments carry the reply
        ''' Message or the error.
        ''' </summary>
        Public Event GetAuditHistoryByPKCompleted As System.EventHandler(Of GetAuditHistoryByPKCompletedEventArgs)
        
        ''' <summary>
        ''' Uses plain AsyncCompletedEventArgs because Dummy has no return value; only Error,
        ''' Cancelled and UserState are reported.
        ''' </summary>
        Public Event DummyCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks the calling thread until the reply arrives. The Message is returned unread, and a
        ''' WCF Message can be consumed only once, so the caller must read or copy its body in a
        ''' single pass.
        ''' </summary>
        Public Function GetCmbGroup() As System.ServiceModel.Channels.Message Implements GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService.GetCmbGroup
            Return MyBase.Channel.GetCmbGroup
        End Function
        
        ''' <summary>
        ''' Starts the request without blocking and returns at once. The callback runs when the
        ''' reply is ready, and the same IAsyncResult must then be passed to EndGetCmbGroup.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCmbGroup(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService.BeginGetCmbGroup
            Return MyBase.Channel.BeginGetCmbGroup(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits if the call has not finished yet, and rethrows any fault or communication error
        ''' from the request here rather than in BeginGetCmbGroup.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCmbGroup(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService.EndGetCmbGroup
            Return MyBase.Channel.EndGetCmbGroup(result)
        End Function
        
        ''' <summary>
        ''' Adapts BeginGetCmbGroup to the BeginOperationDelegate shape. inValues is ignored because
        ''' the operation has no parameters, and GetCmbGroupAsync passes Nothing for it.
        ''' </summary>
        Private Function OnBeginGetCmbGroup(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetCmbGroup(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single reply in a one-element array. For example, a completed call yields
        ''' Results = {message}, so Results(0) is the Message that handlers receive.
        ''' </summary>
        Private Function OnEndGetCmbGroup(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetCmbGroup(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs on the posted context. state is the InvokeAsyncCompletedEventArgs built by
        ''' InvokeAsync.
        ''' </summary>
        Private Sub OnGetCmbGroupCompleted(ByVal state As Object)
            ' GetCmbGroupCompletedEvent is the event's hidden backing field in VB. It is Nothing
            ' when no handler is attached, and then the arguments are never built.
            If (Not (Me.GetCmbGroupCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService).InvokeAsyncCompletedEventArgs)
                ' Copies results, error, cancelled flag and user state into the operation's own
                ' argument type. If the call failed, Results holds no reply, and Error carries the
                ' exception instead.
                RaiseEvent GetCmbGroupCompleted(Me, New GetCmbGroupCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState, so handlers of overlapping calls cannot tell them apart by
        ''' state.
        ''' </summary>
        Public Overloads Sub GetCmbGroupAsync()
            Me.GetCmbGroupAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back unchanged in the completion arguments. This lets a caller match
        ''' several concurrent GetCmbGroupAsync calls to their events.
        ''' </summary>
        Public Overloads Sub GetCmbGroupAsync(ByVal userState As Object)
            If (Me.onBeginGetCmbGroupDelegate Is Nothing) Then
                Me.onBeginGetCmbGroupDelegate = AddressOf Me.OnBeginGetCmbGroup
            End If
            If (Me.onEndGetCmbGroupDelegate Is Nothing) Then
                Me.onEndGetCmbGroupDelegate = AddressOf Me.OnEndGetCmbGroup
            End If
            If (Me.onGetCmbGroupCompletedDelegate Is Nothing) Then
                Me.onGetCmbGroupCompletedDelegate = AddressOf Me.OnGetCmbGroupCompleted
            End If
            ' Returns immediately. The second argument is Nothing because there are no inputs to
            ' pack, and the reply arrives later through GetCmbGroupCompleted.
            MyBase.InvokeAsync(Me.onBeginGetCmbGroupDelegate, Nothing, Me.onEndGetCmbGroupDelegate, Me.onGetCmbGroupCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Each call sends a fresh request and gets its own unread reply Message; nothing is cached
        ''' between calls.
        ''' </summary>
        Public Function GetCmbByField() As System.ServiceModel.Channels.Message Implements GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService.GetCmbByField
            Return MyBase.Channel.GetCmbByField
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCmbByField(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService.BeginGetCmbByField
            Return MyBase.Channel.BeginGetCmbByField(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCmbByField(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService.EndGetCmbByField
            Return MyBase.Channel.EndGetCmbByField(result)
        End Function
        
        ''' <summary>
        ''' Ignores inValues, since GetCmbByFieldAsync supplies Nothing for the inputs.
        ''' </summary>
        Private Function OnBeginGetCmbByField(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetCmbByField(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Results(0) of the completion arguments will be this Message.
        ''' </summary>
        Private Function OnEndGetCmbByField(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetCmbByField(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Only builds arguments when at least one GetCmbByFieldCompleted handler is attached.
        ''' </summary>
        Private Sub OnGetCmbByFieldCompleted(ByVal state As Object)
            If (Not (Me.GetCmbByFieldCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCmbByFieldCompleted(Me, New GetCmbByFieldCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetCmbByFieldAsync()
            Me.GetCmbByFieldAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Fills the delegate fields once per instance; later calls skip these three checks.
        ''' </summary>
        Public Overloads Sub GetCmbByFieldAsync(ByVal userState As Object)
            If (Me.onBeginGetCmbByFieldDelegate Is Nothing) Then
                Me.onBeginGetCmbByFieldDelegate = AddressOf Me.OnBeginGetCmbByField
            End If
            If (Me.onEndGetCmbByFieldDelegate Is Nothing) Then
                Me.onEndGetCmbByFieldDelegate = AddressOf Me.OnEndGetCmbByField
            End If
            If (Me.onGetCmbByFieldCompletedDelegate Is Nothing) Then
                Me.onGetCmbByFieldCompletedDelegate = AddressOf Me.OnGetCmbByFieldCompleted
            End If
            ' InvokeAsync drives begin, end and completion in that order, and the completion is
            ' posted to the caller's context.
            MyBase.InvokeAsync(Me.onBeginGetCmbByFieldDelegate, Nothing, Me.onEndGetCmbByFieldDelegate, Me.onGetCmbByFieldCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call; the returned Message must be read once by the caller.
        ''' </summary>
        Public Function GetCmbUser() As System.ServiceModel.Channels.Message Implements GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService.GetCmbUser
            Return MyBase.Channel.GetCmbUser
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCmbUser(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService.BeginGetCmbUser
            Return MyBase.Channel.BeginGetCmbUser(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCmbUser(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService.EndGetCmbUser
            Return MyBase.Channel.EndGetCmbUser(result)
        End Function
        
        ''' <summary>
        ''' Same adapter shape as the other fetch operations; no inputs are read.
        ''' </summary>
        Private Function OnBeginGetCmbUser(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetCmbUser(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' InvokeAsync calls this only after the request finishes. An exception from EndGetCmbUser
        ''' is caught by InvokeAsync and reported through Error instead of being thrown.
        ''' </summary>
        Private Function OnEndGetCmbUser(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetCmbUser(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Checks the backing field of GetCmbUserCompleted before casting state.
        ''' </summary>
        Private Sub OnGetCmbUserCompleted(ByVal state As Object)
            If (Not (Me.GetCmbUserCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCmbUserCompleted(Me, New GetCmbUserCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetCmbUserAsync()
            Me.GetCmbUserAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed through InvokeAsync to the GetCmbUserCompleted arguments.
        ''' </summary>
        Public Overloads Sub GetCmbUserAsync(ByVal userState As Object)
            If (Me.onBeginGetCmbUserDelegate Is Nothing) Then
                Me.onBeginGetCmbUserDelegate = AddressOf Me.OnBeginGetCmbUser
            End If
            If (Me.onEndGetCmbUserDelegate Is Nothing) Then
                Me.onEndGetCmbUserDelegate = AddressOf Me.OnEndGetCmbUser
            End If
            If (Me.onGetCmbUserCompletedDelegate Is Nothing) Then
                Me.onGetCmbUserCompletedDelegate = AddressOf Me.OnGetCmbUserCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetCmbUserDelegate, Nothing, Me.onEndGetCmbUserDelegate, Me.onGetCmbUserCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call returning the unread reply Message.
        ''' </summary>
        Public Function GetCmbProgram() As System.ServiceModel.Channels.Message Implements GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService.GetCmbProgram
            Return MyBase.Channel.GetCmbProgram
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCmbProgram(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService.BeginGetCmbProgram
            Return MyBase.Channel.BeginGetCmbProgram(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCmbProgram(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService.EndGetCmbProgram
            Return MyBase.Channel.EndGetCmbProgram(result)
        End Function
        
        Private Function OnBeginGetCmbProgram(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetCmbProgram(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the Message as the single element of Results.
        ''' </summary>
        Private Function OnEndGetCmbProgram(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetCmbProgram(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Skips event construction when GetCmbProgramCompleted has no subscribers.
        ''' </summary>
        Private Sub OnGetCmbProgramCompleted(ByVal state As Object)
            If (Not (Me.GetCmbProgramCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCmbProgramCompleted(Me, New GetCmbProgramCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetCmbProgramAsync()
            Me.GetCmbProgramAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds the three GetCmbProgram adapters, then starts the call with no input
        ''' values.
        ''' </summary>
        Public Overloads Sub GetCmbProgramAsync(ByVal userState As Object)
            If (Me.onBeginGetCmbProgramDelegate Is Nothing) Then
                Me.onBeginGetCmbProgramDelegate = AddressOf Me.OnBeginGetCmbProgram
            End If
            If (Me.onEndGetCmbProgramDelegate Is Nothing) Then
                Me.onEndGetCmbProgramDelegate = AddressOf Me.OnEndGetCmbProgram
            End If
            If (Me.onGetCmbProgramCompletedDelegate Is Nothing) Then
                Me.onGetCmbProgramCompletedDelegate = AddressOf Me.OnGetCmbProgramCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetCmbProgramDelegate, Nothing, Me.onEndGetCmbProgramDelegate, Me.onGetCmbProgramCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call returning the unread reply Message.
        ''' </summary>
        Public Function GetAuditHistory() As System.ServiceModel.Channels.Message Implements GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService.GetAuditHistory
            Return MyBase.Channel.GetAuditHistory
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetAuditHistory(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService.BeginGetAuditHistory
            Return MyBase.Channel.BeginGetAuditHistory(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetAuditHistory(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService.EndGetAuditHistory
            Return MyBase.Channel.EndGetAuditHistory(result)
        End Function
        
        Private Function OnBeginGetAuditHistory(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetAuditHistory(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the Message as Results(0) for GetAuditHistoryCompleted.
        ''' </summary>
        Private Function OnEndGetAuditHistory(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetAuditHistory(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Skips event construction when GetAuditHistoryCompleted has no subscribers.
        ''' </summary>
        Private Sub OnGetAuditHistoryCompleted(ByVal state As Object)
            If (Not (Me.GetAuditHistoryCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetAuditHistoryCompleted(Me, New GetAuditHistoryCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetAuditHistoryAsync()
            Me.GetAuditHistoryAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds the three GetAuditHistory adapters, then starts the call with no input
        ''' values.
        ''' </summary>
        Public Overloads Sub GetAuditHistoryAsync(ByVal userState As Object)
            If (Me.onBeginGetAuditHistoryDelegate Is Nothing) Then
                Me.onBeginGetAuditHistoryDelegate = AddressOf Me.OnBeginGetAuditHistory
            End If
            If (Me.onEndGetAuditHistoryDelegate Is Nothing) Then
                Me.onEndGetAuditHistoryDelegate = AddressOf Me.OnEndGetAuditHistory
            End If
            If (Me.onGetAuditHistoryCompletedDelegate Is Nothing) Then
                Me.onGetAuditHistoryCompletedDelegate = AddressOf Me.OnGetAuditHistoryCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetAuditHistoryDelegate, Nothing, Me.onEndGetAuditHistoryDelegate, Me.onGetAuditHistoryCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Takes no key argument on this side; the request carries no parameters, and the reply is
        ''' returned as a raw Message.
        ''' </summary>
        Public Function GetAuditHistoryByPK() As System.ServiceModel.Channels.Message Implements GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService.GetAuditHistoryByPK
            Return MyBase.Channel.GetAuditHistoryByPK
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetAuditHistoryByPK(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService.BeginGetAuditHistoryByPK
            Return MyBase.Channel.BeginGetAuditHistoryByPK(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetAuditHistoryByPK(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService.EndGetAuditHistoryByPK
            Return MyBase.Channel.EndGetAuditHistoryByPK(result)
        End Function
        
        Private Function OnBeginGetAuditHistoryByPK(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetAuditHistoryByPK(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the Message as Results(0) for GetAuditHistoryByPKCompleted.
        ''' </summary>
        Private Function OnEndGetAuditHistoryByPK(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetAuditHistoryByPK(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Skips event construction when GetAuditHistoryByPKCompleted has no subscribers.
        ''' </summary>
        Private Sub OnGetAuditHistoryByPKCompleted(ByVal state As Object)
            If (Not (Me.GetAuditHistoryByPKCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetAuditHistoryByPKCompleted(Me, New GetAuditHistoryByPKCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetAuditHistoryByPKAsync()
            Me.GetAuditHistoryByPKAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds the three GetAuditHistoryByPK adapters, then starts the call with no input
        ''' values.
        ''' </summary>
        Public Overloads Sub GetAuditHistoryByPKAsync(ByVal userState As Object)
            If (Me.onBeginGetAuditHistoryByPKDelegate Is Nothing) Then
                Me.onBeginGetAuditHistoryByPKDelegate = AddressOf Me.OnBeginGetAuditHistoryByPK
            End If
            If (Me.onEndGetAuditHistoryByPKDelegate Is Nothing) Then
                Me.onEndGetAuditHistoryByPKDelegate = AddressOf Me.OnEndGetAuditHistoryByPK
            End If
            If (Me.onGetAuditHistoryByPKCompletedDelegate Is Nothing) Then
                Me.onGetAuditHistoryByPKCompletedDelegate = AddressOf Me.OnGetAuditHistoryByPKCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetAuditHistoryByPKDelegate, Nothing, Me.onEndGetAuditHistoryByPKDelegate, Me.onGetAuditHistoryByPKCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Sends both lists through the channel and returns when the call completes, with no reply
        ''' value.
        ''' </summary>
        Public Sub Dummy(ByVal poPar As System.Collections.Generic.List(Of GSI00100Common.CmbDTO), ByVal poPar2 As System.Collections.Generic.List(Of GSI00100Common.ParameterDTO)) Implements GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService.Dummy
            MyBase.Channel.Dummy(poPar, poPar2)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDummy(ByVal poPar As System.Collections.Generic.List(Of GSI00100Common.CmbDTO), ByVal poPar2 As System.Collections.Generic.List(Of GSI00100Common.ParameterDTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService.BeginDummy
            Return MyBase.Channel.BeginDummy(poPar, poPar2, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndDummy(ByVal result As System.IAsyncResult) Implements GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService.EndDummy
            ' Returns nothing, but still rethrows any fault from the call, so it must be called
            ' even though there is no result.
            MyBase.Channel.EndDummy(result)
        End Sub
        
        ''' <summary>
        ''' Unpacks the inputs by position, matching the array built in DummyAsync. For example,
        ''' {poPar, poPar2} gives inValues(0) = poPar. If that array's order were swapped, the first
        ''' CType would receive a ParameterDTO list and throw InvalidCastException.
        ''' </summary>
        Private Function OnBeginDummy(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poPar As System.Collections.Generic.List(Of GSI00100Common.CmbDTO) = CType(inValues(0),System.Collections.Generic.List(Of GSI00100Common.CmbDTO))
            Dim poPar2 As System.Collections.Generic.List(Of GSI00100Common.ParameterDTO) = CType(inValues(1),System.Collections.Generic.List(Of GSI00100Common.ParameterDTO))
            Return Me.BeginDummy(poPar, poPar2, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Calls EndDummy so that errors surface to InvokeAsync. It then returns Nothing, because
        ''' there is no result, and OnDummyCompleted never reads Results.
        ''' </summary>
        Private Function OnEndDummy(ByVal result As System.IAsyncResult) As Object()
            Me.EndDummy(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Checks the backing field of DummyCompleted before casting state.
        ''' </summary>
        Private Sub OnDummyCompleted(ByVal state As Object)
            If (Not (Me.DummyCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSI00100Front.GSI00100StreamingServiceRef.IGSI00100StreamingService).InvokeAsyncCompletedEventArgs)
                ' Builds base AsyncCompletedEventArgs from error, cancellation and user state
                ' only.
                RaiseEvent DummyCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Convenience overload with no user state.
        ''' </summary>
        Public Overloads Sub DummyAsync(ByVal poPar As System.Collections.Generic.List(Of GSI00100Common.CmbDTO), ByVal poPar2 As System.Collections.Generic.List(Of GSI00100Common.ParameterDTO))
            Me.DummyAsync(poPar, poPar2, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both lists travel to the begin step inside the inValues array, while userState goes to
        ''' the completion arguments.
        ''' </summary>
        Public Overloads Sub DummyAsync(ByVal poPar As System.Collections.Generic.List(Of GSI00100Common.CmbDTO), ByVal poPar2 As System.Collections.Generic.List(Of GSI00100Common.ParameterDTO), ByVal userState As Object)
            If (Me.onBeginDummyDelegate Is Nothing) Then
                Me.onBeginDummyDelegate = AddressOf Me.OnBeginDummy
            End If
            If (Me.onEndDummyDelegate Is Nothing) Then
                Me.onEndDummyDelegate = AddressOf Me.OnEndDummy
            End If
            If (Me.onDummyCompletedDelegate Is Nothing) Then
                Me.onDummyCompletedDelegate = AddressOf Me.OnDummyCompleted
            End If
            ' The array order poPar, poPar2 must stay in step with the indexes read in
            ' OnBeginDummy.
            MyBase.InvokeAsync(Me.onBeginDummyDelegate, New Object() {poPar, poPar2}, Me.onEndDummyDelegate, Me.onDummyCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
