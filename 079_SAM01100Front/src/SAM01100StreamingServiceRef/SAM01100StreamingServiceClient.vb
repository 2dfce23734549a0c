' Implements a WCF client proxy for a streaming service with four operations; each operation takes
' no arguments and returns a raw Message. Every operation is offered in three forms: a blocking
' call, a Begin/End pair, and an event-based Async method, and the first two simply forward to the
' channel that ClientBase opens. For the event-based form, the Async method hands three delegates
' to ClientBase.InvokeAsync. InvokeAsync starts the call through the OnBegin method, collects the
' reply through the OnEnd method as a one-element object array, and then runs the completion
' callback, which raises the matching Completed event. The only state the class keeps is the set
' of lazily cached delegates, three per operation.
Option Strict On
Option Explicit On


Namespace SAM01100StreamingServiceRef
    
    ''' <summary>
    ''' Proxy over ISAM01100StreamingService: ClientBase owns the channel and its lifetime, and this
    ''' class adds the forwarding members and the event-based async plumbing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SAM01100StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM01100StreamingServiceRef.ISAM01100StreamingService)
        Implements SAM01100StreamingServiceRef.ISAM01100StreamingService
        
        ''' <summary>
        ''' Cached start delegate handed to InvokeAsync. It stays Nothing until the first
        ''' getMenuListAsync call and is reused after that.
        ''' </summary>
        Private onBegingetMenuListDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' Cached end delegate that turns the IAsyncResult into the object array InvokeAsync
        ''' expects.
        ''' </summary>
        Private onEndgetMenuListDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Cached completion callback. InvokeAsync runs it as a SendOrPostCallback once the call
        ''' ends, whether the call succeeded, failed or was cancelled.
        ''' </summary>
        Private ongetMenuListCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The next three fields are the same start, end and completion trio for
        ''' getMenuProgramList.
        ''' </summary>
        Private onBegingetMenuProgramListDelegate As BeginOperationDelegate
        
        Private onEndgetMenuProgramListDelegate As EndOperationDelegate
        
        Private ongetMenuProgramListCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The same trio for getProgramList, cached on the first getProgramListAsync call.
        ''' </summary>
        Private onBegingetProgramListDelegate As BeginOperationDelegate
        
        Private onEndgetProgramListDelegate As EndOperationDelegate
        
        Private ongetProgramListCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The same trio for getProgramButton, cached on the first getProgramButtonAsync call.
        ''' </summary>
        Private onBegingetProgramButtonDelegate As BeginOperationDelegate
        
        Private onEndgetProgramButtonDelegate As EndOperationDelegate
        
        Private ongetProgramButtonCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Takes the endpoint from the client configuration. ClientBase picks it from the
        ''' configured endpoints for this contract.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a configured endpoint by its name.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the named endpoint's settings but sends to the given address string instead of the
        ''' configured one.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code, with no configuration file lookup.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised from OngetMenuListCompleted. The reply Message sits in the args' result, and a
        ''' failure arrives in Error rather than as a thrown exception.
        ''' </summary>
        Public Event getMenuListCompleted As System.EventHandler(Of getMenuListCompletedEventArgs)
        
        Public Event getMenuProgramListCompleted As System.EventHandler(Of getMenuProgramListCompletedEventArgs)
        
        Public Event getProgramListCompleted As System.EventHandler(Of getProgramListCompletedEventArgs)
        
        Public Event getProgramButtonCompleted As System.EventHandler(Of getProgramButtonCompletedEventArgs)
        
        ''' <summary>
        ''' Blocking call. The returned Message is the streamed reply, and a WCF Message body can be
        ''' read only once, so callers must not consume it twice.
        ''' </summary>
        Public Function getMenuList() As System.ServiceModel.Channels.Message Implements SAM01100StreamingServiceRef.ISAM01100StreamingService.getMenuList
            Return MyBase.Channel.getMenuList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetMenuList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01100StreamingServiceRef.ISAM01100StreamingService.BegingetMenuList
            ' Starts the call on the channel. The caller must later pass the returned IAsyncResult
            ' to EndgetMenuList.
            Return MyBase.Channel.BegingetMenuList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetMenuList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM01100StreamingServiceRef.ISAM01100StreamingService.EndgetMenuList
            ' Completes the call. Any fault or communication error from the service surfaces here
            ' as an exception.
            Return MyBase.Channel.EndgetMenuList(result)
        End Function
        
        ''' <summary>
        ''' Matches the BeginOperationDelegate signature. inValues is ignored because the operation
        ''' has no parameters.
        ''' </summary>
        Private Function OnBegingetMenuList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetMenuList(callback, asyncState)
        End Function
        
        Private Function OnEndgetMenuList(ByVal result As System.IAsyncResult) As Object()
            ' Any exception thrown by EndgetMenuList propagates out to InvokeAsync, which reports
            ' it through the Error property of the completion args.
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetMenuList(result)
            ' Wraps the single Message so Results(0) of the completed event args is the reply.
            ' Results has exactly one element.
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetMenuListCompleted(ByVal state As Object)
            ' getMenuListCompletedEvent is the hidden backing field VB generates for the event.
            ' With no handler attached, the result is dropped here, including any error.
            If (Not (Me.getMenuListCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes its InvokeAsyncCompletedEventArgs as the callback state, so
                ' this cast matches what the base class sends.
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                ' Copies results, error, cancelled flag and user state into the typed args the
                ' subscribers see.
                RaiseEvent getMenuListCompleted(Me, New getMenuListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getMenuListAsync()
            ' A Nothing user state is allowed, but subscribers then cannot tell overlapping calls
            ' apart.
            Me.getMenuListAsync(Nothing)
        End Sub
        
        Public Overloads Sub getMenuListAsync(ByVal userState As Object)
            ' Delegates are created once per client and reused, so repeated calls do not allocate
            ' new ones. The same check-and-assign pattern repeats for all three delegates.
            If (Me.onBegingetMenuListDelegate Is Nothing) Then
                Me.onBegingetMenuListDelegate = AddressOf Me.OnBegingetMenuList
            End If
            If (Me.onEndgetMenuListDelegate Is Nothing) Then
                Me.onEndgetMenuListDelegate = AddressOf Me.OnEndgetMenuList
            End If
            If (Me.ongetMenuListCompletedDelegate Is Nothing) Then
                Me.ongetMenuListCompletedDelegate = AddressOf Me.OngetMenuListCompleted
            End If
            ' Nothing is passed as the input values because OnBegingetMenuList ignores them. The
            ' final argument travels through unchanged to the completed event's UserState.
            MyBase.InvokeAsync(Me.onBegingetMenuListDelegate, Nothing, Me.onEndgetMenuListDelegate, Me.ongetMenuListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for the menu-program list. It behaves like getMenuList, including the
        ''' single-read rule for the returned Message.
        ''' </summary>
        Public Function getMenuProgramList() As System.ServiceModel.Channels.Message Implements SAM01100StreamingServiceRef.ISAM01100StreamingService.getMenuProgramList
            Return MyBase.Channel.getMenuProgramList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetMenuProgramList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01100StreamingServiceRef.ISAM01100StreamingService.BegingetMenuProgramList
            ' The caller must pair this with EndgetMenuProgramList on the returned IAsyncResult.
            Return MyBase.Channel.BegingetMenuProgramList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetMenuProgramList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM01100StreamingServiceRef.ISAM01100StreamingService.EndgetMenuProgramList
            Return MyBase.Channel.EndgetMenuProgramList(result)
        End Function
        
        ''' <summary>
        ''' Adapter for InvokeAsync. inValues is unused because the operation takes no arguments.
        ''' </summary>
        Private Function OnBegingetMenuProgramList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetMenuProgramList(callback, asyncState)
        End Function
        
        Private Function OnEndgetMenuProgramList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetMenuProgramList(result)
            ' One-element array, so Results(0) holds the reply Message.
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetMenuProgramListCompleted(ByVal state As Object)
            ' Without a subscriber the completion, including any error, is silently discarded.
            If (Not (Me.getMenuProgramListCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent getMenuProgramListCompleted(Me, New getMenuProgramListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getMenuProgramListAsync()
            Me.getMenuProgramListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy caching and InvokeAsync flow as getMenuListAsync, wired to the
        ''' getMenuProgramList members.
        ''' </summary>
        Public Overloads Sub getMenuProgramListAsync(ByVal userState As Object)
            If (Me.onBegingetMenuProgramListDelegate Is Nothing) Then
                Me.onBegingetMenuProgramListDelegate = AddressOf Me.OnBegingetMenuProgramList
            End If
            If (Me.onEndgetMenuProgramListDelegate Is Nothing) Then
                Me.onEndgetMenuProgramListDelegate = AddressOf Me.OnEndgetMenuProgramList
            End If
            If (Me.ongetMenuProgramListCompletedDelegate Is Nothing) Then
                Me.ongetMenuProgramListCompletedDelegate = AddressOf Me.OngetMenuProgramListCompleted
            End If
            ' The user state is returned unchanged in
            ' getMenuProgramListCompletedEventArgs.UserState.
            MyBase.InvokeAsync(Me.onBegingetMenuProgramListDelegate, Nothing, Me.onEndgetMenuProgramListDelegate, Me.ongetMenuProgramListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for the program list. The reply Message can be consumed only once.
        ''' </summary>
        Public Function getProgramList() As System.ServiceModel.Channels.Message Implements SAM01100StreamingServiceRef.ISAM01100StreamingService.getProgramList
            Return MyBase.Channel.getProgramList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetProgramList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01100StreamingServiceRef.ISAM01100StreamingService.BegingetProgramList
            ' The caller must pair this with EndgetProgramList; service faults are thrown from
            ' that End call.
            Return MyBase.Channel.BegingetProgramList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetProgramList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM01100StreamingServiceRef.ISAM01100StreamingService.EndgetProgramList
            Return MyBase.Channel.EndgetProgramList(result)
        End Function
        
        Private Function OnBegingetProgramList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetProgramList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Exceptions from EndgetProgramList reach InvokeAsync and end up in the Error property of
        ''' the completed args.
        ''' </summary>
        Private Function OnEndgetProgramList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetProgramList(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetProgramListCompleted(ByVal state As Object)
            ' The result is only delivered when at least one handler is attached to
            ' getProgramListCompleted.
            If (Not (Me.getProgramListCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent getProgramListCompleted(Me, New getProgramListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getProgramListAsync()
            Me.getProgramListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy caching as the other Async methods; each delegate field is filled
        ''' at most once per client instance.
        ''' </summary>
        Public Overloads Sub getProgramListAsync(ByVal userState As Object)
            If (Me.onBegingetProgramListDelegate Is Nothing) Then
                Me.onBegingetProgramListDelegate = AddressOf Me.OnBegingetProgramList
            End If
            If (Me.onEndgetProgramListDelegate Is Nothing) Then
                Me.onEndgetProgramListDelegate = AddressOf Me.OnEndgetProgramList
            End If
            If (Me.ongetProgramListCompletedDelegate Is Nothing) Then
                Me.ongetProgramListCompletedDelegate = AddressOf Me.OngetProgramListCompleted
            End If
            ' Nothing is passed for the inputs since no parameters are sent.
            MyBase.InvokeAsync(Me.onBegingetProgramListDelegate, Nothing, Me.onEndgetProgramListDelegate, Me.ongetProgramListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for the program buttons. It returns the raw streamed Message, readable
        ''' once.
        ''' </summary>
        Public Function getProgramButton() As System.ServiceModel.Channels.Message Implements SAM01100StreamingServiceRef.ISAM01100StreamingService.getProgramButton
            Return MyBase.Channel.getProgramButton
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetProgramButton(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01100StreamingServiceRef.ISAM01100StreamingService.BegingetProgramButton
            ' The caller must pair this with EndgetProgramButton on the same IAsyncResult.
            Return MyBase.Channel.BegingetProgramButton(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetProgramButton(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM01100StreamingServiceRef.ISAM01100StreamingService.EndgetProgramButton
            Return MyBase.Channel.EndgetProgramButton(result)
        End Function
        
        ''' <summary>
        ''' The InvokeAsync start adapter. inValues is ignored.
        ''' </summary>
        Private Function OnBegingetProgramButton(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetProgramButton(callback, asyncState)
        End Function
        
        Private Function OnEndgetProgramButton(ByVal result As System.IAsyncResult) As Object()
            ' A failure here becomes the Error of getProgramButtonCompletedEventArgs instead of an
            ' exception on the caller's thread.
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetProgramButton(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetProgramButtonCompleted(ByVal state As Object)
            ' Skips raising the event when nothing is subscribed, so the reply is never read.
            If (Not (Me.getProgramButtonCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent getProgramButtonCompleted(Me, New getProgramButtonCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getProgramButtonAsync()
            Me.getProgramButtonAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds or reuses the three getProgramButton delegates, then starts the call through
        ''' InvokeAsync.
        ''' </summary>
        Public Overloads Sub getProgramButtonAsync(ByVal userState As Object)
            If (Me.onBegingetProgramButtonDelegate Is Nothing) Then
                Me.onBegingetProgramButtonDelegate = AddressOf Me.OnBegingetProgramButton
            End If
            If (Me.onEndgetProgramButtonDelegate Is Nothing) Then
                Me.onEndgetProgramButtonDelegate = AddressOf Me.OnEndgetProgramButton
            End If
            If (Me.ongetProgramButtonCompletedDelegate Is Nothing) Then
                Me.ongetProgramButtonCompletedDelegate = AddressOf Me.OngetProgramButtonCompleted
            End If
            ' The user state passed here comes back unchanged as UserState in
            ' getProgramButtonCompleted.
            MyBase.InvokeAsync(Me.onBegingetProgramButtonDelegate, Nothing, Me.onEndgetProgramButtonDelegate, Me.ongetProgramButtonCompletedDelegate, userState)
        End Sub
        
    End Class
    
End Namespace
