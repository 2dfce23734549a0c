' Implements a WCF client proxy for a streaming service with one operation, getSMTPList, whose
' reply is a raw Message rather than a typed result. The interface declares that operation in a
' synchronous form and as a Begin/End pair, and the client class passes each call straight to the
' channel that ClientBase provides. For event-based callers, getSMTPListAsync hands three cached
' delegates to ClientBase.InvokeAsync. The begin delegate starts the call, the end delegate wraps
' the reply Message in a one-element array, and the completion callback raises
' getSMTPListCompleted with that array, any error, the cancellation flag and the caller's state.
Option Strict On
Option Explicit On

Imports R_Common
Imports System
Imports System.ComponentModel
Imports System.ServiceModel
Imports System.ServiceModel.Channels

Namespace GSM00100StreamingServiceRef

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSM00100StreamingServiceRef.IGSM00100StreamingService")>  _
Public Interface IGSM00100StreamingService
    
    ''' <summary>
    ''' The fault contract lets a server-side R_ServiceExceptions reach the caller as a typed
    ''' FaultException instead of a generic fault.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="getSMTPList", ReplyAction:="getSMTPList"),  _
     System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM00100StreamingService/getSMTPListR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
    Function getSMTPList() As System.ServiceModel.Channels.Message
    
    ''' <summary>
    ''' AsyncPattern marks the Begin/End pair as the asynchronous form of the same getSMTPList
    ''' operation, so it uses the same Action and ReplyAction.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getSMTPList", ReplyAction:="getSMTPList")>  _
    Function BegingetSMTPList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    Function EndgetSMTPList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
    
End Interface

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Public Class GSM00100StreamingServiceClient
    Inherits System.ServiceModel.ClientBase(Of GSM00100Front.GSM00100StreamingServiceRef.IGSM00100StreamingService)
    Implements GSM00100Front.GSM00100StreamingServiceRef.IGSM00100StreamingService
    
    ''' <summary>
    ''' These three delegate fields start empty and are created on the first getSMTPListAsync call,
    ''' then reused by later calls on the same client.
    ''' </summary>
    Private onBegingetSMTPListDelegate As System.ServiceModel.ClientBase(Of GSM00100Front.GSM00100StreamingServiceRef.IGSM00100StreamingService).BeginOperationDelegate
    
    Private onEndgetSMTPListDelegate As System.ServiceModel.ClientBase(Of GSM00100Front.GSM00100StreamingServiceRef.IGSM00100StreamingService).EndOperationDelegate
    
    Private ongetSMTPListCompletedDelegate As System.Threading.SendOrPostCallback
    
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
    
    Public Event getSMTPListCompleted As System.EventHandler(Of GSM00100Front.GSM00100StreamingServiceRef.getSMTPListCompletedEventArgs)
    
    Public Function getSMTPList() As System.ServiceModel.Channels.Message Implements GSM00100Front.GSM00100StreamingServiceRef.IGSM00100StreamingService.getSMTPList
        ' The reply Message is returned as it arrives, so the caller must read its body, and a
        ' Message body can be read only once.
        Return MyBase.Channel.getSMTPList
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function BegingetSMTPList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM00100Front.GSM00100StreamingServiceRef.IGSM00100StreamingService.BegingetSMTPList
        Return MyBase.Channel.BegingetSMTPList(callback, asyncState)
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function EndgetSMTPList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM00100Front.GSM00100StreamingServiceRef.IGSM00100StreamingService.EndgetSMTPList
        Return MyBase.Channel.EndgetSMTPList(result)
    End Function
    
    Private Function OnBegingetSMTPList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BegingetSMTPList(callback, asyncState)
    End Function
    
    ''' <summary>
    ''' The array returned here becomes e.Results in OngetSMTPListCompleted, so element 0 of the
    ''' completed event's results is the reply Message.
    ''' </summary>
    Private Function OnEndgetSMTPList(ByVal result As System.IAsyncResult) As Object()
        Dim e As System.ServiceModel.Channels.Message = Me.EndgetSMTPList(result)
        Return New Object() {e}
    End Function
    
    Private Sub OngetSMTPListCompleted(ByVal state As Object)
        ' With no handler attached, the completion is dropped, and any error from the call goes
        ' unreported.
        If (Not (Me.getSMTPListCompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of GSM00100Front.GSM00100StreamingServiceRef.IGSM00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00100Front.GSM00100StreamingServiceRef.IGSM00100StreamingService).InvokeAsyncCompletedEventArgs)
            RaiseEvent getSMTPListCompleted(Me, New getSMTPListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
        End If
    End Sub
    
    Public Sub getSMTPListAsync()
        ' The userState is Nothing, so overlapping calls made through this overload cannot be told
        ' apart by their state in the completed event.
        Me.getSMTPListAsync(Nothing)
    End Sub
    
    Public Sub getSMTPListAsync(ByVal userState As Object)
        If (Me.onBegingetSMTPListDelegate Is Nothing) Then
            Me.onBegingetSMTPListDelegate = AddressOf Me.OnBegingetSMTPList
        End If
        If (Me.onEndgetSMTPListDelegate Is Nothing) Then
            Me.onEndgetSMTPListDelegate = AddressOf Me.OnEndgetSMTPList
        End If
        If (Me.ongetSMTPListCompletedDelegate Is Nothing) Then
            Me.ongetSMTPListCompletedDelegate = AddressOf Me.OngetSMTPListCompleted
        End If
        ' The input array is Nothing because the operation takes no arguments, and
        ' OnBegingetSMTPList ignores inValues. ClientBase runs the completion callback through a
        ' SendOrPostCallback, which posts it back to the synchronization context captured at the
        ' start of the call.
        MyBase.InvokeAsync(Me.onBegingetSMTPListDelegate, Nothing, Me.onEndgetSMTPListDelegate, Me.ongetSMTPListCompletedDelegate, userState)
    End Sub
    
End Class

End Namespace
