' Client side of a streaming service with three parameterless operations (GetCmbModule,
' GetTransactionList, GetCmbProperty), each returning an untyped WCF Message whose body the caller
' reads itself. The interface declares each operation three ways: a blocking call and a Begin/End
' pair that share one Action. GSM01100StreamingServiceClient inherits ClientBase and forwards
' every contract method straight to its channel. For event-based use, each XxxAsync method hands
' cached begin, end and completion delegates to ClientBase.InvokeAsync. InvokeAsync then calls
' Begin, then End, then posts the completion callback, which raises the matching XxxCompleted
' event.
Option Strict On
Option Explicit On


Namespace GSM01100StreamingServiceRef
    
    ''' <summary>
    ''' ConfigurationName is the contract name an endpoint element in the application configuration
    ''' must carry for the parameterless or name-based constructors to find it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSM01100StreamingServiceRef.IGSM01100StreamingService")>  _
    Public Interface IGSM01100StreamingService
        
        ''' <summary>
        ''' Action and ReplyAction are the bare operation name, so the service must use exactly
        ''' these strings. A service fault of type R_ServiceExceptions arrives here as a
        ''' FaultException(Of R_ServiceExceptions), not a generic fault. Because the return type is
        ''' Message, no body deserialization happens on this side.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01100StreamingService/GetCmbModuleR_ServiceExceptionsFa"& _ 
            "ult", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="GetCmbModule", ReplyAction:="GetCmbModule")>  _
        Function GetCmbModule() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Sharing GetCmbModule's Action with AsyncPattern set makes this the asynchronous form of
        ''' the same operation rather than a second one. The matching End method carries no
        ''' attribute because WCF pairs it to this Begin by name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetCmbModule", ReplyAction:="GetCmbModule")>  _
        Function BeginGetCmbModule(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginGetCmbModule. This is where a reply is
        ''' read or a fault from the call is rethrown.
        ''' </summary>
        Function EndGetCmbModule(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Same shape as GetCmbModule: no parameters, raw Message reply, R_ServiceExceptions as the
        ''' declared fault type.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01100StreamingService/GetTransactionListR_ServiceEx"& _ 
            "ceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="GetTransactionList", ReplyAction:="GetTransactionList")>  _
        Function GetTransactionList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Asynchronous form of GetTransactionList, tied to it by the shared Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetTransactionList", ReplyAction:="GetTransactionList")>  _
        Function BeginGetTransactionList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Completes a BeginGetTransactionList call and surfaces its reply or fault.
        ''' </summary>
        Function EndGetTransactionList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Same shape as the other two operations, differing only in Action and fault action.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01100StreamingService/GetCmbPropertyR_ServiceExcep"& _ 
            "tionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="GetCmbProperty", ReplyAction:="GetCmbProperty")>  _
        Function GetCmbProperty() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Asynchronous form of GetCmbProperty, tied to it by the shared Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetCmbProperty", ReplyAction:="GetCmbProperty")>  _
        Function BeginGetCmbProperty(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Completes a BeginGetCmbProperty call and surfaces its reply or fault.
        ''' </summary>
        Function EndGetCmbProperty(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
    End Interface
    
    ''' <summary>
    ''' Implements the contract by delegating to ClientBase.Channel, so channel opening, the binding
    ''' and the endpoint all come from how the instance was constructed.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GSM01100StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of GSM01100Front.GSM01100StreamingServiceRef.IGSM01100StreamingService)
        Implements GSM01100Front.GSM01100StreamingServiceRef.IGSM01100StreamingService
        
        ''' <summary>
        ''' Built on the first GetCmbModuleAsync call and reused afterwards, so repeated calls do
        ''' not allocate new delegates; the same holds for the other eight delegate fields.
        ''' </summary>
        Private onBeginGetCmbModuleDelegate As BeginOperationDelegate
        
        Private onEndGetCmbModuleDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Passed to InvokeAsync as the completion callback, which InvokeAsync posts through the
        ''' synchronization context captured when the call started, so with a UI context the event
        ''' is raised on the UI thread.
        ''' </summary>
        Private onGetCmbModuleCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetTransactionListDelegate As BeginOperationDelegate
        
        Private onEndGetTransactionListDelegate As EndOperationDelegate
        
        Private onGetTransactionListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetCmbPropertyDelegate As BeginOperationDelegate
        
        Private onEndGetCmbPropertyDelegate As EndOperationDelegate
        
        Private onGetCmbPropertyCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the single endpoint in configuration whose contract matches the interface's
        ''' ConfigurationName.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks a named endpoint element, useful when configuration has more than one for this
        ''' contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes binding and behaviour from the named endpoint but overrides its address with the
        ''' given string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client without any configuration, entirely from the supplied binding and
        ''' address.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised only for calls started with GetCmbModuleAsync, never for the blocking or
        ''' Begin/End forms.
        ''' </summary>
        Public Event GetCmbModuleCompleted As System.EventHandler(Of GetCmbModuleCompletedEventArgs)
        
        Public Event GetTransactionListCompleted As System.EventHandler(Of GetTransactionListCompletedEventArgs)
        
        Public Event GetCmbPropertyCompleted As System.EventHandler(Of GetCmbPropertyCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks the calling thread until the reply Message arrives or a fault is thrown.
        ''' </summary>
        Public Function GetCmbModule() As System.ServiceModel.Channels.Message Implements GSM01100Front.GSM01100StreamingServiceRef.IGSM01100StreamingService.GetCmbModule
            Return MyBase.Channel.GetCmbModule
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCmbModule(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM01100Front.GSM01100StreamingServiceRef.IGSM01100StreamingService.BeginGetCmbModule
            Return MyBase.Channel.BeginGetCmbModule(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCmbModule(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM01100Front.GSM01100StreamingServiceRef.IGSM01100StreamingService.EndGetCmbModule
            Return MyBase.Channel.EndGetCmbModule(result)
        End Function
        
        ''' <summary>
        ''' inValues is ignored because the operation takes no arguments, and GetCmbModuleAsync
        ''' passes Nothing for it.
        ''' </summary>
        Private Function OnBeginGetCmbModule(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetCmbModule(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the reply in a one-element array because InvokeAsync expects an object array. The
        ''' completed args therefore hold the Message at Results(0).
        ''' </summary>
        Private Function OnEndGetCmbModule(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetCmbModule(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Checks the event's backing field first, so no event args are built when nobody is
        ''' subscribed. If End threw, InvokeAsync fills e.Error instead of e.Results, and that
        ''' passes through unchanged.
        ''' </summary>
        Private Sub OnGetCmbModuleCompleted(ByVal state As Object)
            If (Not (Me.GetCmbModuleCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM01100StreamingServiceRef.IGSM01100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM01100StreamingServiceRef.IGSM01100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCmbModuleCompleted(Me, New GetCmbModuleCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the call with no user state, so the completed event's UserState is Nothing.
        ''' </summary>
        Public Overloads Sub GetCmbModuleAsync()
            Me.GetCmbModuleAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Example: GetCmbModuleAsync("x") returns at once. Later, handlers of
        ''' GetCmbModuleCompleted receive args built from Results holding the Message and UserState
        ''' "x", which lets overlapping calls be told apart.
        ''' </summary>
        Public Overloads Sub GetCmbModuleAsync(ByVal userState As Object)
            If (Me.onBeginGetCmbModuleDelegate Is Nothing) Then
                Me.onBeginGetCmbModuleDelegate = AddressOf Me.OnBeginGetCmbModule
            End If
            If (Me.onEndGetCmbModuleDelegate Is Nothing) Then
                Me.onEndGetCmbModuleDelegate = AddressOf Me.OnEndGetCmbModule
            End If
            If (Me.onGetCmbModuleCompletedDelegate Is Nothing) Then
                Me.onGetCmbModuleCompletedDelegate = AddressOf Me.OnGetCmbModuleCompleted
            End If
            ' Nothing is the argument array, matching the parameterless operation.
            MyBase.InvokeAsync(Me.onBeginGetCmbModuleDelegate, Nothing, Me.onEndGetCmbModuleDelegate, Me.onGetCmbModuleCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call; a declared fault arrives as FaultException(Of R_ServiceExceptions).
        ''' </summary>
        Public Function GetTransactionList() As System.ServiceModel.Channels.Message Implements GSM01100Front.GSM01100StreamingServiceRef.IGSM01100StreamingService.GetTransactionList
            Return MyBase.Channel.GetTransactionList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetTransactionList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM01100Front.GSM01100StreamingServiceRef.IGSM01100StreamingService.BeginGetTransactionList
            Return MyBase.Channel.BeginGetTransactionList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetTransactionList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM01100Front.GSM01100StreamingServiceRef.IGSM01100StreamingService.EndGetTransactionList
            Return MyBase.Channel.EndGetTransactionList(result)
        End Function
        
        ''' <summary>
        ''' Ignores inValues since GetTransactionList has no parameters.
        ''' </summary>
        Private Function OnBeginGetTransactionList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetTransactionList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Puts the single reply Message at index 0 for the completed event's results.
        ''' </summary>
        Private Function OnEndGetTransactionList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetTransactionList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Skips building args when no handler is attached; an error from End flows through
        ''' e.Error.
        ''' </summary>
        Private Sub OnGetTransactionListCompleted(ByVal state As Object)
            If (Not (Me.GetTransactionListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM01100StreamingServiceRef.IGSM01100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM01100StreamingServiceRef.IGSM01100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetTransactionListCompleted(Me, New GetTransactionListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetTransactionListAsync()
            Me.GetTransactionListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate caching and InvokeAsync flow as GetCmbModuleAsync, with results
        ''' delivered through GetTransactionListCompleted.
        ''' </summary>
        Public Overloads Sub GetTransactionListAsync(ByVal userState As Object)
            If (Me.onBeginGetTransactionListDelegate Is Nothing) Then
                Me.onBeginGetTransactionListDelegate = AddressOf Me.OnBeginGetTransactionList
            End If
            If (Me.onEndGetTransactionListDelegate Is Nothing) Then
                Me.onEndGetTransactionListDelegate = AddressOf Me.OnEndGetTransactionList
            End If
            If (Me.onGetTransactionListCompletedDelegate Is Nothing) Then
                Me.onGetTransactionListCompletedDelegate = AddressOf Me.OnGetTransactionListCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetTransactionListDelegate, Nothing, Me.onEndGetTransactionListDelegate, Me.onGetTransactionListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call; a declared fault arrives as FaultException(Of R_ServiceExceptions).
        ''' </summary>
        Public Function GetCmbProperty() As System.ServiceModel.Channels.Message Implements GSM01100Front.GSM01100StreamingServiceRef.IGSM01100StreamingService.GetCmbProperty
            Return MyBase.Channel.GetCmbProperty
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCmbProperty(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM01100Front.GSM01100StreamingServiceRef.IGSM01100StreamingService.BeginGetCmbProperty
            Return MyBase.Channel.BeginGetCmbProperty(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCmbProperty(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM01100Front.GSM01100StreamingServiceRef.IGSM01100StreamingService.EndGetCmbProperty
            Return MyBase.Channel.EndGetCmbProperty(result)
        End Function
        
        ''' <summary>
        ''' Ignores inValues since GetCmbProperty has no parameters.
        ''' </summary>
        Private Function OnBeginGetCmbProperty(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetCmbProperty(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Puts the single reply Message at index 0 for the completed event's results.
        ''' </summary>
        Private Function OnEndGetCmbProperty(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetCmbProperty(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Skips building args when no handler is attached; an error from End flows through
        ''' e.Error.
        ''' </summary>
        Private Sub OnGetCmbPropertyCompleted(ByVal state As Object)
            If (Not (Me.GetCmbPropertyCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM01100StreamingServiceRef.IGSM01100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM01100StreamingServiceRef.IGSM01100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCmbPropertyCompleted(Me, New GetCmbPropertyCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetCmbPropertyAsync()
            Me.GetCmbPropertyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate caching and InvokeAsync flow as the other two Async methods, with
        ''' results delivered through GetCmbPropertyCompleted.
        ''' </summary>
        Public Overloads Sub GetCmbPropertyAsync(ByVal userState As Object)
            If (Me.onBeginGetCmbPropertyDelegate Is Nothing) Then
                Me.onBeginGetCmbPropertyDelegate = AddressOf Me.OnBeginGetCmbProperty
            End If
            If (Me.onEndGetCmbPropertyDelegate Is Nothing) Then
                Me.onEndGetCmbPropertyDelegate = AddressOf Me.OnEndGetCmbProperty
            End If
            If (Me.onGetCmbPropertyCompletedDelegate Is Nothing) Then
                Me.onGetCmbPropertyCompletedDelegate = AddressOf Me.OnGetCmbPropertyCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetCmbPropertyDelegate, Nothing, Me.onEndGetCmbPropertyDelegate, Me.onGetCmbPropertyCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
