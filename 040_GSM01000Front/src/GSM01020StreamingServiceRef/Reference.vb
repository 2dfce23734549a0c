' Client proxy for a WCF service contract with four operations, getListAppUser,
' getReplacementList, getListUser and getDepartment, each taking no arguments and returning a raw
' Message. Each operation can be called three ways: a blocking call, a Begin/End pair, and an
' event-based XxxAsync method. The blocking call and the Begin/End pair forward straight to the
' channel. The event-based path runs from XxxAsync to ClientBase.InvokeAsync, which calls the
' private OnBegin adapter. When the reply arrives it calls the OnEnd adapter, which packs the
' Message into a one-element array, and then the OnCompleted handler, which raises the
' XxxCompleted event with a matching CompletedEventArgs. The only state the class keeps is its
' per-operation delegate fields, created on first use and reused afterwards.
Option Strict On
Option Explicit On

Imports System.ServiceModel
Imports System.ServiceModel.Channels

Namespace GSM01020StreamingServiceRef
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class getListAppUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outputs of the finished call as packed by OnEndgetListAppUser: a one-element array whose
        ''' element 0 is the reply Message.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Gives the error, cancel flag and caller token to the base class, which exposes them as
        ''' Error, Cancelled and UserState, and keeps the results array for Result.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<summary>
        '''Supports the .NET Framework infrastructure and is not intended to be used directly from your code.
        '''</summary>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Must run before the array is touched. If the call failed it throws, wrapping
                ' Error. If it was cancelled it throws as well, so a handler reading Result never
                ' sees half-filled data.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is the Message from EndgetListAppUser. A WCF Message body can be read
                ' only once, so a handler should read it in one place.
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class getReplacementListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the outputs of getReplacementList, packed by OnEndgetReplacementList as {Message}.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<summary>
        '''Supports the .NET Framework infrastructure and is not intended to be used directly from your code.
        '''</summary>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws the stored error, or throws on cancel, before Result reads the array.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class getListUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the outputs of getListUser, packed by OnEndgetListUser as {Message}.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<summary>
        '''Supports the .NET Framework infrastructure and is not intended to be used directly from your code.
        '''</summary>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' As for the other operations, a failed or cancelled call throws here instead of
                ' returning a Message.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class getDepartmentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the outputs of getDepartment, packed by OnEndgetDepartment as {Message}.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<summary>
        '''Supports the .NET Framework infrastructure and is not intended to be used directly from your code.
        '''</summary>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws the stored error, or throws on cancel, before the Message in element 0 is
                ' read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class GSM01020StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of GSM01000Front.GSM01020StreamingServiceRef.IGSM01020StreamingService)
        Implements GSM01000Front.GSM01020StreamingServiceRef.IGSM01020StreamingService
        
        ''' <summary>
        ''' Nothing until the first getListAppUserAsync call, which creates it. Later calls reuse
        ''' the same delegate instead of allocating a new one.
        ''' </summary>
        Private onBegingetListAppUserDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' Lazily created like the begin delegate. InvokeAsync calls it once the reply is ready to
        ''' turn the IAsyncResult into the results array.
        ''' </summary>
        Private onEndgetListAppUserDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' InvokeAsync posts this callback through the AsyncOperation it creates at call time. The
        ''' Completed event therefore runs on the synchronization context that was current when
        ''' getListAppUserAsync was called, such as a UI thread.
        ''' </summary>
        Private ongetListAppUserCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The three getReplacementList delegates follow the same create-once, reuse rule as the
        ''' getListAppUser ones.
        ''' </summary>
        Private onBegingetReplacementListDelegate As BeginOperationDelegate
        
        Private onEndgetReplacementListDelegate As EndOperationDelegate
        
        Private ongetReplacementListCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The three getListUser delegates are filled on the first getListUserAsync call.
        ''' </summary>
        Private onBegingetListUserDelegate As BeginOperationDelegate
        
        Private onEndgetListUserDelegate As EndOperationDelegate
        
        Private ongetListUserCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The three getDepartment delegates are filled on the first getDepartmentAsync call.
        ''' </summary>
        Private onBegingetDepartmentDelegate As BeginOperationDelegate
        
        Private onEndgetDepartmentDelegate As EndOperationDelegate
        
        Private ongetDepartmentCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Takes the binding and address from the application configuration entry for this
        ''' contract.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a named endpoint element from configuration, which is useful when several
        ''' endpoints are configured for the contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the named configuration but overrides its address with the given URI string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code, without reading configuration.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised only by OngetListAppUserCompleted, so only calls started through
        ''' getListAppUserAsync report here, never the blocking or Begin/End forms.
        ''' </summary>
        Public Event getListAppUserCompleted As System.EventHandler(Of getListAppUserCompletedEventArgs)
        
        Public Event getReplacementListCompleted As System.EventHandler(Of getReplacementListCompletedEventArgs)
        
        Public Event getListUserCompleted As System.EventHandler(Of getListUserCompletedEventArgs)
        
        Public Event getDepartmentCompleted As System.EventHandler(Of getDepartmentCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks the calling thread until the reply Message arrives or the channel throws.
        ''' MyBase.Channel creates the channel on first use.
        ''' </summary>
        Public Function getListAppUser() As System.ServiceModel.Channels.Message Implements GSM01000Front.GSM01020StreamingServiceRef.IGSM01020StreamingService.getListAppUser
            Return MyBase.Channel.getListAppUser
        End Function
        
        ''' <summary>
        ''' Starts the call without blocking. The IAsyncResult returned must later be passed to
        ''' EndgetListAppUser to get the Message or the call's exception.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetListAppUser(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM01000Front.GSM01020StreamingServiceRef.IGSM01020StreamingService.BegingetListAppUser
            Return MyBase.Channel.BegingetListAppUser(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a call started by BegingetListAppUser. Any fault from the service is thrown
        ''' here instead of in Begin.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetListAppUser(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM01000Front.GSM01020StreamingServiceRef.IGSM01020StreamingService.EndgetListAppUser
            Return MyBase.Channel.EndgetListAppUser(result)
        End Function
        
        ''' <summary>
        ''' Adapts BegingetListAppUser to the BeginOperationDelegate shape InvokeAsync expects.
        ''' inValues is ignored because the operation has no inputs, and getListAppUserAsync passes
        ''' Nothing for it.
        ''' </summary>
        Private Function OnBegingetListAppUser(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetListAppUser(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Converts the typed reply into the Object array that InvokeAsync stores and later hands
        ''' to the event args. Results(0) is therefore always the Message.
        ''' </summary>
        Private Function OnEndgetListAppUser(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetListAppUser(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Invoked by InvokeAsync after completion, with state being its
        ''' InvokeAsyncCompletedEventArgs. getListAppUserCompletedEvent is the event's hidden
        ''' backing field, so when no handler is attached nothing is built or raised.
        ''' </summary>
        Private Sub OngetListAppUserCompleted(ByVal state As Object)
            If (Not (Me.getListAppUserCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM01000Front.GSM01020StreamingServiceRef.IGSM01020StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM01000Front.GSM01020StreamingServiceRef.IGSM01020StreamingService).InvokeAsyncCompletedEventArgs)
                ' Copies Results, Error, Cancelled and UserState into the typed args. If the call
                ' failed, Error is set and reading Result on the args rethrows it.
                RaiseEvent getListAppUserCompleted(Me, New getListAppUserCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the call with no caller token. Handlers then see UserState as Nothing.
        ''' </summary>
        Public Sub getListAppUserAsync()
            Me.getListAppUserAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back unchanged as UserState in the event args, letting a handler tell
        ''' apart several calls running at once. For example, getListAppUserAsync("A") triggers
        ''' BegingetListAppUser, then on reply EndgetListAppUser returns {msg}, and the event fires
        ''' with Result=msg and UserState="A".
        ''' </summary>
        Public Sub getListAppUserAsync(ByVal userState As Object)
            If (Me.onBegingetListAppUserDelegate Is Nothing) Then
                Me.onBegingetListAppUserDelegate = AddressOf Me.OnBegingetListAppUser
            End If
            If (Me.onEndgetListAppUserDelegate Is Nothing) Then
                Me.onEndgetListAppUserDelegate = AddressOf Me.OnEndgetListAppUser
            End If
            If (Me.ongetListAppUserCompletedDelegate Is Nothing) Then
                Me.ongetListAppUserCompletedDelegate = AddressOf Me.OngetListAppUserCompleted
            End If
            ' Nothing is passed for the input values because the operation has no parameters. The
            ' call returns at once, and the outcome arrives only through getListAppUserCompleted.
            MyBase.InvokeAsync(Me.onBegingetListAppUserDelegate, Nothing, Me.onEndgetListAppUserDelegate, Me.ongetListAppUserCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking form of getReplacementList. It returns only after the reply Message arrives.
        ''' </summary>
        Public Function getReplacementList() As System.ServiceModel.Channels.Message Implements GSM01000Front.GSM01020StreamingServiceRef.IGSM01020StreamingService.getReplacementList
            Return MyBase.Channel.getReplacementList
        End Function
        
        ''' <summary>
        ''' Begin half of getReplacementList. Pair it with EndgetReplacementList using the same
        ''' IAsyncResult.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetReplacementList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM01000Front.GSM01020StreamingServiceRef.IGSM01020StreamingService.BegingetReplacementList
            Return MyBase.Channel.BegingetReplacementList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetReplacementList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM01000Front.GSM01020StreamingServiceRef.IGSM01020StreamingService.EndgetReplacementList
            Return MyBase.Channel.EndgetReplacementList(result)
        End Function
        
        ''' <summary>
        ''' Ignores inValues, since getReplacementList takes no inputs.
        ''' </summary>
        Private Function OnBegingetReplacementList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetReplacementList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the reply into element 0, where getReplacementListCompletedEventArgs.Result reads
        ''' it.
        ''' </summary>
        Private Function OnEndgetReplacementList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetReplacementList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises getReplacementListCompleted only if a handler is attached, passing on the error,
        ''' cancel flag and caller token from InvokeAsync.
        ''' </summary>
        Private Sub OngetReplacementListCompleted(ByVal state As Object)
            If (Not (Me.getReplacementListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM01000Front.GSM01020StreamingServiceRef.IGSM01020StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM01000Front.GSM01020StreamingServiceRef.IGSM01020StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getReplacementListCompleted(Me, New getReplacementListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub getReplacementListAsync()
            Me.getReplacementListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the three getReplacementList delegates on first call, then starts the call. The
        ''' result arrives only through getReplacementListCompleted.
        ''' </summary>
        Public Sub getReplacementListAsync(ByVal userState As Object)
            If (Me.onBegingetReplacementListDelegate Is Nothing) Then
                Me.onBegingetReplacementListDelegate = AddressOf Me.OnBegingetReplacementList
            End If
            If (Me.onEndgetReplacementListDelegate Is Nothing) Then
                Me.onEndgetReplacementListDelegate = AddressOf Me.OnEndgetReplacementList
            End If
            If (Me.ongetReplacementListCompletedDelegate Is Nothing) Then
                Me.ongetReplacementListCompletedDelegate = AddressOf Me.OngetReplacementListCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetReplacementListDelegate, Nothing, Me.onEndgetReplacementListDelegate, Me.ongetReplacementListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking form of getListUser. It forwards directly to the channel.
        ''' </summary>
        Public Function getListUser() As System.ServiceModel.Channels.Message Implements GSM01000Front.GSM01020StreamingServiceRef.IGSM01020StreamingService.getListUser
            Return MyBase.Channel.getListUser
        End Function
        
        ''' <summary>
        ''' Begin half of getListUser. EndgetListUser must receive the IAsyncResult returned here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetListUser(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM01000Front.GSM01020StreamingServiceRef.IGSM01020StreamingService.BegingetListUser
            Return MyBase.Channel.BegingetListUser(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetListUser(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM01000Front.GSM01020StreamingServiceRef.IGSM01020StreamingService.EndgetListUser
            Return MyBase.Channel.EndgetListUser(result)
        End Function
        
        ''' <summary>
        ''' Ignores inValues, since getListUser takes no inputs.
        ''' </summary>
        Private Function OnBegingetListUser(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetListUser(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the reply into element 0, where getListUserCompletedEventArgs.Result reads it.
        ''' </summary>
        Private Function OnEndgetListUser(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetListUser(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs on the context captured by getListUserAsync and skips all work when no handler is
        ''' attached.
        ''' </summary>
        Private Sub OngetListUserCompleted(ByVal state As Object)
            If (Not (Me.getListUserCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM01000Front.GSM01020StreamingServiceRef.IGSM01020StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM01000Front.GSM01020StreamingServiceRef.IGSM01020StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getListUserCompleted(Me, New getListUserCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub getListUserAsync()
            Me.getListUserAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the three getListUser delegates on first call. userState is returned as
        ''' UserState in the event args.
        ''' </summary>
        Public Sub getListUserAsync(ByVal userState As Object)
            If (Me.onBegingetListUserDelegate Is Nothing) Then
                Me.onBegingetListUserDelegate = AddressOf Me.OnBegingetListUser
            End If
            If (Me.onEndgetListUserDelegate Is Nothing) Then
                Me.onEndgetListUserDelegate = AddressOf Me.OnEndgetListUser
            End If
            If (Me.ongetListUserCompletedDelegate Is Nothing) Then
                Me.ongetListUserCompletedDelegate = AddressOf Me.OngetListUserCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetListUserDelegate, Nothing, Me.onEndgetListUserDelegate, Me.ongetListUserCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking form of getDepartment. It returns the reply Message, or throws whatever the
        ''' channel throws.
        ''' </summary>
        Public Function getDepartment() As System.ServiceModel.Channels.Message Implements GSM01000Front.GSM01020StreamingServiceRef.IGSM01020StreamingService.getDepartment
            Return MyBase.Channel.getDepartment
        End Function
        
        ''' <summary>
        ''' Begin half of getDepartment. Pair it with EndgetDepartment.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetDepartment(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM01000Front.GSM01020StreamingServiceRef.IGSM01020StreamingService.BegingetDepartment
            Return MyBase.Channel.BegingetDepartment(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetDepartment(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM01000Front.GSM01020StreamingServiceRef.IGSM01020StreamingService.EndgetDepartment
            Return MyBase.Channel.EndgetDepartment(result)
        End Function
        
        ''' <summary>
        ''' Ignores inValues, since getDepartment takes no inputs.
        ''' </summary>
        Private Function OnBegingetDepartment(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetDepartment(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the reply into element 0, where getDepartmentCompletedEventArgs.Result reads it.
        ''' </summary>
        Private Function OnEndgetDepartment(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetDepartment(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Converts the InvokeAsync outcome into getDepartmentCompletedEventArgs and raises the
        ''' event only if a handler is attached.
        ''' </summary>
        Private Sub OngetDepartmentCompleted(ByVal state As Object)
            If (Not (Me.getDepartmentCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM01000Front.GSM01020StreamingServiceRef.IGSM01020StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM01000Front.GSM01020StreamingServiceRef.IGSM01020StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getDepartmentCompleted(Me, New getDepartmentCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub getDepartmentAsync()
            Me.getDepartmentAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the three getDepartment delegates on first call, then starts the call.
        ''' </summary>
        Public Sub getDepartmentAsync(ByVal userState As Object)
            If (Me.onBegingetDepartmentDelegate Is Nothing) Then
                Me.onBegingetDepartmentDelegate = AddressOf Me.OnBegingetDepartment
            End If
            If (Me.onEndgetDepartmentDelegate Is Nothing) Then
                Me.onEndgetDepartmentDelegate = AddressOf Me.OnEndgetDepartment
            End If
            If (Me.ongetDepartmentCompletedDelegate Is Nothing) Then
                Me.ongetDepartmentCompletedDelegate = AddressOf Me.OngetDepartmentCompleted
            End If
            ' Returns immediately. A failure does not throw here but appears as Error on the event
            ' args, and reading Result rethrows it.
            MyBase.InvokeAsync(Me.onBegingetDepartmentDelegate, Nothing, Me.onEndgetDepartmentDelegate, Me.ongetDepartmentCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
