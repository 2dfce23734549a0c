' Calls a remote service whose single operation, getLockingList, takes no arguments and returns a
' raw WCF Message instead of a typed object, so the caller must read and deserialize the message
' body itself. ISAM01300StreamingService declares the call in blocking and Begin/End form.
' SAM01300StreamingServiceClient forwards both to the ClientBase channel and adds
' getLockingListAsync. That method drives ClientBase.InvokeAsync through three cached delegates
' and ends by raising getLockingListCompleted, whose args class exposes the Message.
Option Strict On
Option Explicit On


Namespace SAM01300StreamingServiceRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM01300StreamingServiceRef.ISAM01300StreamingService")>  _
    Public Interface ISAM01300StreamingService
        
        ''' <summary>
        ''' Action and ReplyAction are the bare operation name rather than a namespace-qualified
        ''' action, so they must match the server's contract exactly. Returning Message leaves the
        ''' body unread until the caller consumes it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getLockingList", ReplyAction:="getLockingList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01300StreamingService/getLockingListR_ServiceExceptionsF"& _ 
            "ault", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getLockingList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Shares the Action and ReplyAction of the blocking form, so both routes send the same
        ''' request.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getLockingList", ReplyAction:="getLockingList")>  _
        Function BegingetLockingList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Blocks until the reply is available and returns the Message, or rethrows a fault or
        ''' transport error.
        ''' </summary>
        Function EndgetLockingList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
    End Interface
    
    ''' <summary>
    ''' Carries the outcome of the event-based call. The reply is kept in an object array so it fits
    ''' the shape that ClientBase passes through InvokeAsync.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class getLockingListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array returned by OnEndgetLockingList, whose only element is the reply
        ''' Message.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws when the call failed or was cancelled, so handlers should test Error and
                ' Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Index 0 is the only slot filled by OnEndgetLockingList.
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SAM01300StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM01300Front.SAM01300StreamingServiceRef.ISAM01300StreamingService)
        Implements SAM01300Front.SAM01300StreamingServiceRef.ISAM01300StreamingService
        
        ''' <summary>
        ''' Created on first getLockingListAsync call and reused afterwards.
        ''' </summary>
        Private onBegingetLockingListDelegate As BeginOperationDelegate
        
        Private onEndgetLockingListDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Posted back through the synchronization context captured when InvokeAsync was called, so
        ''' the event runs on the caller's context.
        ''' </summary>
        Private ongetLockingListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks a named endpoint from configuration whose contract name matches the interface's
        ''' ConfigurationName.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code, without any configuration entry.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Function getLockingList() As System.ServiceModel.Channels.Message Implements SAM01300Front.SAM01300StreamingServiceRef.ISAM01300StreamingService.getLockingList
            ' The caller owns the returned Message. A WCF Message body can be read only once, so
            ' it must be copied first if it is needed twice.
            Return MyBase.Channel.getLockingList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetLockingList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01300Front.SAM01300StreamingServiceRef.ISAM01300StreamingService.BegingetLockingList
            Return MyBase.Channel.BegingetLockingList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetLockingList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM01300Front.SAM01300StreamingServiceRef.ISAM01300StreamingService.EndgetLockingList
            Return MyBase.Channel.EndgetLockingList(result)
        End Function
        
        ''' <summary>
        ''' inValues is ignored because the operation has no parameters, and getLockingListAsync
        ''' passes Nothing for it.
        ''' </summary>
        Private Function OnBegingetLockingList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetLockingList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the Message as element 0 so that getLockingListCompletedEventArgs.Result can read
        ''' it back.
        ''' </summary>
        Private Function OnEndgetLockingList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetLockingList(result)
            Dim inValues(0) As Object
            inValues(0) = CType(retVal,Object)
            Return inValues
        End Function
        
        ''' <summary>
        ''' Raises the event only when a handler is attached; otherwise the reply Message is dropped
        ''' unread.
        ''' </summary>
        Private Sub OngetLockingListCompleted(ByVal state As Object)
            If (Not (Me.getLockingListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01300Front.SAM01300StreamingServiceRef.ISAM01300StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01300Front.SAM01300StreamingServiceRef.ISAM01300StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getLockingListCompleted(Me, New getLockingListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getLockingListAsync()
            Me.getLockingListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState returns unchanged in the event args, so overlapping calls can be told apart.
        ''' </summary>
        Public Overloads Sub getLockingListAsync(ByVal userState As Object)
            If (Me.onBegingetLockingListDelegate Is Nothing) Then
                Me.onBegingetLockingListDelegate = AddressOf Me.OnBegingetLockingList
            End If
            If (Me.onEndgetLockingListDelegate Is Nothing) Then
                Me.onEndgetLockingListDelegate = AddressOf Me.OnEndgetLockingList
            End If
            If (Me.ongetLockingListCompletedDelegate Is Nothing) Then
                Me.ongetLockingListCompletedDelegate = AddressOf Me.OngetLockingListCompleted
            End If
            ' Passes Nothing as the argument array because there is nothing to send. The call
            ' returns at once and the reply arrives through getLockingListCompleted.
            MyBase.InvokeAsync(Me.onBegingetLockingListDelegate, Nothing, Me.onEndgetLockingListDelegate, Me.ongetLockingListCompletedDelegate, userState)
        End Sub
        
        Public Event getLockingListCompleted As System.EventHandler(Of getLockingListCompletedEventArgs)
        
    End Class
    
End Namespace
