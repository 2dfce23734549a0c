' Defines the client for a contract with one operation, GetCmbDataCode, which takes no arguments
' and returns a raw WCF Message rather than a typed value, so the caller reads the reply body
' itself. Its Action and ReplyAction are bare strings rather than URIs, and the sync and async
' forms must keep them identical. As in the other client, the operation is offered as a blocking
' call, a Begin/End pair and GetCmbDataCodeAsync, which runs through ClientBase.InvokeAsync and
' raises GetCmbDataCodeCompleted with the Message in Result.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.ServiceModel

Namespace GSB01010StreamingServiceRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSB01010StreamingServiceRef.IGSB01010StreamingService")>  _
    Public Interface IGSB01010StreamingService
        
        ''' <summary>
        ''' Returning Message gives the caller the unparsed reply; its body can be read or copied
        ''' only once, so code that consumes it must not read it a second time.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSB01010StreamingService/GetCmbDataCodeR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="GetCmbDataCode", ReplyAction:="GetCmbDataCode")>  _
        Function GetCmbDataCode() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetCmbDataCode", ReplyAction:="GetCmbDataCode")>  _
        Function BeginGetCmbDataCode(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Pairs with BeginGetCmbDataCode by operation name, so it carries no attribute of its own.
        ''' </summary>
        Function EndGetCmbDataCode(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
    End Interface
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetCmbDataCodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds the reply Message, placed there by OnEndGetCmbDataCode.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws TargetInvocationException on failure and InvalidOperationException on
                ' cancellation, so the Message is only handed out after a successful call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GSB01010StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of Global.GSB01010Front.GSB01010StreamingServiceRef.IGSB01010StreamingService)
        Implements Global.GSB01010Front.GSB01010StreamingServiceRef.IGSB01010StreamingService
        
        ''' <summary>
        ''' Created on the first GetCmbDataCodeAsync call and reused, so later calls allocate no new
        ''' delegates.
        ''' </summary>
        Private onBeginGetCmbDataCodeDelegate As BeginOperationDelegate
        
        Private onEndGetCmbDataCodeDelegate As EndOperationDelegate
        
        Private onGetCmbDataCodeCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each constructor passes straight to ClientBase; the forms without a Binding read the
        ''' endpoint from configuration for the contract's ConfigurationName.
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
        
        Public Event GetCmbDataCodeCompleted As System.EventHandler(Of GetCmbDataCodeCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks until the reply arrives; a service fault surfaces as an exception.
        ''' </summary>
        Public Function GetCmbDataCode() As System.ServiceModel.Channels.Message Implements Global.GSB01010Front.GSB01010StreamingServiceRef.IGSB01010StreamingService.GetCmbDataCode
            Return MyBase.Channel.GetCmbDataCode
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCmbDataCode(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Global.GSB01010Front.GSB01010StreamingServiceRef.IGSB01010StreamingService.BeginGetCmbDataCode
            Return MyBase.Channel.BeginGetCmbDataCode(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCmbDataCode(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements Global.GSB01010Front.GSB01010StreamingServiceRef.IGSB01010StreamingService.EndGetCmbDataCode
            Return MyBase.Channel.EndGetCmbDataCode(result)
        End Function
        
        ''' <summary>
        ''' inValues is ignored because GetCmbDataCodeAsync passes Nothing as the argument array,
        ''' since the operation takes no arguments.
        ''' </summary>
        Private Function OnBeginGetCmbDataCode(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetCmbDataCode(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the Message in a one-element array so GetCmbDataCodeCompletedEventArgs can return
        ''' it from index 0.
        ''' </summary>
        Private Function OnEndGetCmbDataCode(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetCmbDataCode(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetCmbDataCodeCompleted(ByVal state As Object)
            ' GetCmbDataCodeCompletedEvent is the event's backing field; checking it skips
            ' building arguments when no handler is attached.
            If (Not (Me.GetCmbDataCodeCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Global.GSB01010Front.GSB01010StreamingServiceRef.IGSB01010StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Global.GSB01010Front.GSB01010StreamingServiceRef.IGSB01010StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCmbDataCodeCompleted(Me, New GetCmbDataCodeCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub GetCmbDataCodeAsync()
            Me.GetCmbDataCodeAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Handlers run on the synchronization context captured here, and userState comes back
        ''' unchanged as e.UserState so callers can tell overlapping requests apart.
        ''' </summary>
        Public Sub GetCmbDataCodeAsync(ByVal userState As Object)
            If (Me.onBeginGetCmbDataCodeDelegate Is Nothing) Then
                Me.onBeginGetCmbDataCodeDelegate = AddressOf Me.OnBeginGetCmbDataCode
            End If
            If (Me.onEndGetCmbDataCodeDelegate Is Nothing) Then
                Me.onEndGetCmbDataCodeDelegate = AddressOf Me.OnEndGetCmbDataCode
            End If
            If (Me.onGetCmbDataCodeCompletedDelegate Is Nothing) Then
                Me.onGetCmbDataCodeCompletedDelegate = AddressOf Me.OnGetCmbDataCodeCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetCmbDataCodeDelegate, Nothing, Me.onEndGetCmbDataCodeDelegate, Me.onGetCmbDataCodeCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
