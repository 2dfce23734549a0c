' A client proxy for a streaming service with two operations. GetHistory takes no arguments and
' returns a raw Message. Dummy sends a list of SAM01700DTO and returns nothing. The interface
' declares each operation in a blocking form and as a Begin/End pair. The client class forwards
' those calls straight to the channel that ClientBase supplies. Its event-based Async methods pass
' cached delegates to ClientBase.InvokeAsync, which calls Begin, then End, then a completion
' callback that raises the matching Completed event.
Option Strict On
Option Explicit On


Namespace SAM01700StreamingServiceRef
    
    ''' <summary>
    ''' ConfigurationName is the contract name that endpoint entries in the application
    ''' configuration must use for the parameterless and name-based constructors to find them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM01700StreamingServiceRef.ISAM01700StreamingService")>  _
    Public Interface ISAM01700StreamingService
        
        ''' <summary>
        ''' The reply is an untyped Message, so the caller must read its body itself. Service faults
        ''' arrive as R_ServiceExceptions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetHistory", ReplyAction:="GetHistory"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01700StreamingService/GetHistoryR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetHistory() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' The Begin/End pair shares the Action of the blocking GetHistory, so WCF treats it as an
        ''' asynchronous form of that same operation rather than a separate one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetHistory", ReplyAction:="GetHistory")>  _
        Function BeginGetHistory(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' The result passed in must be the IAsyncResult returned by BeginGetHistory. Any fault or
        ''' transport error is thrown here.
        ''' </summary>
        Function EndGetHistory(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01700StreamingService/Dummy", ReplyAction:="http://tempuri.org/ISAM01700StreamingService/DummyResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01700StreamingService/DummyR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Dummy(ByVal poPar As System.Collections.Generic.List(Of SAM01700DTO))
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01700StreamingService/Dummy", ReplyAction:="http://tempuri.org/ISAM01700StreamingService/DummyResponse")>  _
        Function BeginDummy(ByVal poPar As System.Collections.Generic.List(Of SAM01700DTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        '''<remarks/>
        Sub EndDummy(ByVal result As System.IAsyncResult)
    End Interface
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SAM01700StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM01700Front.SAM01700StreamingServiceRef.ISAM01700StreamingService)
        Implements SAM01700Front.SAM01700StreamingServiceRef.ISAM01700StreamingService
        
        ''' <summary>
        ''' The three GetHistory delegates start as Nothing and are created on the first
        ''' GetHistoryAsync call. Later calls on the same client reuse them.
        ''' </summary>
        Private onBeginGetHistoryDelegate As BeginOperationDelegate
        
        Private onEndGetHistoryDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' InvokeAsync posts this callback through the asynchronous operation it creates, so the
        ''' Completed event is raised in the caller's synchronization context.
        ''' </summary>
        Private onGetHistoryCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginDummyDelegate As BeginOperationDelegate
        
        Private onEndDummyDelegate As EndOperationDelegate
        
        Private onDummyCompletedDelegate As System.Threading.SendOrPostCallback
        
        '''<remarks/>
        Public Sub New()
            ' Relies on the configuration holding a single endpoint for this contract.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            ' The string address replaces the address in the named endpoint configuration while
            ' keeping its binding and behaviours.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' Builds the client from code alone, without reading any endpoint configuration.
            MyBase.New(binding, remoteAddress)
        End Sub
        
        '''<remarks/>
        Public Event GetHistoryCompleted As System.EventHandler(Of GetHistoryCompletedEventArgs)
        
        '''<remarks/>
        Public Event DummyCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        '''<remarks/>
        Public Function GetHistory() As System.ServiceModel.Channels.Message Implements SAM01700Front.SAM01700StreamingServiceRef.ISAM01700StreamingService.GetHistory
            ' Blocks until the reply Message arrives or a fault is thrown.
            Return MyBase.Channel.GetHistory
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetHistory(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01700Front.SAM01700StreamingServiceRef.ISAM01700StreamingService.BeginGetHistory
            Return MyBase.Channel.BeginGetHistory(callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetHistory(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM01700Front.SAM01700StreamingServiceRef.ISAM01700StreamingService.EndGetHistory
            Return MyBase.Channel.EndGetHistory(result)
        End Function
        
        ''' <summary>
        ''' inValues is ignored because GetHistory has no parameters, and GetHistoryAsync passes
        ''' Nothing for it.
        ''' </summary>
        Private Function OnBeginGetHistory(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetHistory(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single Message in a one-element array. GetHistoryCompletedEventArgs receives
        ''' this array as e.Results, so the Message sits at index 0.
        ''' </summary>
        Private Function OnEndGetHistory(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetHistory(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetHistoryCompleted(ByVal state As Object)
            ' If nobody has subscribed to GetHistoryCompleted, the completion is dropped and the
            ' returned Message is never handed to anyone.
            If (Not (Me.GetHistoryCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync supplies its InvokeAsyncCompletedEventArgs as
                ' the state object. Results, Error and Cancelled are copied into the public event
                ' arguments.
                Dim e As System.ServiceModel.ClientBase(Of ISAM01700StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ISAM01700StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetHistoryCompleted(Me, New GetHistoryCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetHistoryAsync()
            ' Passes Nothing as the user state, so handlers see Nothing in UserState.
            Me.GetHistoryAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetHistoryAsync(ByVal userState As Object)
            If (Me.onBeginGetHistoryDelegate Is Nothing) Then
                Me.onBeginGetHistoryDelegate = AddressOf Me.OnBeginGetHistory
            End If
            If (Me.onEndGetHistoryDelegate Is Nothing) Then
                Me.onEndGetHistoryDelegate = AddressOf Me.OnEndGetHistory
            End If
            If (Me.onGetHistoryCompletedDelegate Is Nothing) Then
                Me.onGetHistoryCompletedDelegate = AddressOf Me.OnGetHistoryCompleted
            End If
            ' The inputs array is Nothing because the operation has no parameters. Errors do not
            ' throw here; they reach handlers through the event's Error property.
            MyBase.InvokeAsync(Me.onBeginGetHistoryDelegate, Nothing, Me.onEndGetHistoryDelegate, Me.onGetHistoryCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Sub Dummy(ByVal poPar As System.Collections.Generic.List(Of SAM01700DTO)) Implements SAM01700Front.SAM01700StreamingServiceRef.ISAM01700StreamingService.Dummy
            ' Blocks until the service acknowledges the call or a fault is thrown.
            MyBase.Channel.Dummy(poPar)
        End Sub
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDummy(ByVal poPar As System.Collections.Generic.List(Of SAM01700DTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01700Front.SAM01700StreamingServiceRef.ISAM01700StreamingService.BeginDummy
            Return MyBase.Channel.BeginDummy(poPar, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndDummy(ByVal result As System.IAsyncResult) Implements SAM01700Front.SAM01700StreamingServiceRef.ISAM01700StreamingService.EndDummy
            MyBase.Channel.EndDummy(result)
        End Sub
        
        ''' <summary>
        ''' inValues(0) is the list that DummyAsync packed into a one-element array. A Nothing list
        ''' passes through unchanged.
        ''' </summary>
        Private Function OnBeginDummy(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poPar As System.Collections.Generic.List(Of SAM01700DTO) = CType(inValues(0),System.Collections.Generic.List(Of SAM01700DTO))
            Return Me.BeginDummy(poPar, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing because the operation has no reply value. For that reason
        ''' OnDummyCompleted raises plain AsyncCompletedEventArgs, which have no Results.
        ''' </summary>
        Private Function OnEndDummy(ByVal result As System.IAsyncResult) As Object()
            Me.EndDummy(result)
            Return Nothing
        End Function
        
        Private Sub OnDummyCompleted(ByVal state As Object)
            ' The completion is ignored when DummyCompleted has no handlers, so any error it
            ' carries goes unseen.
            If (Not (Me.DummyCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ISAM01700StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ISAM01700StreamingService).InvokeAsyncCompletedEventArgs)
                ' Exceptions thrown by EndDummy, including R_ServiceExceptions faults, reach
                ' handlers only through e.Error.
                RaiseEvent DummyCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DummyAsync(ByVal poPar As System.Collections.Generic.List(Of SAM01700DTO))
            ' Uses Nothing as the user state.
            Me.DummyAsync(poPar, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DummyAsync(ByVal poPar As System.Collections.Generic.List(Of SAM01700DTO), ByVal userState As Object)
            ' The delegates are created lazily, as in GetHistoryAsync, and reused on later calls.
            If (Me.onBeginDummyDelegate Is Nothing) Then
                Me.onBeginDummyDelegate = AddressOf Me.OnBeginDummy
            End If
            If (Me.onEndDummyDelegate Is Nothing) Then
                Me.onEndDummyDelegate = AddressOf Me.OnEndDummy
            End If
            If (Me.onDummyCompletedDelegate Is Nothing) Then
                Me.onDummyCompletedDelegate = AddressOf Me.OnDummyCompleted
            End If
            ' poPar is wrapped in a one-element array, and OnBeginDummy unpacks it from index 0.
            ' The order of the two must stay in step.
            MyBase.InvokeAsync(Me.onBeginDummyDelegate, New Object() {poPar}, Me.onEndDummyDelegate, Me.onDummyCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
