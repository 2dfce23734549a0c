' Calls a remote service over WCF, exposing nine operations that take no arguments and each return
' a raw Message, in three forms per operation. The blocking form and the Begin/End pair pass
' straight through to the channel that ClientBase builds for the chosen endpoint. The event-based
' Async form hands three private delegates to ClientBase.InvokeAsync. The OnBegin adapter starts
' the Begin call, and the OnEnd adapter finishes it and packs the Message into a one-slot array.
' The OnCompleted handler turns that array, any error and the user state into the matching
' Completed event. The delegates are cached in per-operation fields on the first Async call and
' reused afterwards.
Namespace BPR00100StreamingServiceRef
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class BPR00100StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService)
        Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService
        
        ''' <summary>
        ''' Start delegate that ClientBase.InvokeAsync calls to begin GetCmbProperty. It stays
        ''' Nothing until GetCmbPropertyAsync first runs, and every later Async call on this
        ''' instance reuses it.
        ''' </summary>
        Private onBeginGetCmbPropertyDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' End delegate that InvokeAsync calls after the Begin call has signalled completion, to
        ''' collect the reply as an object array.
        ''' </summary>
        Private onEndGetCmbPropertyDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Completion callback that InvokeAsync posts back once the call is over. It receives an
        ''' InvokeAsyncCompletedEventArgs that carries the results array, any error, the
        ''' cancellation flag and the caller's user state.
        ''' </summary>
        Private onGetCmbPropertyCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' These three fields play the same start, end and completion roles for GetCmbEFormType.
        ''' They are filled on the first GetCmbEFormTypeAsync call.
        ''' </summary>
        Private onBeginGetCmbEFormTypeDelegate As BeginOperationDelegate
        
        Private onEndGetCmbEFormTypeDelegate As EndOperationDelegate
        
        Private onGetCmbEFormTypeCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Start, end and completion delegates for GetCmbUnitType, created lazily by
        ''' GetCmbUnitTypeAsync.
        ''' </summary>
        Private onBeginGetCmbUnitTypeDelegate As BeginOperationDelegate
        
        Private onEndGetCmbUnitTypeDelegate As EndOperationDelegate
        
        Private onGetCmbUnitTypeCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate triple for getReport, filled in by getReportAsync the first time it runs on
        ''' this instance.
        ''' </summary>
        Private onBegingetReportDelegate As BeginOperationDelegate
        
        Private onEndgetReportDelegate As EndOperationDelegate
        
        Private ongetReportCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate triple for getSubReport. It is independent of the getReport fields, so each
        ''' operation keeps its own cached adapters.
        ''' </summary>
        Private onBegingetSubReportDelegate As BeginOperationDelegate
        
        Private onEndgetSubReportDelegate As EndOperationDelegate
        
        Private ongetSubReportCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate triple for getSubReport2, set up on the first getSubReport2Async call.
        ''' </summary>
        Private onBegingetSubReport2Delegate As BeginOperationDelegate
        
        Private onEndgetSubReport2Delegate As EndOperationDelegate
        
        Private ongetSubReport2CompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate triple for geteFormLookupList, set up on the first geteFormLookupListAsync
        ''' call.
        ''' </summary>
        Private onBegingeteFormLookupListDelegate As BeginOperationDelegate
        
        Private onEndgeteFormLookupListDelegate As EndOperationDelegate
        
        Private ongeteFormLookupListCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate triple for getUnitLookupList, created by getUnitLookupListAsync when first
        ''' needed.
        ''' </summary>
        Private onBegingetUnitLookupListDelegate As BeginOperationDelegate
        
        Private onEndgetUnitLookupListDelegate As EndOperationDelegate
        
        Private ongetUnitLookupListCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate triple for getTenantLookupList, the last of the nine operations, created by
        ''' getTenantLookupListAsync when first needed.
        ''' </summary>
        Private onBegingetTenantLookupListDelegate As BeginOperationDelegate
        
        Private onEndgetTenantLookupListDelegate As EndOperationDelegate
        
        Private ongetTenantLookupListCompletedDelegate As System.Threading.SendOrPostCallback
        
        '''<summary>
        '''Occurs when the GetCmbProperty operation completes.
        '''</summary>
        Public Event GetCmbPropertyCompleted As System.EventHandler(Of BPR00100Front.BPR00100StreamingServiceRef.GetCmbPropertyCompletedEventArgs)
        
        '''<summary>
        '''Occurs when the GetCmbEFormType operation completes.
        '''</summary>
        Public Event GetCmbEFormTypeCompleted As System.EventHandler(Of BPR00100Front.BPR00100StreamingServiceRef.GetCmbEFormTypeCompletedEventArgs)
        
        '''<summary>
        '''Occurs when the GetCmbUnitType operation completes.
        '''</summary>
        Public Event GetCmbUnitTypeCompleted As System.EventHandler(Of BPR00100Front.BPR00100StreamingServiceRef.GetCmbUnitTypeCompletedEventArgs)
        
        '''<summary>
        '''Occurs when the getReport operation completes.
        '''</summary>
        Public Event getReportCompleted As System.EventHandler(Of BPR00100Front.BPR00100StreamingServiceRef.getReportCompletedEventArgs)
        
        '''<summary>
        '''Occurs when the getSubReport operation completes.
        '''</summary>
        Public Event getSubReportCompleted As System.EventHandler(Of BPR00100Front.BPR00100StreamingServiceRef.getSubReportCompletedEventArgs)
        
        '''<summary>
        '''Occurs when the getSubReport2 operation completes.
        '''</summary>
        Public Event getSubReport2Completed As System.EventHandler(Of BPR00100Front.BPR00100StreamingServiceRef.getSubReport2CompletedEventArgs)
        
        '''<summary>
        '''Occurs when the geteFormLookupList operation completes.
        '''</summary>
        Public Event geteFormLookupListCompleted As System.EventHandler(Of BPR00100Front.BPR00100StreamingServiceRef.geteFormLookupListCompletedEventArgs)
        
        '''<summary>
        '''Occurs when the getUnitLookupList operation completes.
        '''</summary>
        Public Event getUnitLookupListCompleted As System.EventHandler(Of BPR00100Front.BPR00100StreamingServiceRef.getUnitLookupListCompletedEventArgs)
        
        '''<summary>
        '''Occurs when the getTenantLookupList operation completes.
        '''</summary>
        Public Event getTenantLookupListCompleted As System.EventHandler(Of BPR00100Front.BPR00100StreamingServiceRef.getTenantLookupListCompletedEventArgs)
        
        ''' <summary>
        ''' Builds the client from the endpoint configured for this contract in the application
        ''' configuration. ClientBase refuses to build it when the configuration holds no such
        ''' endpoint, or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a named endpoint element from configuration, so one application can hold several
        ''' endpoints for this contract and choose between them.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes the binding and behaviours of the named endpoint but sends to the given address
        ''' string instead of the configured one.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but the address arrives as an EndpointAddress object, which
        ''' can also carry identity and headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration entry: binding and address are both supplied in code, and they
        ''' must match what the service exposes.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Blocking call that waits until the reply arrives and returns it as an unparsed Message.
        ''' A Message body can be read only once, so the caller must read or buffer it a single
        ''' time.
        ''' </summary>
        Public Function GetCmbProperty() As System.ServiceModel.Channels.Message Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.GetCmbProperty
            Return MyBase.Channel.GetCmbProperty
        End Function
        
        ''' <summary>
        ''' Starts GetCmbProperty without blocking. The callback fires when the reply is ready, and
        ''' asyncState comes back on the returned IAsyncResult. Always pair it with
        ''' EndGetCmbProperty on that same result. The Advanced browsable state hides it from the
        ''' editor's short member list and steers callers toward GetCmbPropertyAsync.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCmbProperty(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.BeginGetCmbProperty
            Return MyBase.Channel.BeginGetCmbProperty(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call started by BeginGetCmbProperty and returns its reply. If the call
        ''' failed, the fault or communication exception surfaces here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCmbProperty(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.EndGetCmbProperty
            Return MyBase.Channel.EndGetCmbProperty(result)
        End Function
        
        ''' <summary>
        ''' Adapter with the BeginOperationDelegate shape that InvokeAsync requires. inValues is
        ''' ignored because the operation takes no arguments, and GetCmbPropertyAsync passes Nothing
        ''' for it anyway.
        ''' </summary>
        Private Function OnBeginGetCmbProperty(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetCmbProperty(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Adapter with the EndOperationDelegate shape. The single return value becomes element 0
        ''' of a new array, which InvokeAsync passes on as Results. For example, a reply m arrives
        ''' at the completion handler as Results(0) = m.
        ''' </summary>
        Private Function OnEndGetCmbProperty(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetCmbProperty(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs through the synchronization context captured when GetCmbPropertyAsync was called.
        ''' In a UI application the handlers therefore run on the thread that started the call.
        ''' </summary>
        Private Sub OnGetCmbPropertyCompleted(ByVal state As Object)
            ' VB's hidden backing field for the event is Nothing while no handler is attached. In
            ' that case nothing is raised and the reply is dropped unread.
            If (Not (Me.GetCmbPropertyCompletedEvent) Is Nothing) Then
                ' The state object is the InvokeAsyncCompletedEventArgs that ClientBase built for
                ' this call. When the call failed, its Error property holds the exception, so
                ' handlers should check Error before using the reply.
                Dim e As System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService).InvokeAsyncCompletedEventArgs)
                ' Copies results, error, cancellation flag and user state into the operation's own
                ' args type, so the handler receives the reply through that typed wrapper.
                RaiseEvent GetCmbPropertyCompleted(Me, New GetCmbPropertyCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand overload that supplies no user state, so the Completed handler sees Nothing as
        ''' UserState.
        ''' </summary>
        Public Overloads Sub GetCmbPropertyAsync()
            Me.GetCmbPropertyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based start that returns at once and later raises GetCmbPropertyCompleted. Attach
        ''' the handler before calling, because completion can arrive at any point after this
        ''' returns.
        ''' </summary>
        Public Overloads Sub GetCmbPropertyAsync(ByVal userState As Object)
            ' Each adapter is bound only once per client, and its field keeps it for later calls,
            ' so repeated Async calls reuse the same delegate objects.
            If (Me.onBeginGetCmbPropertyDelegate Is Nothing) Then
                Me.onBeginGetCmbPropertyDelegate = AddressOf Me.OnBeginGetCmbProperty
            End If
            If (Me.onEndGetCmbPropertyDelegate Is Nothing) Then
                Me.onEndGetCmbPropertyDelegate = AddressOf Me.OnEndGetCmbProperty
            End If
            If (Me.onGetCmbPropertyCompletedDelegate Is Nothing) Then
                Me.onGetCmbPropertyCompletedDelegate = AddressOf Me.OnGetCmbPropertyCompleted
            End If
            ' inValues is Nothing because the operation has no parameters. userState travels
            ' untouched to the event args: if two overlapping calls pass states 1 and 2, each
            ' Completed event reports the state its own call supplied.
            MyBase.InvokeAsync(Me.onBeginGetCmbPropertyDelegate, Nothing, Me.onEndGetCmbPropertyDelegate, Me.onGetCmbPropertyCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking fetch for GetCmbEFormType. It returns the raw reply Message and leaves reading
        ''' or deserializing the body to the caller.
        ''' </summary>
        Public Function GetCmbEFormType() As System.ServiceModel.Channels.Message Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.GetCmbEFormType
            Return MyBase.Channel.GetCmbEFormType
        End Function
        
        ''' <summary>
        ''' Begin half of the GetCmbEFormType pair. The returned IAsyncResult must later be handed
        ''' to EndGetCmbEFormType to obtain the reply.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCmbEFormType(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.BeginGetCmbEFormType
            Return MyBase.Channel.BeginGetCmbEFormType(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End half of the pair. It yields the Message, or rethrows the error the call ended with.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCmbEFormType(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.EndGetCmbEFormType
            Return MyBase.Channel.EndGetCmbEFormType(result)
        End Function
        
        ''' <summary>
        ''' Fits GetCmbEFormType into InvokeAsync's start shape. The unused inValues slot is
        ''' Nothing.
        ''' </summary>
        Private Function OnBeginGetCmbEFormType(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetCmbEFormType(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single reply in a one-element array, the form in which InvokeAsync delivers
        ''' results.
        ''' </summary>
        Private Function OnEndGetCmbEFormType(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetCmbEFormType(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetCmbEFormTypeCompleted only when a handler is attached; otherwise the
        ''' completion is a no-op.
        ''' </summary>
        Private Sub OnGetCmbEFormTypeCompleted(ByVal state As Object)
            If (Not (Me.GetCmbEFormTypeCompletedEvent) Is Nothing) Then
                ' The cast holds because ClientBase always passes its own completed-args object to
                ' this callback.
                Dim e As System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCmbEFormTypeCompleted(Me, New GetCmbEFormTypeCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless overload; it forwards Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetCmbEFormTypeAsync()
            Me.GetCmbEFormTypeAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking start for GetCmbEFormType, reported through GetCmbEFormTypeCompleted rather
        ''' than a return value.
        ''' </summary>
        Public Overloads Sub GetCmbEFormTypeAsync(ByVal userState As Object)
            ' Lazily binds the start adapter. The two checks below do the same for the end adapter
            ' and the completion handler.
            If (Me.onBeginGetCmbEFormTypeDelegate Is Nothing) Then
                Me.onBeginGetCmbEFormTypeDelegate = AddressOf Me.OnBeginGetCmbEFormType
            End If
            If (Me.onEndGetCmbEFormTypeDelegate Is Nothing) Then
                Me.onEndGetCmbEFormTypeDelegate = AddressOf Me.OnEndGetCmbEFormType
            End If
            If (Me.onGetCmbEFormTypeCompletedDelegate Is Nothing) Then
                Me.onGetCmbEFormTypeCompletedDelegate = AddressOf Me.OnGetCmbEFormTypeCompleted
            End If
            ' Hands the three cached delegates to ClientBase, which starts the call, collects the
            ' result and posts the completion. Nothing stands in for the absent input values.
            MyBase.InvokeAsync(Me.onBeginGetCmbEFormTypeDelegate, Nothing, Me.onEndGetCmbEFormTypeDelegate, Me.onGetCmbEFormTypeCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous GetCmbUnitType call that blocks the calling thread until the service
        ''' answers.
        ''' </summary>
        Public Function GetCmbUnitType() As System.ServiceModel.Channels.Message Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.GetCmbUnitType
            Return MyBase.Channel.GetCmbUnitType
        End Function
        
        ''' <summary>
        ''' Asynchronous begin for GetCmbUnitType. The callback and state are forwarded unchanged to
        ''' the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCmbUnitType(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.BeginGetCmbUnitType
            Return MyBase.Channel.BeginGetCmbUnitType(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Retrieves the GetCmbUnitType reply from a finished IAsyncResult. Call it once per Begin
        ''' call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCmbUnitType(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.EndGetCmbUnitType
            Return MyBase.Channel.EndGetCmbUnitType(result)
        End Function
        
        ''' <summary>
        ''' Start adapter for InvokeAsync. It ignores inValues and forwards only the callback and
        ''' state.
        ''' </summary>
        Private Function OnBeginGetCmbUnitType(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetCmbUnitType(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End adapter. It puts the one Message into slot 0 of the results array.
        ''' </summary>
        Private Function OnEndGetCmbUnitType(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetCmbUnitType(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion handler for GetCmbUnitType. It skips raising the event when there are no
        ''' subscribers.
        ''' </summary>
        Private Sub OnGetCmbUnitTypeCompleted(ByVal state As Object)
            If (Not (Me.GetCmbUnitTypeCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService).InvokeAsyncCompletedEventArgs)
                ' The typed args are built from the four pieces ClientBase collected, in the order
                ' results, error, cancelled, user state.
                RaiseEvent GetCmbUnitTypeCompleted(Me, New GetCmbUnitTypeCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts GetCmbUnitType with a Nothing user state.
        ''' </summary>
        Public Overloads Sub GetCmbUnitTypeAsync()
            Me.GetCmbUnitTypeAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based GetCmbUnitType. The result arrives through GetCmbUnitTypeCompleted on the
        ''' captured context.
        ''' </summary>
        Public Overloads Sub GetCmbUnitTypeAsync(ByVal userState As Object)
            If (Me.onBeginGetCmbUnitTypeDelegate Is Nothing) Then
                Me.onBeginGetCmbUnitTypeDelegate = AddressOf Me.OnBeginGetCmbUnitType
            End If
            If (Me.onEndGetCmbUnitTypeDelegate Is Nothing) Then
                Me.onEndGetCmbUnitTypeDelegate = AddressOf Me.OnEndGetCmbUnitType
            End If
            If (Me.onGetCmbUnitTypeCompletedDelegate Is Nothing) Then
                Me.onGetCmbUnitTypeCompletedDelegate = AddressOf Me.OnGetCmbUnitTypeCompleted
            End If
            ' All three adapters are guaranteed set by the checks above before ClientBase receives
            ' them.
            MyBase.InvokeAsync(Me.onBeginGetCmbUnitTypeDelegate, Nothing, Me.onEndGetCmbUnitTypeDelegate, Me.onGetCmbUnitTypeCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking getReport call. The reply is a raw Message, which suits a body that is consumed
        ''' as a stream instead of a buffered object.
        ''' </summary>
        Public Function getReport() As System.ServiceModel.Channels.Message Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.getReport
            Return MyBase.Channel.getReport
        End Function
        
        ''' <summary>
        ''' Begin form of getReport, for callers that want to manage the IAsyncResult themselves.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetReport(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.BegingetReport
            Return MyBase.Channel.BegingetReport(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End form of getReport. It must receive the IAsyncResult that BegingetReport returned.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetReport(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.EndgetReport
            Return MyBase.Channel.EndgetReport(result)
        End Function
        
        ''' <summary>
        ''' Start adapter that lets InvokeAsync drive BegingetReport.
        ''' </summary>
        Private Function OnBegingetReport(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetReport(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End adapter. It turns the getReport reply into the one-element results array.
        ''' </summary>
        Private Function OnEndgetReport(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetReport(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises getReportCompleted if any handler listens; without one the report reply is
        ''' discarded.
        ''' </summary>
        Private Sub OngetReportCompleted(ByVal state As Object)
            If (Not (Me.getReportCompletedEvent) Is Nothing) Then
                ' Casts the callback state back to the ClientBase args that carry the outcome of
                ' the call.
                Dim e As System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getReportCompleted(Me, New getReportCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getReportAsync without user state.
        ''' </summary>
        Public Overloads Sub getReportAsync()
            Me.getReportAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts getReport without blocking and reports back through getReportCompleted.
        ''' </summary>
        Public Overloads Sub getReportAsync(ByVal userState As Object)
            ' First call on this instance binds the adapters; later calls find them already set
            ' and skip the binding.
            If (Me.onBegingetReportDelegate Is Nothing) Then
                Me.onBegingetReportDelegate = AddressOf Me.OnBegingetReport
            End If
            If (Me.onEndgetReportDelegate Is Nothing) Then
                Me.onEndgetReportDelegate = AddressOf Me.OnEndgetReport
            End If
            If (Me.ongetReportCompletedDelegate Is Nothing) Then
                Me.ongetReportCompletedDelegate = AddressOf Me.OngetReportCompleted
            End If
            ' No input values are sent. userState lets the handler match a completion to the
            ' request that caused it.
            MyBase.InvokeAsync(Me.onBegingetReportDelegate, Nothing, Me.onEndgetReportDelegate, Me.ongetReportCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous getSubReport. It returns the reply Message for the caller to read once.
        ''' </summary>
        Public Function getSubReport() As System.ServiceModel.Channels.Message Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.getSubReport
            Return MyBase.Channel.getSubReport
        End Function
        
        ''' <summary>
        ''' Begin half of getSubReport, forwarded to the channel without change.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetSubReport(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.BegingetSubReport
            Return MyBase.Channel.BegingetSubReport(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End half of getSubReport. Errors from the call are thrown here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetSubReport(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.EndgetSubReport
            Return MyBase.Channel.EndgetSubReport(result)
        End Function
        
        ''' <summary>
        ''' InvokeAsync start adapter for getSubReport; the inValues argument plays no part.
        ''' </summary>
        Private Function OnBegingetSubReport(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetSubReport(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the getSubReport reply into the array that ClientBase reports as Results.
        ''' </summary>
        Private Function OnEndgetSubReport(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetSubReport(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion handler. It does nothing when getSubReportCompleted has no subscribers.
        ''' </summary>
        Private Sub OngetSubReportCompleted(ByVal state As Object)
            If (Not (Me.getSubReportCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService).InvokeAsyncCompletedEventArgs)
                ' Wraps the outcome in getSubReportCompletedEventArgs and raises the event with
                ' this client as sender.
                RaiseEvent getSubReportCompleted(Me, New getSubReportCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getSubReportAsync with no user state.
        ''' </summary>
        Public Overloads Sub getSubReportAsync()
            Me.getSubReportAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based getSubReport. The handler should be attached before this call.
        ''' </summary>
        Public Overloads Sub getSubReportAsync(ByVal userState As Object)
            If (Me.onBegingetSubReportDelegate Is Nothing) Then
                Me.onBegingetSubReportDelegate = AddressOf Me.OnBegingetSubReport
            End If
            If (Me.onEndgetSubReportDelegate Is Nothing) Then
                Me.onEndgetSubReportDelegate = AddressOf Me.OnEndgetSubReport
            End If
            If (Me.ongetSubReportCompletedDelegate Is Nothing) Then
                Me.ongetSubReportCompletedDelegate = AddressOf Me.OngetSubReportCompleted
            End If
            ' ClientBase runs the start and end adapters and then posts the completion handler
            ' with the user state.
            MyBase.InvokeAsync(Me.onBegingetSubReportDelegate, Nothing, Me.onEndgetSubReportDelegate, Me.ongetSubReportCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking getSubReport2 call that returns the raw reply Message.
        ''' </summary>
        Public Function getSubReport2() As System.ServiceModel.Channels.Message Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.getSubReport2
            Return MyBase.Channel.getSubReport2
        End Function
        
        ''' <summary>
        ''' Begin form of getSubReport2. Pair it with EndgetSubReport2.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetSubReport2(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.BegingetSubReport2
            Return MyBase.Channel.BegingetSubReport2(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End form of getSubReport2, returning the reply or throwing the call's error.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetSubReport2(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.EndgetSubReport2
            Return MyBase.Channel.EndgetSubReport2(result)
        End Function
        
        ''' <summary>
        ''' Start adapter for getSubReport2 under InvokeAsync.
        ''' </summary>
        Private Function OnBegingetSubReport2(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetSubReport2(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End adapter. The reply becomes Results(0).
        ''' </summary>
        Private Function OnEndgetSubReport2(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetSubReport2(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises getSubReport2Completed when a handler exists; otherwise the reply goes unread.
        ''' </summary>
        Private Sub OngetSubReport2Completed(ByVal state As Object)
            If (Not (Me.getSubReport2CompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService).InvokeAsyncCompletedEventArgs)
                ' The sender is this client, and the args expose the reply, error, cancellation
                ' flag and user state.
                RaiseEvent getSubReport2Completed(Me, New getSubReport2CompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getSubReport2Async without user state.
        ''' </summary>
        Public Overloads Sub getSubReport2Async()
            Me.getSubReport2Async(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts getSubReport2 in the event-based style and returns immediately.
        ''' </summary>
        Public Overloads Sub getSubReport2Async(ByVal userState As Object)
            If (Me.onBegingetSubReport2Delegate Is Nothing) Then
                Me.onBegingetSubReport2Delegate = AddressOf Me.OnBegingetSubReport2
            End If
            If (Me.onEndgetSubReport2Delegate Is Nothing) Then
                Me.onEndgetSubReport2Delegate = AddressOf Me.OnEndgetSubReport2
            End If
            If (Me.ongetSubReport2CompletedDelegate Is Nothing) Then
                Me.ongetSubReport2CompletedDelegate = AddressOf Me.OngetSubReport2Completed
            End If
            ' Delegates and user state go to ClientBase; Nothing fills the input slot because
            ' there are no arguments.
            MyBase.InvokeAsync(Me.onBegingetSubReport2Delegate, Nothing, Me.onEndgetSubReport2Delegate, Me.ongetSubReport2CompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous geteFormLookupList call, returning the reply as an unparsed Message.
        ''' </summary>
        Public Function geteFormLookupList() As System.ServiceModel.Channels.Message Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.geteFormLookupList
            Return MyBase.Channel.geteFormLookupList
        End Function
        
        ''' <summary>
        ''' Begin half of geteFormLookupList, for callers that handle IAsyncResult directly.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingeteFormLookupList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.BegingeteFormLookupList
            Return MyBase.Channel.BegingeteFormLookupList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End half of geteFormLookupList. It yields the reply once the call is complete.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgeteFormLookupList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.EndgeteFormLookupList
            Return MyBase.Channel.EndgeteFormLookupList(result)
        End Function
        
        ''' <summary>
        ''' Start adapter that lets InvokeAsync call BegingeteFormLookupList.
        ''' </summary>
        Private Function OnBegingeteFormLookupList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingeteFormLookupList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End adapter. It wraps the lookup reply as a one-item object array.
        ''' </summary>
        Private Function OnEndgeteFormLookupList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgeteFormLookupList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion handler for geteFormLookupList. It exits quietly if nothing is subscribed.
        ''' </summary>
        Private Sub OngeteFormLookupListCompleted(ByVal state As Object)
            If (Not (Me.geteFormLookupListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService).InvokeAsyncCompletedEventArgs)
                ' Builds the typed args from the ClientBase outcome and raises
                ' geteFormLookupListCompleted.
                RaiseEvent geteFormLookupListCompleted(Me, New geteFormLookupListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' geteFormLookupListAsync with a Nothing user state.
        ''' </summary>
        Public Overloads Sub geteFormLookupListAsync()
            Me.geteFormLookupListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking geteFormLookupList. Its result arrives through geteFormLookupListCompleted.
        ''' </summary>
        Public Overloads Sub geteFormLookupListAsync(ByVal userState As Object)
            If (Me.onBegingeteFormLookupListDelegate Is Nothing) Then
                Me.onBegingeteFormLookupListDelegate = AddressOf Me.OnBegingeteFormLookupList
            End If
            If (Me.onEndgeteFormLookupListDelegate Is Nothing) Then
                Me.onEndgeteFormLookupListDelegate = AddressOf Me.OnEndgeteFormLookupList
            End If
            If (Me.ongeteFormLookupListCompletedDelegate Is Nothing) Then
                Me.ongeteFormLookupListCompletedDelegate = AddressOf Me.OngeteFormLookupListCompleted
            End If
            ' Launches the call through ClientBase using the cached adapters and the caller's
            ' state.
            MyBase.InvokeAsync(Me.onBegingeteFormLookupListDelegate, Nothing, Me.onEndgeteFormLookupListDelegate, Me.ongeteFormLookupListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking getUnitLookupList, returning the raw reply Message.
        ''' </summary>
        Public Function getUnitLookupList() As System.ServiceModel.Channels.Message Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.getUnitLookupList
            Return MyBase.Channel.getUnitLookupList
        End Function
        
        ''' <summary>
        ''' Begin half of getUnitLookupList, forwarded to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetUnitLookupList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.BegingetUnitLookupList
            Return MyBase.Channel.BegingetUnitLookupList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End half of getUnitLookupList. Supply the IAsyncResult from the matching Begin call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetUnitLookupList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.EndgetUnitLookupList
            Return MyBase.Channel.EndgetUnitLookupList(result)
        End Function
        
        ''' <summary>
        ''' Start adapter; the unused inValues comes in as Nothing.
        ''' </summary>
        Private Function OnBegingetUnitLookupList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetUnitLookupList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End adapter; the reply lands at index 0 of the results array.
        ''' </summary>
        Private Function OnEndgetUnitLookupList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetUnitLookupList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion handler for getUnitLookupList. It is a no-op without subscribers.
        ''' </summary>
        Private Sub OngetUnitLookupListCompleted(ByVal state As Object)
            If (Not (Me.getUnitLookupListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService).InvokeAsyncCompletedEventArgs)
                ' Raises getUnitLookupListCompleted, passing this client as sender and typed args
                ' holding the outcome.
                RaiseEvent getUnitLookupListCompleted(Me, New getUnitLookupListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getUnitLookupListAsync with no user state.
        ''' </summary>
        Public Overloads Sub getUnitLookupListAsync()
            Me.getUnitLookupListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based getUnitLookupList that returns before the service replies.
        ''' </summary>
        Public Overloads Sub getUnitLookupListAsync(ByVal userState As Object)
            If (Me.onBegingetUnitLookupListDelegate Is Nothing) Then
                Me.onBegingetUnitLookupListDelegate = AddressOf Me.OnBegingetUnitLookupList
            End If
            If (Me.onEndgetUnitLookupListDelegate Is Nothing) Then
                Me.onEndgetUnitLookupListDelegate = AddressOf Me.OnEndgetUnitLookupList
            End If
            If (Me.ongetUnitLookupListCompletedDelegate Is Nothing) Then
                Me.ongetUnitLookupListCompletedDelegate = AddressOf Me.OngetUnitLookupListCompleted
            End If
            ' ClientBase starts the call and later posts the completion with the supplied user
            ' state.
            MyBase.InvokeAsync(Me.onBegingetUnitLookupListDelegate, Nothing, Me.onEndgetUnitLookupListDelegate, Me.ongetUnitLookupListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking getTenantLookupList, returning the reply as a Message whose body can be read
        ''' once.
        ''' </summary>
        Public Function getTenantLookupList() As System.ServiceModel.Channels.Message Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.getTenantLookupList
            Return MyBase.Channel.getTenantLookupList
        End Function
        
        ''' <summary>
        ''' Begin half of getTenantLookupList. The callback runs when the reply is available.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetTenantLookupList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.BegingetTenantLookupList
            Return MyBase.Channel.BegingetTenantLookupList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End half of getTenantLookupList, returning the reply or throwing the call's error.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetTenantLookupList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService.EndgetTenantLookupList
            Return MyBase.Channel.EndgetTenantLookupList(result)
        End Function
        
        ''' <summary>
        ''' Start adapter so that InvokeAsync can drive BegingetTenantLookupList.
        ''' </summary>
        Private Function OnBegingetTenantLookupList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetTenantLookupList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End adapter that packs the tenant lookup reply into a one-element array.
        ''' </summary>
        Private Function OnEndgetTenantLookupList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetTenantLookupList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion handler for getTenantLookupList. It raises nothing while no handler is
        ''' attached.
        ''' </summary>
        Private Sub OngetTenantLookupListCompleted(ByVal state As Object)
            If (Not (Me.getTenantLookupListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService).InvokeAsyncCompletedEventArgs)
                ' Passes the reply, error, cancellation flag and user state on through
                ' getTenantLookupListCompletedEventArgs.
                RaiseEvent getTenantLookupListCompleted(Me, New getTenantLookupListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getTenantLookupListAsync with a Nothing user state.
        ''' </summary>
        Public Overloads Sub getTenantLookupListAsync()
            Me.getTenantLookupListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based getTenantLookupList. Subscribe to getTenantLookupListCompleted first.
        ''' </summary>
        Public Overloads Sub getTenantLookupListAsync(ByVal userState As Object)
            If (Me.onBegingetTenantLookupListDelegate Is Nothing) Then
                Me.onBegingetTenantLookupListDelegate = AddressOf Me.OnBegingetTenantLookupList
            End If
            If (Me.onEndgetTenantLookupListDelegate Is Nothing) Then
                Me.onEndgetTenantLookupListDelegate = AddressOf Me.OnEndgetTenantLookupList
            End If
            If (Me.ongetTenantLookupListCompletedDelegate Is Nothing) Then
                Me.ongetTenantLookupListCompletedDelegate = AddressOf Me.OngetTenantLookupListCompleted
            End If
            ' Starts the call through ClientBase with the three cached adapters, no input values
            ' and the caller's state.
            MyBase.InvokeAsync(Me.onBegingetTenantLookupListDelegate, Nothing, Me.onEndgetTenantLookupListDelegate, Me.ongetTenantLookupListCompletedDelegate, userState)
        End Sub
        
    End Class
End Namespace
