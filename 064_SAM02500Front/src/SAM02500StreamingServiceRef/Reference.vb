' WCF client for a streaming contract with a single parameterless operation that returns a raw
' Message rather than a typed DTO. The client offers it blocking, as a Begin/End pair, and
' event-based through GetOutboxListAsync. The event-based path runs through
' ClientBase.InvokeAsync, and the completion callback wraps the result array in
' GetOutboxListCompletedEventArgs, whose Result property hands the Message to handlers.
Namespace SAM02500StreamingServiceRef
    
    ''' <summary>
    ''' Event args for GetOutboxListCompleted, holding the object array produced by
    ''' OnEndGetOutboxList alongside the error, cancellation flag and user state.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetOutboxListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds the Message returned by EndGetOutboxList; no other slot is read.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws if the call failed or was cancelled, so Result only reaches results(0)
                ' after a successful call.
                Me.RaiseExceptionIfNecessary
                ' A WCF Message can be read only once, so the handler that consumes this body
                ' leaves it unreadable for any other code.
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SAM02500StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM02500Front.SAM02500StreamingServiceRef.ISAM02500StreamingService)
        Implements SAM02500Front.SAM02500StreamingServiceRef.ISAM02500StreamingService
        
        ''' <summary>
        ''' Cached once by the first GetOutboxListAsync call and reused afterwards.
        ''' </summary>
        Private onBeginGetOutboxListDelegate As BeginOperationDelegate
        
        Private onEndGetOutboxListDelegate As EndOperationDelegate
        
        Private onGetOutboxListCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same constructor set as other ClientBase proxies: configuration by default, named
        ''' endpoint, address override, or binding and address in code.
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
        
        Public Event GetOutboxListCompleted As System.EventHandler(Of GetOutboxListCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks until the service returns the Message, which arrives unread; the caller reads its
        ''' body.
        ''' </summary>
        Public Function GetOutboxList() As System.ServiceModel.Channels.Message Implements ISAM02500StreamingService.GetOutboxList
            Return MyBase.Channel.GetOutboxList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetOutboxList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM02500StreamingService.BeginGetOutboxList
            Return MyBase.Channel.BeginGetOutboxList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetOutboxList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements ISAM02500StreamingService.EndGetOutboxList
            Return MyBase.Channel.EndGetOutboxList(result)
        End Function
        
        ''' <summary>
        ''' inValues is ignored because the operation takes no arguments, and GetOutboxListAsync
        ''' passes Nothing for it.
        ''' </summary>
        Private Function OnBeginGetOutboxList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetOutboxList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the Message in a one-slot array, which ends up in the event args' results field.
        ''' </summary>
        Private Function OnEndGetOutboxList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetOutboxList(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetOutboxListCompleted(ByVal state As Object)
            ' GetOutboxListCompletedEvent is VB's hidden backing field; with no handler attached
            ' the completion is dropped and the Message goes unread.
            If (Not (Me.GetOutboxListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM02500Front.SAM02500StreamingServiceRef.ISAM02500StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM02500Front.SAM02500StreamingServiceRef.ISAM02500StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetOutboxListCompleted(Me, New GetOutboxListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetOutboxListAsync()
            Me.GetOutboxListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' With a handler attached, the completion callback is posted through the
        ''' SynchronizationContext captured by InvokeAsync. userState comes back unchanged in the
        ''' event args, so concurrent calls can be told apart by it.
        ''' </summary>
        Public Overloads Sub GetOutboxListAsync(ByVal userState As Object)
            If (Me.onBeginGetOutboxListDelegate Is Nothing) Then
                Me.onBeginGetOutboxListDelegate = AddressOf Me.OnBeginGetOutboxList
            End If
            If (Me.onEndGetOutboxListDelegate Is Nothing) Then
                Me.onEndGetOutboxListDelegate = AddressOf Me.OnEndGetOutboxList
            End If
            If (Me.onGetOutboxListCompletedDelegate Is Nothing) Then
                Me.onGetOutboxListCompletedDelegate = AddressOf Me.OnGetOutboxListCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetOutboxListDelegate, Nothing, Me.onEndGetOutboxListDelegate, Me.onGetOutboxListCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
