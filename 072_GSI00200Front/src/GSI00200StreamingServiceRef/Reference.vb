' Client proxy and completion-argument types for a streaming service whose three parameterless
' operations, getListCombo, getGridList and getGridByReference, each return a raw WCF Message
' rather than a typed object. Every operation is offered three ways: a blocking call, a Begin/End
' pair that forwards straight to the channel, and an event-based Async method. The Async path
' passes three lazily created delegates to ClientBase.InvokeAsync. That starts the call through
' OnBegin and collects the reply through OnEnd as a one-element array. It then posts OnCompleted
' back to the caller's synchronization context, where the array is wrapped in typed event args and
' the matching Completed event is raised.
Option Strict On
Option Explicit On


Namespace GSI00200StreamingServiceRef

    ''' <summary>
    ''' Event arguments for getGridListCompleted; they keep the raw result array handed over by the
    ''' client and expose its first element only through Result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class getGridListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds what OnEndgetGridList returned, a one-element array whose sole entry is the reply
        ''' Message.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Error, cancellation and user state go to the base AsyncCompletedEventArgs, which Result
        ''' relies on to decide whether to throw.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws before any result is read: a TargetInvocationException wrapping Error
                ' when the call failed, or an InvalidOperationException when it was cancelled, so
                ' index 0 is only read for a completed call.
                Me.RaiseExceptionIfNecessary()
                ' The Message is the unparsed reply body; a WCF Message can be read only once, so
                ' the handler that reads it should not hand the same instance to a second reader.
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape as getGridListCompletedEventArgs, filled from OnEndgetGridByReference and raised
    ''' by getGridByReferenceCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class getGridByReferenceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Proxy over the channel created by ClientBase; each Async method passes its userState through
    ''' to the matching Completed event, so handlers can tell apart the completions of calls started
    ''' on one instance.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GSI00200StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of GSI00200Front.GSI00200StreamingServiceRef.IGSI00200StreamingService)
        Implements GSI00200Front.GSI00200StreamingServiceRef.IGSI00200StreamingService
        
        ''' <summary>
        ''' Without arguments the base class reads the endpoint for this contract from the
        ''' application configuration.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' remoteAddress overrides the address of the named configuration endpoint while keeping
        ''' its binding and behaviors.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely from code, with no configuration entry needed.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' The begin, end and completion delegates for each operation start as Nothing and are
        ''' created on the first Async call, then reused by later ones.
        ''' </summary>
        Private onBegingetListComboDelegate As BeginOperationDelegate
        
        Private onEndgetListComboDelegate As EndOperationDelegate
        
        Private ongetListComboCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetGridListDelegate As BeginOperationDelegate
        
        Private onEndgetGridListDelegate As EndOperationDelegate
        
        Private ongetGridListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetGridByReferenceDelegate As BeginOperationDelegate
        
        Private onEndgetGridByReferenceDelegate As EndOperationDelegate
        
        Private ongetGridByReferenceCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Raised through the synchronization context that was current when getListComboAsync was
        ''' called, once per call, and only if a handler is attached when the call completes.
        ''' </summary>
        Public Event getListComboCompleted As System.EventHandler(Of getListComboCompletedEventArgs)
        
        Public Event getGridListCompleted As System.EventHandler(Of getGridListCompletedEventArgs)
        
        Public Event getGridByReferenceCompleted As System.EventHandler(Of getGridByReferenceCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks until the service replies; a service fault or transport error surfaces here as an
        ''' exception.
        ''' </summary>
        Public Function getListCombo() As System.ServiceModel.Channels.Message Implements GSI00200Front.GSI00200StreamingServiceRef.IGSI00200StreamingService.getListCombo
            Return MyBase.Channel.getListCombo
        End Function
        
        ''' <summary>
        ''' Starts the call without blocking; callback runs when the reply is ready and must pass
        ''' the IAsyncResult to EndgetListCombo.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetListCombo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSI00200Front.GSI00200StreamingServiceRef.IGSI00200StreamingService.BegingetListCombo
            Return MyBase.Channel.BegingetListCombo(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetListCombo(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSI00200Front.GSI00200StreamingServiceRef.IGSI00200StreamingService.EndgetListCombo
            Return MyBase.Channel.EndgetListCombo(result)
        End Function
        
        ''' <summary>
        ''' inValues is ignored because the operation takes no parameters, which is why
        ''' getListComboAsync passes Nothing for it.
        ''' </summary>
        Private Function OnBegingetListCombo(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetListCombo(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the reply into the array shape InvokeAsync expects; if EndgetListCombo throws,
        ''' InvokeAsync records the exception as the completion's Error instead of letting it
        ''' escape.
        ''' </summary>
        Private Function OnEndgetListCombo(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetListCombo(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetListComboCompleted(ByVal state As Object)
            ' Checks the implicit backing field of the event; with no handler attached the
            ' completion, including any reply and error, is dropped without building event args.
            If (Not (Me.getListComboCompletedEvent) Is Nothing) Then
                ' state is the InvokeAsyncCompletedEventArgs that InvokeAsync hands to the
                ' completion callback, holding the array from OnEndgetListCombo plus error, cancel
                ' flag and user state.
                Dim e As System.ServiceModel.ClientBase(Of GSI00200Front.GSI00200StreamingServiceRef.IGSI00200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSI00200Front.GSI00200StreamingServiceRef.IGSI00200StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getListComboCompleted(Me, New getListComboCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the call with no user state, so handlers receive Nothing in UserState.
        ''' </summary>
        Public Overloads Sub getListComboAsync()
            Me.getListComboAsync(CType(Nothing,Object))
        End Sub
        
        Public Overloads Sub getListComboAsync(ByVal userState As Object)
            If (Me.onBegingetListComboDelegate Is Nothing) Then
                Me.onBegingetListComboDelegate = AddressOf Me.OnBegingetListCombo
            End If
            If (Me.onEndgetListComboDelegate Is Nothing) Then
                Me.onEndgetListComboDelegate = AddressOf Me.OnEndgetListCombo
            End If
            If (Me.ongetListComboCompletedDelegate Is Nothing) Then
                Me.ongetListComboCompletedDelegate = AddressOf Me.OngetListComboCompleted
            End If
            ' The second argument is the input array given to OnBegingetListCombo, Nothing here
            ' because the operation has no parameters.
            MyBase.InvokeAsync(Me.onBegingetListComboDelegate, Nothing, Me.onEndgetListComboDelegate, Me.ongetListComboCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Same blocking pattern as getListCombo, returning the grid reply Message.
        ''' </summary>
        Public Function getGridList() As System.ServiceModel.Channels.Message Implements GSI00200Front.GSI00200StreamingServiceRef.IGSI00200StreamingService.getGridList
            Return MyBase.Channel.getGridList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetGridList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSI00200Front.GSI00200StreamingServiceRef.IGSI00200StreamingService.BegingetGridList
            Return MyBase.Channel.BegingetGridList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetGridList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSI00200Front.GSI00200StreamingServiceRef.IGSI00200StreamingService.EndgetGridList
            Return MyBase.Channel.EndgetGridList(result)
        End Function
        
        ''' <summary>
        ''' Like OnBegingetListCombo, drops inValues since getGridList has no inputs.
        ''' </summary>
        Private Function OnBegingetGridList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetGridList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The single Message placed here becomes getGridListCompletedEventArgs.Result.
        ''' </summary>
        Private Function OnEndgetGridList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetGridList(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetGridListCompleted(ByVal state As Object)
            ' Skips building args when no handler listens for getGridListCompleted.
            If (Not (Me.getGridListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSI00200Front.GSI00200StreamingServiceRef.IGSI00200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSI00200Front.GSI00200StreamingServiceRef.IGSI00200StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getGridListCompleted(Me, New getGridListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getGridListAsync()
            Me.getGridListAsync(CType(Nothing,Object))
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy delegate setup as getListComboAsync; the completion reaches
        ''' handlers through getGridListCompleted.
        ''' </summary>
        Public Overloads Sub getGridListAsync(ByVal userState As Object)
            If (Me.onBegingetGridListDelegate Is Nothing) Then
                Me.onBegingetGridListDelegate = AddressOf Me.OnBegingetGridList
            End If
            If (Me.onEndgetGridListDelegate Is Nothing) Then
                Me.onEndgetGridListDelegate = AddressOf Me.OnEndgetGridList
            End If
            If (Me.ongetGridListCompletedDelegate Is Nothing) Then
                Me.ongetGridListCompletedDelegate = AddressOf Me.OngetGridListCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetGridListDelegate, Nothing, Me.onEndgetGridListDelegate, Me.ongetGridListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for the third operation; the Begin/End pair below follows the same
        ''' contract as the other two.
        ''' </summary>
        Public Function getGridByReference() As System.ServiceModel.Channels.Message Implements GSI00200Front.GSI00200StreamingServiceRef.IGSI00200StreamingService.getGridByReference
            Return MyBase.Channel.getGridByReference
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetGridByReference(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSI00200Front.GSI00200StreamingServiceRef.IGSI00200StreamingService.BegingetGridByReference
            Return MyBase.Channel.BegingetGridByReference(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetGridByReference(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSI00200Front.GSI00200StreamingServiceRef.IGSI00200StreamingService.EndgetGridByReference
            Return MyBase.Channel.EndgetGridByReference(result)
        End Function
        
        Private Function OnBegingetGridByReference(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetGridByReference(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Its one-element array is read back by getGridByReferenceCompletedEventArgs.Result at
        ''' index 0.
        ''' </summary>
        Private Function OnEndgetGridByReference(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetGridByReference(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetGridByReferenceCompleted(ByVal state As Object)
            ' Completions with no subscribed handler are discarded.
            If (Not (Me.getGridByReferenceCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSI00200Front.GSI00200StreamingServiceRef.IGSI00200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSI00200Front.GSI00200StreamingServiceRef.IGSI00200StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getGridByReferenceCompleted(Me, New getGridByReferenceCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getGridByReferenceAsync()
            Me.getGridByReferenceAsync(CType(Nothing,Object))
        End Sub
        
        ''' <summary>
        ''' Uses only this operation's own three delegate fields, created here on first use.
        ''' </summary>
        Public Overloads Sub getGridByReferenceAsync(ByVal userState As Object)
            If (Me.onBegingetGridByReferenceDelegate Is Nothing) Then
                Me.onBegingetGridByReferenceDelegate = AddressOf Me.OnBegingetGridByReference
            End If
            If (Me.onEndgetGridByReferenceDelegate Is Nothing) Then
                Me.onEndgetGridByReferenceDelegate = AddressOf Me.OnEndgetGridByReference
            End If
            If (Me.ongetGridByReferenceCompletedDelegate Is Nothing) Then
                Me.ongetGridByReferenceCompletedDelegate = AddressOf Me.OngetGridByReferenceCompleted
            End If
            ' userState travels unchanged to getGridByReferenceCompletedEventArgs.UserState,
            ' letting a handler match the completion to the call that started it.
            MyBase.InvokeAsync(Me.onBegingetGridByReferenceDelegate, Nothing, Me.onEndgetGridByReferenceDelegate, Me.ongetGridByReferenceCompletedDelegate, userState)
        End Sub
        
    End Class
    
End Namespace
