' A client proxy for a streaming service with one operation, getRefreshData, which returns a raw
' Message instead of a deserialized object. The interface declares that operation in two forms, a
' blocking call and a Begin/End pair. The client class forwards both forms to the channel that
' ClientBase creates. For event-based use, getRefreshDataAsync lazily builds three delegates and
' hands them to ClientBase.InvokeAsync, which calls them in order: begin, end (the reply is
' wrapped in a one-element array), then completion. The completion step raises
' getRefreshDataCompleted, and the event args' Result reads the reply back from element 0.
Option Strict On
Option Explicit On

Imports System.ServiceModel

Namespace GSM05005StreamingServiceRef
    
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSM05005StreamingServiceRef.IGSM05005StreamingService"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Interface IGSM05005StreamingService
        
        ''' <summary>
        ''' Returning Message leaves the body unread, so the caller must consume it. A Message body
        ''' can be read only once. The fault contract lets service faults of type
        ''' R_ServiceExceptions arrive typed instead of as a plain fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getRefreshData", ReplyAction:="getRefreshData"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_ServiceExceptions), Action:="http://tempuri.org/IGSM05005StreamingService/getRefreshDataR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getRefreshData() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' AsyncPattern:=true with the same Action makes this pair the asynchronous form of
        ''' getRefreshData rather than a second operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getRefreshData", ReplyAction:="getRefreshData")>  _
        Function BegingetRefreshData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Carries no attribute because AsyncPattern pairs it by name with BegingetRefreshData. It
        ''' must receive the IAsyncResult that BegingetRefreshData returned.
        ''' </summary>
        Function EndgetRefreshData(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
    End Interface
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class getRefreshDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Filled from OnEndgetRefreshData, so it holds exactly one element, the reply Message.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws instead of returning when the call failed or was cancelled. Handlers
                ' should therefore check Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GSM05005StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of GSM05005Front.GSM05005StreamingServiceRef.IGSM05005StreamingService)
        Implements GSM05005Front.GSM05005StreamingServiceRef.IGSM05005StreamingService
        
        ''' <summary>
        ''' These three delegates are created on the first getRefreshDataAsync call and reused by
        ''' every later call.
        ''' </summary>
        Private onBegingetRefreshDataDelegate As BeginOperationDelegate
        
        Private onEndgetRefreshDataDelegate As EndOperationDelegate
        
        Private ongetRefreshDataCompletedDelegate As System.Threading.SendOrPostCallback
        
        Public Shadows Event getRefreshDataCompleted As System.EventHandler(Of getRefreshDataCompletedEventArgs)
        
        ''' <summary>
        ''' The constructors pick the endpoint either by a configuration name, optionally overriding
        ''' its address, or by an explicit binding and address that bypass configuration.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Blocks the calling thread until the reply Message arrives or a fault or timeout is
        ''' thrown.
        ''' </summary>
        Public Function getRefreshData() As System.ServiceModel.Channels.Message Implements GSM05005Front.GSM05005StreamingServiceRef.IGSM05005StreamingService.getRefreshData
            Return MyBase.Channel.getRefreshData
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetRefreshData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM05005Front.GSM05005StreamingServiceRef.IGSM05005StreamingService.BegingetRefreshData
            Return MyBase.Channel.BegingetRefreshData(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetRefreshData(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM05005Front.GSM05005StreamingServiceRef.IGSM05005StreamingService.EndgetRefreshData
            Return MyBase.Channel.EndgetRefreshData(result)
        End Function
        
        ''' <summary>
        ''' inValues is ignored because the operation takes no parameters, and getRefreshDataAsync
        ''' passes Nothing for it.
        ''' </summary>
        Private Function OnBegingetRefreshData(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetRefreshData(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The one-element array is the shape getRefreshDataCompletedEventArgs.Result expects when
        ''' it reads index 0.
        ''' </summary>
        Private Function OnEndgetRefreshData(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetRefreshData(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetRefreshDataCompleted(ByVal state As Object)
            ' Checks the event's backing field so that no event args are built when nothing is
            ' subscribed. The state it receives is ClientBase's own completion args.
            If (Not (Me.getRefreshDataCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM05005Front.GSM05005StreamingServiceRef.IGSM05005StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM05005Front.GSM05005StreamingServiceRef.IGSM05005StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getRefreshDataCompleted(Me, New getRefreshDataCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getRefreshDataAsync()
            Me.getRefreshDataAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back in the event's UserState. This lets a handler tell apart
        ''' overlapping calls made on one client.
        ''' </summary>
        Public Overloads Sub getRefreshDataAsync(ByVal userState As Object)
            If (Me.onBegingetRefreshDataDelegate Is Nothing) Then
                Me.onBegingetRefreshDataDelegate = AddressOf Me.OnBegingetRefreshData
            End If
            If (Me.onEndgetRefreshDataDelegate Is Nothing) Then
                Me.onEndgetRefreshDataDelegate = AddressOf Me.OnEndgetRefreshData
            End If
            If (Me.ongetRefreshDataCompletedDelegate Is Nothing) Then
                Me.ongetRefreshDataCompletedDelegate = AddressOf Me.OngetRefreshDataCompleted
            End If
            ' No input values are passed (Nothing) because the operation has no parameters.
            ' Completion is posted through the SendOrPostCallback, so handlers run on the
            ' synchronization context ClientBase captured for the call.
            MyBase.InvokeAsync(Me.onBegingetRefreshDataDelegate, Nothing, Me.onEndgetRefreshDataDelegate, Me.ongetRefreshDataCompletedDelegate, userState)
        End Sub
    End Class
    
End Namespace
