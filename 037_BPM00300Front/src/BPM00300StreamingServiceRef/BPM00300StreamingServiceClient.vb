' Wraps the streaming service contract in a ClientBase proxy that offers three calling styles for
' each of its two operations. The first is blocking and the second is the Begin/End pair; both
' simply forward to the channel that ClientBase holds. The third is event-based: the Async methods
' hand three cached delegates to ClientBase.InvokeAsync, which calls Begin, then End, then raises
' the Completed event through the synchronization context captured when the call started. Each
' result is a raw Message whose body the caller must read itself.
Namespace BPM00300StreamingServiceRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class BPM00300StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of BPM00300Front.BPM00300StreamingServiceRef.IBPM00300StreamingService)
        Implements BPM00300Front.BPM00300StreamingServiceRef.IBPM00300StreamingService
        
        ''' <summary>
        ''' These six delegate fields are created only on the first Async call for their operation
        ''' and are reused afterwards, so repeated calls allocate nothing new.
        ''' </summary>
        Private onBeginGetTransactionListDelegate As BeginOperationDelegate
        
        Private onEndGetTransactionListDelegate As EndOperationDelegate
        
        Private onGetTransactionListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetCmbPropertyDelegate As BeginOperationDelegate
        
        Private onEndGetCmbPropertyDelegate As EndOperationDelegate
        
        Private onGetCmbPropertyCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the endpoint in the client configuration whose contract matches this interface.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the binding from the named configuration endpoint but replaces its address with
        ''' remoteAddress.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the endpoint entirely in code, with no configuration file lookup.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Event GetTransactionListCompleted As System.EventHandler(Of GetTransactionListCompletedEventArgs)
        
        Public Event GetCmbPropertyCompleted As System.EventHandler(Of GetCmbPropertyCompletedEventArgs)
        
        ''' <summary>
        ''' The returned Message is unread. As with any WCF Message, its body can be read or copied
        ''' only once.
        ''' </summary>
        Public Function GetTransactionList() As System.ServiceModel.Channels.Message Implements BPM00300Front.BPM00300StreamingServiceRef.IBPM00300StreamingService.GetTransactionList
            Return MyBase.Channel.GetTransactionList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetTransactionList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00300Front.BPM00300StreamingServiceRef.IBPM00300StreamingService.BeginGetTransactionList
            Return MyBase.Channel.BeginGetTransactionList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetTransactionList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPM00300Front.BPM00300StreamingServiceRef.IBPM00300StreamingService.EndGetTransactionList
            Return MyBase.Channel.EndGetTransactionList(result)
        End Function
        
        ''' <summary>
        ''' Ignores inValues because the operation takes no parameters; GetTransactionListAsync
        ''' passes Nothing for them.
        ''' </summary>
        Private Function OnBeginGetTransactionList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetTransactionList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' InvokeAsync expects the results as an object array, so the single Message is wrapped as
        ''' element 0. The completed event args receive this array as Results.
        ''' </summary>
        Private Function OnEndGetTransactionList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetTransactionList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' GetTransactionListCompletedEvent is the hidden backing field of the event. It is Nothing
        ''' when no handler is attached, and in that case the result is dropped silently. state is
        ''' always the InvokeAsyncCompletedEventArgs built by InvokeAsync; its Error holds any
        ''' failure from End, and this method does not throw it.
        ''' </summary>
        Private Sub OnGetTransactionListCompleted(ByVal state As Object)
            If (Not (Me.GetTransactionListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IBPM00300StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IBPM00300StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetTransactionListCompleted(Me, New GetTransactionListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub GetTransactionListAsync()
            Me.GetTransactionListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed back unchanged in the event args, so callers can tell concurrent
        ''' calls apart in a shared handler.
        ''' </summary>
        Public Sub GetTransactionListAsync(ByVal userState As Object)
            If (Me.onBeginGetTransactionListDelegate Is Nothing) Then
                Me.onBeginGetTransactionListDelegate = AddressOf Me.OnBeginGetTransactionList
            End If
            If (Me.onEndGetTransactionListDelegate Is Nothing) Then
                Me.onEndGetTransactionListDelegate = AddressOf Me.OnEndGetTransactionList
            End If
            If (Me.onGetTransactionListCompletedDelegate Is Nothing) Then
                Me.onGetTransactionListCompletedDelegate = AddressOf Me.OnGetTransactionListCompleted
            End If
            ' The second argument is Nothing because no input values are sent. Completion is
            ' posted to the context current at this call, so a UI thread sees the event on itself.
            MyBase.InvokeAsync(Me.onBeginGetTransactionListDelegate, Nothing, Me.onEndGetTransactionListDelegate, Me.onGetTransactionListCompletedDelegate, userState)
        End Sub
        
        Public Function GetCmbProperty() As System.ServiceModel.Channels.Message Implements BPM00300Front.BPM00300StreamingServiceRef.IBPM00300StreamingService.GetCmbProperty
            Return MyBase.Channel.GetCmbProperty
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCmbProperty(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00300Front.BPM00300StreamingServiceRef.IBPM00300StreamingService.BeginGetCmbProperty
            Return MyBase.Channel.BeginGetCmbProperty(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCmbProperty(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPM00300Front.BPM00300StreamingServiceRef.IBPM00300StreamingService.EndGetCmbProperty
            Return MyBase.Channel.EndGetCmbProperty(result)
        End Function
        
        Private Function OnBeginGetCmbProperty(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetCmbProperty(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Same wrapping as for the transaction list: the Message becomes element 0 of the results
        ''' array.
        ''' </summary>
        Private Function OnEndGetCmbProperty(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetCmbProperty(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' When no handler is subscribed, both the result and any error are discarded.
        ''' </summary>
        Private Sub OnGetCmbPropertyCompleted(ByVal state As Object)
            If (Not (Me.GetCmbPropertyCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IBPM00300StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IBPM00300StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCmbPropertyCompleted(Me, New GetCmbPropertyCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub GetCmbPropertyAsync()
            Me.GetCmbPropertyAsync(Nothing)
        End Sub
        
        Public Sub GetCmbPropertyAsync(ByVal userState As Object)
            If (Me.onBeginGetCmbPropertyDelegate Is Nothing) Then
                Me.onBeginGetCmbPropertyDelegate = AddressOf Me.OnBeginGetCmbProperty
            End If
            If (Me.onEndGetCmbPropertyDelegate Is Nothing) Then
                Me.onEndGetCmbPropertyDelegate = AddressOf Me.OnEndGetCmbProperty
            End If
            If (Me.onGetCmbPropertyCompletedDelegate Is Nothing) Then
                Me.onGetCmbPropertyCompletedDelegate = AddressOf Me.OnGetCmbPropertyCompleted
            End If
            ' Follows the same sequence as GetTransactionListAsync: the Begin delegate runs, then
            ' the End delegate, and then the completion callback is posted to the caller's
            ' context.
            MyBase.InvokeAsync(Me.onBeginGetCmbPropertyDelegate, Nothing, Me.onEndGetCmbPropertyDelegate, Me.onGetCmbPropertyCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
