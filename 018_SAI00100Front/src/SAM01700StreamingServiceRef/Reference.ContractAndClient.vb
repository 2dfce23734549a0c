' Declares a WCF contract in which GetHistory, GetCmbProgram and GetCmbUser take no parameters and
' return a raw Message, and Dummy takes a List(Of CmbDTO) and returns nothing. It also declares a
' ClientBase client that exposes each operation three ways. Synchronous calls go straight to the
' channel, and Begin/End pairs wrap the channel's IAsyncResult pattern. Each XxxAsync method hands
' its OnBeginXxx and OnEndXxx delegates to ClientBase.InvokeAsync, which posts the outcome to
' OnXxxCompleted, and that method raises the XxxCompleted event. The client's only own state is
' one lazily built delegate triple per operation, reused on every later asynchronous call.
Option Strict On
Option Explicit On


Namespace SAM01700StreamingServiceRef
    
    ''' <summary>
    ''' ConfigurationName must match the contract attribute of a client endpoint in configuration
    ''' for the constructors that read configuration to find it.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM01700StreamingServiceRef.ISAI00100StreamingService"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Interface ISAI00100StreamingService
        
        ''' <summary>
        ''' Returning System.ServiceModel.Channels.Message means no typed deserialisation happens
        ''' here. The caller reads the body itself, and a Message can be read only once. Action and
        ''' ReplyAction are the bare name, not a namespace-qualified one, so both sides must use
        ''' exactly this string.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAI00100StreamingService/GetHistoryR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="GetHistory", ReplyAction:="GetHistory")>  _
        Function GetHistory() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Reusing GetHistory's Action and ReplyAction with AsyncPattern makes this pair the
        ''' asynchronous form of the same operation rather than a new one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetHistory", ReplyAction:="GetHistory")>  _
        Function BeginGetHistory(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Needs the IAsyncResult returned by BeginGetHistory. It returns the reply Message or
        ''' rethrows the failure, including an R_ServiceExceptions fault.
        ''' </summary>
        Function EndGetHistory(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Same shape as GetHistory: no parameters, a raw Message reply read once by the caller,
        ''' and bare-name actions.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAI00100StreamingService/GetCmbProgramR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="GetCmbProgram", ReplyAction:="GetCmbProgram")>  _
        Function GetCmbProgram() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetCmbProgram", ReplyAction:="GetCmbProgram")>  _
        Function BeginGetCmbProgram(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetCmbProgram(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Same shape as GetHistory and GetCmbProgram, with a fault typed as R_ServiceExceptions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetCmbUser", ReplyAction:="GetCmbUser"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAI00100StreamingService/GetCmbUserR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetCmbUser() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetCmbUser", ReplyAction:="GetCmbUser")>  _
        Function BeginGetCmbUser(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetCmbUser(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' The only operation with a parameter and the only one that names CmbDTO. Unlike the three
        ''' Message operations, it uses namespace-qualified actions, and its reply carries no value.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAI00100StreamingService/DummyR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAI00100StreamingService/Dummy", ReplyAction:="http://tempuri.org/ISAI00100StreamingService/DummyResponse")>  _
        Sub Dummy(ByVal poPar1 As System.Collections.Generic.List(Of CmbDTO))
        
        ''' <summary>
        ''' poPar1 precedes the callback and state arguments, in the same position as in the
        ''' synchronous Dummy.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAI00100StreamingService/Dummy", ReplyAction:="http://tempuri.org/ISAI00100StreamingService/DummyResponse")>  _
        Function BeginDummy(ByVal poPar1 As System.Collections.Generic.List(Of CmbDTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Sub EndDummy(ByVal result As System.IAsyncResult)
    End Interface
    
    ''' <summary>
    ''' Every public operation passes straight to MyBase.Channel, which ClientBase creates on first
    ''' use. DebuggerStepThrough makes the debugger step over these members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SAI00100StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAI00100Front.SAM01700StreamingServiceRef.ISAI00100StreamingService)
        Implements SAI00100Front.SAM01700StreamingServiceRef.ISAI00100StreamingService
        
        ''' <summary>
        ''' The delegate fields start as Nothing. Each triple is filled on the first call to its
        ''' XxxAsync method and then reused, so a delegate is built at most once per operation for
        ''' this client.
        ''' </summary>
        Private onBeginGetHistoryDelegate As BeginOperationDelegate
        
        Private onEndGetHistoryDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' This is the completion callback that InvokeAsync posts back through the synchronization
        ''' context captured when GetHistoryAsync was called.
        ''' </summary>
        Private onGetHistoryCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This triple serves GetCmbProgramAsync in the same way as the GetHistory triple.
        ''' </summary>
        Private onBeginGetCmbProgramDelegate As BeginOperationDelegate
        
        Private onEndGetCmbProgramDelegate As EndOperationDelegate
        
        Private onGetCmbProgramCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This triple serves GetCmbUserAsync.
        ''' </summary>
        Private onBeginGetCmbUserDelegate As BeginOperationDelegate
        
        Private onEndGetCmbUserDelegate As EndOperationDelegate
        
        Private onGetCmbUserCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This triple serves DummyAsync. Unlike the others, its begin delegate reads an argument
        ''' from inValues.
        ''' </summary>
        Private onBeginDummyDelegate As BeginOperationDelegate
        
        Private onEndDummyDelegate As EndOperationDelegate
        
        Private onDummyCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the single configured endpoint whose contract matches the ConfigurationName above.
        ''' Construction fails if there is none, or more than one without a name to choose.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects the configured endpoint by its name attribute.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes the binding and behaviours from the named endpoint but sends to remoteAddress
        ''' instead of the configured address.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file at all. The caller supplies both the binding and the
        ''' address.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Handlers receive the Results array built by OnEndGetHistory, whose single element is the
        ''' reply Message. A failed call is reported through the args' Error instead.
        ''' </summary>
        Public Event GetHistoryCompleted As System.EventHandler(Of GetHistoryCompletedEventArgs)
        
        Public Event GetCmbProgramCompleted As System.EventHandler(Of GetCmbProgramCompletedEventArgs)
        
        Public Event GetCmbUserCompleted As System.EventHandler(Of GetCmbUserCompletedEventArgs)
        
        ''' <summary>
        ''' Dummy has no reply value, so its completion uses plain AsyncCompletedEventArgs, which
        ''' carry only the error, the cancellation flag and the user state.
        ''' </summary>
        Public Event DummyCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks until the reply arrives. A service fault surfaces as an exception from this call.
        ''' </summary>
        Public Function GetHistory() As System.ServiceModel.Channels.Message Implements SAI00100Front.SAM01700StreamingServiceRef.ISAI00100StreamingService.GetHistory
            Return MyBase.Channel.GetHistory
        End Function
        
        ''' <summary>
        ''' EditorBrowsable Advanced hides this from normal IntelliSense lists. Pass the returned
        ''' IAsyncResult to EndGetHistory.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetHistory(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAI00100Front.SAM01700StreamingServiceRef.ISAI00100StreamingService.BeginGetHistory
            Return MyBase.Channel.BeginGetHistory(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetHistory(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAI00100Front.SAM01700StreamingServiceRef.ISAI00100StreamingService.EndGetHistory
            Return MyBase.Channel.EndGetHistory(result)
        End Function
        
        ''' <summary>
        ''' inValues is ignored because GetHistory has no arguments. The callback comes from
        ''' InvokeAsync, which uses it to reach OnEndGetHistory later.
        ''' </summary>
        Private Function OnBeginGetHistory(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetHistory(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single return value in a one-element array. InvokeAsync keeps that array as
        ''' the Results passed on to OnGetHistoryCompleted.
        ''' </summary>
        Private Function OnEndGetHistory(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetHistory(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' GetHistoryCompletedEvent is the hidden backing field that VB creates for the event, and
        ''' it is Nothing when no handler is attached. In that case the result, and any error, are
        ''' dropped silently.
        ''' </summary>
        Private Sub OnGetHistoryCompleted(ByVal state As Object)
            If (Not (Me.GetHistoryCompletedEvent) Is Nothing) Then
                ' state is the InvokeAsyncCompletedEventArgs that ClientBase built from either
                ' OnEndGetHistory's array or the exception it threw.
                Dim e As System.ServiceModel.ClientBase(Of SAI00100Front.SAM01700StreamingServiceRef.ISAI00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAI00100Front.SAM01700StreamingServiceRef.ISAI00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetHistoryCompleted(Me, New GetHistoryCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as user state, so handlers cannot tell overlapping calls apart by
        ''' UserState.
        ''' </summary>
        Public Sub GetHistoryAsync()
            Me.GetHistoryAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds the three delegates on the first call only, then starts the call. inValues is
        ''' Nothing because there are no parameters, and userState travels unchanged to the
        ''' completed event's UserState.
        ''' </summary>
        Public Sub GetHistoryAsync(ByVal userState As Object)
            If (Me.onBeginGetHistoryDelegate Is Nothing) Then
                Me.onBeginGetHistoryDelegate = AddressOf Me.OnBeginGetHistory
            End If
            If (Me.onEndGetHistoryDelegate Is Nothing) Then
                Me.onEndGetHistoryDelegate = AddressOf Me.OnEndGetHistory
            End If
            If (Me.onGetHistoryCompletedDelegate Is Nothing) Then
                Me.onGetHistoryCompletedDelegate = AddressOf Me.OnGetHistoryCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetHistoryDelegate, Nothing, Me.onEndGetHistoryDelegate, Me.onGetHistoryCompletedDelegate, userState)
        End Sub
        
        Public Function GetCmbProgram() As System.ServiceModel.Channels.Message Implements SAI00100Front.SAM01700StreamingServiceRef.ISAI00100StreamingService.GetCmbProgram
            Return MyBase.Channel.GetCmbProgram
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCmbProgram(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAI00100Front.SAM01700StreamingServiceRef.ISAI00100StreamingService.BeginGetCmbProgram
            Return MyBase.Channel.BeginGetCmbProgram(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCmbProgram(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAI00100Front.SAM01700StreamingServiceRef.ISAI00100StreamingService.EndGetCmbProgram
            Return MyBase.Channel.EndGetCmbProgram(result)
        End Function
        
        ''' <summary>
        ''' Ignores inValues, like OnBeginGetHistory, since GetCmbProgram takes no arguments.
        ''' </summary>
        Private Function OnBeginGetCmbProgram(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetCmbProgram(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The one-element array becomes e.Results in OnGetCmbProgramCompleted.
        ''' </summary>
        Private Function OnEndGetCmbProgram(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetCmbProgram(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises the event only when a handler is attached. Otherwise the Message and any error
        ''' are discarded.
        ''' </summary>
        Private Sub OnGetCmbProgramCompleted(ByVal state As Object)
            If (Not (Me.GetCmbProgramCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAI00100Front.SAM01700StreamingServiceRef.ISAI00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAI00100Front.SAM01700StreamingServiceRef.ISAI00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCmbProgramCompleted(Me, New GetCmbProgramCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub GetCmbProgramAsync()
            Me.GetCmbProgramAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy delegate setup and argument-free InvokeAsync call as
        ''' GetHistoryAsync.
        ''' </summary>
        Public Sub GetCmbProgramAsync(ByVal userState As Object)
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
        
        Public Function GetCmbUser() As System.ServiceModel.Channels.Message Implements SAI00100Front.SAM01700StreamingServiceRef.ISAI00100StreamingService.GetCmbUser
            Return MyBase.Channel.GetCmbUser
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCmbUser(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAI00100Front.SAM01700StreamingServiceRef.ISAI00100StreamingService.BeginGetCmbUser
            Return MyBase.Channel.BeginGetCmbUser(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCmbUser(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAI00100Front.SAM01700StreamingServiceRef.ISAI00100StreamingService.EndGetCmbUser
            Return MyBase.Channel.EndGetCmbUser(result)
        End Function
        
        ''' <summary>
        ''' Ignores inValues because GetCmbUser takes no arguments.
        ''' </summary>
        Private Function OnBeginGetCmbUser(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetCmbUser(callback, asyncState)
        End Function
        
        Private Function OnEndGetCmbUser(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetCmbUser(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises the event only when a handler is attached, passing Results, Error, Cancelled and
        ''' UserState through.
        ''' </summary>
        Private Sub OnGetCmbUserCompleted(ByVal state As Object)
            If (Not (Me.GetCmbUserCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAI00100Front.SAM01700StreamingServiceRef.ISAI00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAI00100Front.SAM01700StreamingServiceRef.ISAI00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCmbUserCompleted(Me, New GetCmbUserCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub GetCmbUserAsync()
            Me.GetCmbUserAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy setup as the other parameterless operations, with Nothing as
        ''' inValues.
        ''' </summary>
        Public Sub GetCmbUserAsync(ByVal userState As Object)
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
        ''' Sends the list in the request and returns once the service replies with no value.
        ''' </summary>
        Public Sub Dummy(ByVal poPar1 As System.Collections.Generic.List(Of CmbDTO)) Implements SAI00100Front.SAM01700StreamingServiceRef.ISAI00100StreamingService.Dummy
            MyBase.Channel.Dummy(poPar1)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDummy(ByVal poPar1 As System.Collections.Generic.List(Of CmbDTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAI00100Front.SAM01700StreamingServiceRef.ISAI00100StreamingService.BeginDummy
            Return MyBase.Channel.BeginDummy(poPar1, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndDummy(ByVal result As System.IAsyncResult) Implements SAI00100Front.SAM01700StreamingServiceRef.ISAI00100StreamingService.EndDummy
            MyBase.Channel.EndDummy(result)
        End Sub
        
        ''' <summary>
        ''' Reads the argument from slot 0 of the array that DummyAsync built. The packing in
        ''' DummyAsync and this unpacking must stay in the same order.
        ''' </summary>
        Private Function OnBeginDummy(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poPar1 As System.Collections.Generic.List(Of CmbDTO) = CType(inValues(0),System.Collections.Generic.List(Of CmbDTO))
            Return Me.BeginDummy(poPar1, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing because there is no result. EndDummy still runs so that a failure is
        ''' rethrown and reported as the event's Error.
        ''' </summary>
        Private Function OnEndDummy(ByVal result As System.IAsyncResult) As Object()
            Me.EndDummy(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Uses the three-argument AsyncCompletedEventArgs because OnEndDummy produced no results
        ''' to pass.
        ''' </summary>
        Private Sub OnDummyCompleted(ByVal state As Object)
            If (Not (Me.DummyCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAI00100Front.SAM01700StreamingServiceRef.ISAI00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAI00100Front.SAM01700StreamingServiceRef.ISAI00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent DummyCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub DummyAsync(ByVal poPar1 As System.Collections.Generic.List(Of CmbDTO))
            Me.DummyAsync(poPar1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Wraps poPar1 in a one-element array, the only inValues any call in this client passes to
        ''' InvokeAsync. The array reaches OnBeginDummy as inValues.
        ''' </summary>
        Public Sub DummyAsync(ByVal poPar1 As System.Collections.Generic.List(Of CmbDTO), ByVal userState As Object)
            If (Me.onBeginDummyDelegate Is Nothing) Then
                Me.onBeginDummyDelegate = AddressOf Me.OnBeginDummy
            End If
            If (Me.onEndDummyDelegate Is Nothing) Then
                Me.onEndDummyDelegate = AddressOf Me.OnEndDummy
            End If
            If (Me.onDummyCompletedDelegate Is Nothing) Then
                Me.onDummyCompletedDelegate = AddressOf Me.OnDummyCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginDummyDelegate, New Object() {poPar1}, Me.onEndDummyDelegate, Me.onDummyCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
