' Client proxy for a WCF service whose five operations take no input and each return a raw
' Message. Each operation is exposed three ways: a blocking call, a Begin/End pair, and an
' event-based Async method with a matching Completed event. Every form forwards to the channel
' that ClientBase opens for the contract. The event-based path runs through
' ClientBase.InvokeAsync, which calls the private OnBegin adapter, then the OnEnd adapter that
' packs the Message into an object array, then the OnCompleted handler that raises the public
' event with results, error, cancellation flag and user state. The three delegates each operation
' needs are cached in fields on first use.
Namespace BPM00500StreamingServiceRef
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class BPM00500StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService)
        Implements BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService
        
        ''' <summary>
        ''' Delegates for the event-based path of GetActivityApprovalList. They stay Nothing until
        ''' the first GetActivityApprovalListAsync call fills them, and every later call on this
        ''' instance reuses them. The fields below follow the same begin, end, completed pattern for
        ''' the other four operations.
        ''' </summary>
        Private onBeginGetActivityApprovalListDelegate As BeginOperationDelegate
        
        Private onEndGetActivityApprovalListDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' SendOrPostCallback is the type ClientBase posts to the caller's synchronization context
        ''' when the call finishes, which is why the completion handler takes a single Object state.
        ''' </summary>
        Private onGetActivityApprovalListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetCmbApprovalListDelegate As BeginOperationDelegate
        
        Private onEndGetCmbApprovalListDelegate As EndOperationDelegate
        
        Private onGetCmbApprovalListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetCmbUserListDelegate As BeginOperationDelegate
        
        Private onEndGetCmbUserListDelegate As EndOperationDelegate
        
        Private onGetCmbUserListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetActivityApprovalUserListDelegate As BeginOperationDelegate
        
        Private onEndGetActivityApprovalUserListDelegate As EndOperationDelegate
        
        Private onGetActivityApprovalUserListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetMultipleAssignmentListDelegate As BeginOperationDelegate
        
        Private onEndGetMultipleAssignmentListDelegate As EndOperationDelegate
        
        Private onGetMultipleAssignmentListCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the one endpoint in the application configuration that names this contract;
        ''' configuration with none or several such endpoints makes construction fail.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks a configured endpoint by its name, for when the configuration holds more than one
        ''' endpoint for this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the binding and behaviours of the named endpoint but sends to the given address
        ''' string instead of the configured one.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the channel from the given binding and address alone, reading no endpoint from
        ''' configuration.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised only from OnGetActivityApprovalListCompleted. A handler must be attached before
        ''' the call finishes, because a completion with no subscriber is dropped together with any
        ''' error it carries.
        ''' </summary>
        Public Event GetActivityApprovalListCompleted As System.EventHandler(Of GetActivityApprovalListCompletedEventArgs)
        
        Public Event GetCmbApprovalListCompleted As System.EventHandler(Of GetCmbApprovalListCompletedEventArgs)
        
        Public Event GetCmbUserListCompleted As System.EventHandler(Of GetCmbUserListCompletedEventArgs)
        
        Public Event GetActivityApprovalUserListCompleted As System.EventHandler(Of GetActivityApprovalUserListCompletedEventArgs)
        
        Public Event GetMultipleAssignmentListCompleted As System.EventHandler(Of GetMultipleAssignmentListCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks until the reply arrives. The returned Message body can be read, written or copied
        ''' only once, so a caller that needs it twice must buffer it first.
        ''' </summary>
        Function GetActivityApprovalList() As System.ServiceModel.Channels.Message Implements BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService.GetActivityApprovalList
            Return MyBase.Channel.GetActivityApprovalList
        End Function
        
        ''' <summary>
        ''' EditorBrowsable Advanced hides this from the default member list in the editor; it stays
        ''' callable and is the Begin half the event-based path uses.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetActivityApprovalList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService.BeginGetActivityApprovalList
            Return MyBase.Channel.BeginGetActivityApprovalList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginGetActivityApprovalList; it returns the
        ''' reply Message or throws the exception the call ended with.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndGetActivityApprovalList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService.EndGetActivityApprovalList
            Return MyBase.Channel.EndGetActivityApprovalList(result)
        End Function
        
        ''' <summary>
        ''' Matches the BeginOperationDelegate signature that InvokeAsync expects. inValues is
        ''' ignored because the operation takes no input, and InvokeAsync is handed Nothing for it
        ''' anyway.
        ''' </summary>
        Private Function OnBeginGetActivityApprovalList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetActivityApprovalList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' InvokeAsync expects results as an object array, so the single Message is wrapped as
        ''' element zero; that array reaches the event arguments built in the completed handler.
        ''' </summary>
        Private Function OnEndGetActivityApprovalList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetActivityApprovalList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' ClientBase passes an InvokeAsyncCompletedEventArgs as state. It posts this callback
        ''' through the synchronization context captured when InvokeAsync started, so on a UI thread
        ''' the event is raised on that thread.
        ''' </summary>
        Private Sub OnGetActivityApprovalListCompleted(ByVal state As Object)
            ' GetActivityApprovalListCompletedEvent is the backing field Visual Basic creates for
            ' the event; checking it skips building event arguments when nobody listens.
            If (Not (Me.GetActivityApprovalListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService).InvokeAsyncCompletedEventArgs)
                ' Error holds the exception when the call failed, and Cancelled reports
                ' cancellation; the results array from OnEndGetActivityApprovalList and the
                ' caller's userState pass through unchanged.
                RaiseEvent GetActivityApprovalListCompleted(Me, New GetActivityApprovalListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the call with no user state, so handlers receive Nothing as UserState.
        ''' </summary>
        Public Overloads Sub GetActivityApprovalListAsync()
            Me.GetActivityApprovalListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back in the event arguments, which lets a caller tell apart several
        ''' overlapping calls on one client. Each delegate is created once and kept for this
        ''' instance.
        ''' </summary>
        Public Overloads Sub GetActivityApprovalListAsync(ByVal userState As Object)
            If (Me.onBeginGetActivityApprovalListDelegate Is Nothing) Then
                Me.onBeginGetActivityApprovalListDelegate = AddressOf Me.OnBeginGetActivityApprovalList
            End If
            If (Me.onEndGetActivityApprovalListDelegate Is Nothing) Then
                Me.onEndGetActivityApprovalListDelegate = AddressOf Me.OnEndGetActivityApprovalList
            End If
            If (Me.onGetActivityApprovalListCompletedDelegate Is Nothing) Then
                Me.onGetActivityApprovalListCompletedDelegate = AddressOf Me.OnGetActivityApprovalListCompleted
            End If
            ' The second argument is the input array for OnBeginGetActivityApprovalList, and
            ' Nothing suffices because the operation has no parameters. InvokeAsync returns at
            ' once, and the result arrives later through GetActivityApprovalListCompleted.
            MyBase.InvokeAsync(Me.onBeginGetActivityApprovalListDelegate, Nothing, Me.onEndGetActivityApprovalListDelegate, Me.onGetActivityApprovalListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' GetCmbApprovalList mirrors the GetActivityApprovalList members above, differing only in
        ''' the channel operation and event it uses; this form blocks on the channel until the
        ''' Message arrives.
        ''' </summary>
        Function GetCmbApprovalList() As System.ServiceModel.Channels.Message Implements BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService.GetCmbApprovalList
            Return MyBase.Channel.GetCmbApprovalList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetCmbApprovalList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService.BeginGetCmbApprovalList
            Return MyBase.Channel.BeginGetCmbApprovalList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Throws when the call failed, so callers of the Begin/End pair handle errors here rather
        ''' than in Begin.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndGetCmbApprovalList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService.EndGetCmbApprovalList
            Return MyBase.Channel.EndGetCmbApprovalList(result)
        End Function
        
        Private Function OnBeginGetCmbApprovalList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetCmbApprovalList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Element zero of this array becomes the Message that GetCmbApprovalListCompleted handlers
        ''' receive.
        ''' </summary>
        Private Function OnEndGetCmbApprovalList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetCmbApprovalList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs after ClientBase posts the completion; if no handler is attached at that moment,
        ''' the result, including any error, is reported nowhere.
        ''' </summary>
        Private Sub OnGetCmbApprovalListCompleted(ByVal state As Object)
            If (Not (Me.GetCmbApprovalListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCmbApprovalListCompleted(Me, New GetCmbApprovalListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetCmbApprovalListAsync()
            Me.GetCmbApprovalListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Wires the three delegates lazily, then hands them to InvokeAsync with Nothing for
        ''' inputs, because GetCmbApprovalList takes no parameters.
        ''' </summary>
        Public Overloads Sub GetCmbApprovalListAsync(ByVal userState As Object)
            If (Me.onBeginGetCmbApprovalListDelegate Is Nothing) Then
                Me.onBeginGetCmbApprovalListDelegate = AddressOf Me.OnBeginGetCmbApprovalList
            End If
            If (Me.onEndGetCmbApprovalListDelegate Is Nothing) Then
                Me.onEndGetCmbApprovalListDelegate = AddressOf Me.OnEndGetCmbApprovalList
            End If
            If (Me.onGetCmbApprovalListCompletedDelegate Is Nothing) Then
                Me.onGetCmbApprovalListCompletedDelegate = AddressOf Me.OnGetCmbApprovalListCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetCmbApprovalListDelegate, Nothing, Me.onEndGetCmbApprovalListDelegate, Me.onGetCmbApprovalListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' GetCmbUserList gets the same three-way exposure as the operations above; the blocking
        ''' form waits on the channel for the reply Message.
        ''' </summary>
        Function GetCmbUserList() As System.ServiceModel.Channels.Message Implements BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService.GetCmbUserList
            Return MyBase.Channel.GetCmbUserList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetCmbUserList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService.BeginGetCmbUserList
            Return MyBase.Channel.BeginGetCmbUserList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndGetCmbUserList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService.EndGetCmbUserList
            Return MyBase.Channel.EndGetCmbUserList(result)
        End Function
        
        Private Function OnBeginGetCmbUserList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetCmbUserList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Calling EndGetCmbUserList inside the end delegate is what surfaces a failure;
        ''' InvokeAsync catches it and places it in the Error property of the completion arguments.
        ''' </summary>
        Private Function OnEndGetCmbUserList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetCmbUserList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' The cast holds because ClientBase supplies InvokeAsyncCompletedEventArgs as the state of
        ''' the completion callback it posts.
        ''' </summary>
        Private Sub OnGetCmbUserListCompleted(ByVal state As Object)
            If (Not (Me.GetCmbUserListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCmbUserListCompleted(Me, New GetCmbUserListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetCmbUserListAsync()
            Me.GetCmbUserListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is echoed back to GetCmbUserListCompleted handlers; the delegates are built on
        ''' the first call and reused afterward.
        ''' </summary>
        Public Overloads Sub GetCmbUserListAsync(ByVal userState As Object)
            If (Me.onBeginGetCmbUserListDelegate Is Nothing) Then
                Me.onBeginGetCmbUserListDelegate = AddressOf Me.OnBeginGetCmbUserList
            End If
            If (Me.onEndGetCmbUserListDelegate Is Nothing) Then
                Me.onEndGetCmbUserListDelegate = AddressOf Me.OnEndGetCmbUserList
            End If
            If (Me.onGetCmbUserListCompletedDelegate Is Nothing) Then
                Me.onGetCmbUserListCompletedDelegate = AddressOf Me.OnGetCmbUserListCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetCmbUserListDelegate, Nothing, Me.onEndGetCmbUserListDelegate, Me.onGetCmbUserListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking form of GetActivityApprovalUserList, passing the channel's reply Message
        ''' straight back.
        ''' </summary>
        Function GetActivityApprovalUserList() As System.ServiceModel.Channels.Message Implements BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService.GetActivityApprovalUserList
            Return MyBase.Channel.GetActivityApprovalUserList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetActivityApprovalUserList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService.BeginGetActivityApprovalUserList
            Return MyBase.Channel.BeginGetActivityApprovalUserList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndGetActivityApprovalUserList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService.EndGetActivityApprovalUserList
            Return MyBase.Channel.EndGetActivityApprovalUserList(result)
        End Function
        
        ''' <summary>
        ''' Ignores inValues as the other begin adapters do, since the operation has no input.
        ''' </summary>
        Private Function OnBeginGetActivityApprovalUserList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetActivityApprovalUserList(callback, asyncState)
        End Function
        
        Private Function OnEndGetActivityApprovalUserList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetActivityApprovalUserList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Converts the base completion arguments into
        ''' GetActivityApprovalUserListCompletedEventArgs before raising the event, keeping results,
        ''' error, cancellation and user state.
        ''' </summary>
        Private Sub OnGetActivityApprovalUserListCompleted(ByVal state As Object)
            If (Not (Me.GetActivityApprovalUserListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetActivityApprovalUserListCompleted(Me, New GetActivityApprovalUserListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetActivityApprovalUserListAsync()
            Me.GetActivityApprovalUserListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Once the delegates exist, InvokeAsync begins the call without blocking and reports
        ''' through GetActivityApprovalUserListCompleted.
        ''' </summary>
        Public Overloads Sub GetActivityApprovalUserListAsync(ByVal userState As Object)
            If (Me.onBeginGetActivityApprovalUserListDelegate Is Nothing) Then
                Me.onBeginGetActivityApprovalUserListDelegate = AddressOf Me.OnBeginGetActivityApprovalUserList
            End If
            If (Me.onEndGetActivityApprovalUserListDelegate Is Nothing) Then
                Me.onEndGetActivityApprovalUserListDelegate = AddressOf Me.OnEndGetActivityApprovalUserList
            End If
            If (Me.onGetActivityApprovalUserListCompletedDelegate Is Nothing) Then
                Me.onGetActivityApprovalUserListCompletedDelegate = AddressOf Me.OnGetActivityApprovalUserListCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetActivityApprovalUserListDelegate, Nothing, Me.onEndGetActivityApprovalUserListDelegate, Me.onGetActivityApprovalUserListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' GetMultipleAssignmentList, the last of the five operations, is exposed the same way; the
        ''' blocking call returns the raw reply Message.
        ''' </summary>
        Function GetMultipleAssignmentList() As System.ServiceModel.Channels.Message Implements BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService.GetMultipleAssignmentList
            Return MyBase.Channel.GetMultipleAssignmentList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetMultipleAssignmentList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService.BeginGetMultipleAssignmentList
            Return MyBase.Channel.BeginGetMultipleAssignmentList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndGetMultipleAssignmentList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService.EndGetMultipleAssignmentList
            Return MyBase.Channel.EndGetMultipleAssignmentList(result)
        End Function
        
        ''' <summary>
        ''' Adapter with the BeginOperationDelegate signature; it forwards the callback and state to
        ''' BeginGetMultipleAssignmentList unchanged.
        ''' </summary>
        Private Function OnBeginGetMultipleAssignmentList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetMultipleAssignmentList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the reply Message as the single element of the results array; an exception from
        ''' EndGetMultipleAssignmentList propagates to InvokeAsync instead.
        ''' </summary>
        Private Function OnEndGetMultipleAssignmentList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetMultipleAssignmentList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetMultipleAssignmentListCompleted only when a handler is attached; otherwise the
        ''' finished call leaves no trace.
        ''' </summary>
        Private Sub OnGetMultipleAssignmentListCompleted(ByVal state As Object)
            If (Not (Me.GetMultipleAssignmentListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetMultipleAssignmentListCompleted(Me, New GetMultipleAssignmentListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetMultipleAssignmentListAsync()
            Me.GetMultipleAssignmentListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The first call builds and caches the begin, end and completed delegates. Every call then
        ''' starts the operation through InvokeAsync with no inputs and the given userState.
        ''' </summary>
        Public Overloads Sub GetMultipleAssignmentListAsync(ByVal userState As Object)
            If (Me.onBeginGetMultipleAssignmentListDelegate Is Nothing) Then
                Me.onBeginGetMultipleAssignmentListDelegate = AddressOf Me.OnBeginGetMultipleAssignmentList
            End If
            If (Me.onEndGetMultipleAssignmentListDelegate Is Nothing) Then
                Me.onEndGetMultipleAssignmentListDelegate = AddressOf Me.OnEndGetMultipleAssignmentList
            End If
            If (Me.onGetMultipleAssignmentListCompletedDelegate Is Nothing) Then
                Me.onGetMultipleAssignmentListCompletedDelegate = AddressOf Me.OnGetMultipleAssignmentListCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetMultipleAssignmentListDelegate, Nothing, Me.onEndGetMultipleAssignmentListDelegate, Me.onGetMultipleAssignmentListCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
