' Wraps a remote service whose four operations take no input and each return a raw WCF Message
' rather than a typed result. Each operation can be called three ways: a blocking call, a
' Begin/End pair that the caller must match up, or an event-based Async call. The Async call hands
' three private callbacks to ClientBase.InvokeAsync, which runs Begin, then End, then posts the
' completion callback that raises the matching Completed event. The only per-instance state is the
' set of cached callback delegates, filled on the first Async call of each operation and reused
' after that.
Option Strict On
Option Explicit On


Namespace BPM00200StreamingServiceRef
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class BPM00200StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of BPM00200Front.BPM00200StreamingServiceRef.IBPM00200StreamingService)
        Implements BPM00200Front.BPM00200StreamingServiceRef.IBPM00200StreamingService
        
        ''' <summary>
        ''' Delegate cache for the Async path. It is Nothing until the first GetTenantListAsync call
        ''' assigns it and is never cleared, so later calls reuse the same delegate instance.
        ''' </summary>
        Private onBeginGetTenantListDelegate As BeginOperationDelegate
        
        Private onEndGetTenantListDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Run by InvokeAsync through the synchronization context that was current when the call
        ''' started, so in a UI application the Completed event arrives on the thread that began the
        ''' call.
        ''' </summary>
        Private onGetTenantListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetTenantPropertyListDelegate As BeginOperationDelegate
        
        Private onEndGetTenantPropertyListDelegate As EndOperationDelegate
        
        Private onGetTenantPropertyListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetTenantDocListDelegate As BeginOperationDelegate
        
        Private onEndGetTenantDocListDelegate As EndOperationDelegate
        
        Private onGetTenantDocListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetCmbPropertyDelegate As BeginOperationDelegate
        
        Private onEndGetCmbPropertyDelegate As EndOperationDelegate
        
        Private onGetCmbPropertyCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Takes the endpoint for the service contract from the application configuration file.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks a named endpoint element from configuration, which is useful when several are
        ''' defined for this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the binding from the named configuration entry but replaces its address with the
        ''' given URI string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file: binding and address are supplied entirely in code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised only from OnGetTenantListCompleted, and only if a handler is attached when the
        ''' reply arrives; a handler added after completion does not see that call.
        ''' </summary>
        Public Event GetTenantListCompleted As System.EventHandler(Of GetTenantListCompletedEventArgs)
        
        Public Event GetTenantPropertyListCompleted As System.EventHandler(Of GetTenantPropertyListCompletedEventArgs)
        
        Public Event GetTenantDocListCompleted As System.EventHandler(Of GetTenantDocListCompletedEventArgs)
        
        Public Event GetCmbPropertyCompleted As System.EventHandler(Of GetCmbPropertyCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks until the whole reply Message is returned. A Message body can be read only once,
        ''' so the caller must not read it again or pass it on after consuming it.
        ''' </summary>
        Public Function GetTenantList() As System.ServiceModel.Channels.Message Implements BPM00200Front.BPM00200StreamingServiceRef.IBPM00200StreamingService.GetTenantList
            Return MyBase.Channel.GetTenantList
        End Function
        
        ''' <summary>
        ''' Starts the call without blocking. The IAsyncResult it returns must be passed to
        ''' EndGetTenantList to get the Message or to surface a failure.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetTenantList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00200Front.BPM00200StreamingServiceRef.IBPM00200StreamingService.BeginGetTenantList
            Return MyBase.Channel.BeginGetTenantList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetTenantList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPM00200Front.BPM00200StreamingServiceRef.IBPM00200StreamingService.EndGetTenantList
            Return MyBase.Channel.EndGetTenantList(result)
        End Function
        
        ''' <summary>
        ''' Adapter with the signature InvokeAsync expects. inValues is ignored because the
        ''' operation has no parameters, and InvokeAsync is given Nothing for it.
        ''' </summary>
        Private Function OnBeginGetTenantList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetTenantList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Puts the single return value into a one-element array. That array becomes e.Results in
        ''' OnGetTenantListCompleted, so the reply must stay at index 0.
        ''' </summary>
        Private Function OnEndGetTenantList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetTenantList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' The state argument is the InvokeAsyncCompletedEventArgs built by ClientBase. When End
        ''' threw, its Error holds the exception and Results carries no reply.
        ''' </summary>
        Private Sub OnGetTenantListCompleted(ByVal state As Object)
            ' GetTenantListCompletedEvent is the backing delegate Visual Basic creates for the
            ' event. Testing it skips the cast and the allocation when nobody listens.
            If (Not (Me.GetTenantListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00200Front.BPM00200StreamingServiceRef.IBPM00200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00200Front.BPM00200StreamingServiceRef.IBPM00200StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetTenantListCompleted(Me, New GetTenantListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same as the overload below with no user state; use the other overload to tell apart
        ''' overlapping calls in the handler.
        ''' </summary>
        Public Overloads Sub GetTenantListAsync()
            Me.GetTenantListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once. The reply, or an error, is delivered only through the
        ''' GetTenantListCompleted event.
        ''' </summary>
        Public Overloads Sub GetTenantListAsync(ByVal userState As Object)
            ' The three delegates are created on first use and then kept in fields so that
            ' repeated calls do not allocate new ones.
            If (Me.onBeginGetTenantListDelegate Is Nothing) Then
                Me.onBeginGetTenantListDelegate = AddressOf Me.OnBeginGetTenantList
            End If
            If (Me.onEndGetTenantListDelegate Is Nothing) Then
                Me.onEndGetTenantListDelegate = AddressOf Me.OnEndGetTenantList
            End If
            If (Me.onGetTenantListCompletedDelegate Is Nothing) Then
                Me.onGetTenantListCompletedDelegate = AddressOf Me.OnGetTenantListCompleted
            End If
            ' Nothing is passed as the input array because the operation has no parameters.
            ' userState is returned unchanged in the event args.
            MyBase.InvokeAsync(Me.onBeginGetTenantListDelegate, Nothing, Me.onEndGetTenantListDelegate, Me.onGetTenantListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call with the same shape as GetTenantList; the returned Message can be read
        ''' only once.
        ''' </summary>
        Public Function GetTenantPropertyList() As System.ServiceModel.Channels.Message Implements BPM00200Front.BPM00200StreamingServiceRef.IBPM00200StreamingService.GetTenantPropertyList
            Return MyBase.Channel.GetTenantPropertyList
        End Function
        
        ''' <summary>
        ''' Must be paired with EndGetTenantPropertyList on the same IAsyncResult.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetTenantPropertyList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00200Front.BPM00200StreamingServiceRef.IBPM00200StreamingService.BeginGetTenantPropertyList
            Return MyBase.Channel.BeginGetTenantPropertyList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetTenantPropertyList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPM00200Front.BPM00200StreamingServiceRef.IBPM00200StreamingService.EndGetTenantPropertyList
            Return MyBase.Channel.EndGetTenantPropertyList(result)
        End Function
        
        Private Function OnBeginGetTenantPropertyList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetTenantPropertyList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Index 0 of this array is what GetTenantPropertyListCompletedEventArgs receives as its
        ''' results.
        ''' </summary>
        Private Function OnEndGetTenantPropertyList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetTenantPropertyList(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetTenantPropertyListCompleted(ByVal state As Object)
            ' Skips the work when no handler is attached to GetTenantPropertyListCompleted.
            If (Not (Me.GetTenantPropertyListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00200Front.BPM00200StreamingServiceRef.IBPM00200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00200Front.BPM00200StreamingServiceRef.IBPM00200StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetTenantPropertyListCompleted(Me, New GetTenantPropertyListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetTenantPropertyListAsync()
            Me.GetTenantPropertyListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy-delegate and InvokeAsync path as GetTenantListAsync; the result
        ''' comes back through the GetTenantPropertyListCompleted event.
        ''' </summary>
        Public Overloads Sub GetTenantPropertyListAsync(ByVal userState As Object)
            If (Me.onBeginGetTenantPropertyListDelegate Is Nothing) Then
                Me.onBeginGetTenantPropertyListDelegate = AddressOf Me.OnBeginGetTenantPropertyList
            End If
            If (Me.onEndGetTenantPropertyListDelegate Is Nothing) Then
                Me.onEndGetTenantPropertyListDelegate = AddressOf Me.OnEndGetTenantPropertyList
            End If
            If (Me.onGetTenantPropertyListCompletedDelegate Is Nothing) Then
                Me.onGetTenantPropertyListCompletedDelegate = AddressOf Me.OnGetTenantPropertyListCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetTenantPropertyListDelegate, Nothing, Me.onEndGetTenantPropertyListDelegate, Me.onGetTenantPropertyListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call returning the reply as a raw Message that can be consumed once.
        ''' </summary>
        Public Function GetTenantDocList() As System.ServiceModel.Channels.Message Implements BPM00200Front.BPM00200StreamingServiceRef.IBPM00200StreamingService.GetTenantDocList
            Return MyBase.Channel.GetTenantDocList
        End Function
        
        ''' <summary>
        ''' Must be paired with EndGetTenantDocList on the same IAsyncResult; exceptions from the
        ''' call come out of End.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetTenantDocList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00200Front.BPM00200StreamingServiceRef.IBPM00200StreamingService.BeginGetTenantDocList
            Return MyBase.Channel.BeginGetTenantDocList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetTenantDocList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPM00200Front.BPM00200StreamingServiceRef.IBPM00200StreamingService.EndGetTenantDocList
            Return MyBase.Channel.EndGetTenantDocList(result)
        End Function
        
        Private Function OnBeginGetTenantDocList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetTenantDocList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the reply as element 0 so that OnGetTenantDocListCompleted can forward it as
        ''' e.Results.
        ''' </summary>
        Private Function OnEndGetTenantDocList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetTenantDocList(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetTenantDocListCompleted(ByVal state As Object)
            ' Skips the cast when no handler is attached to GetTenantDocListCompleted.
            If (Not (Me.GetTenantDocListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00200Front.BPM00200StreamingServiceRef.IBPM00200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00200Front.BPM00200StreamingServiceRef.IBPM00200StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetTenantDocListCompleted(Me, New GetTenantDocListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetTenantDocListAsync()
            Me.GetTenantDocListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking form; the delegates are created once per client and the outcome arrives
        ''' through GetTenantDocListCompleted.
        ''' </summary>
        Public Overloads Sub GetTenantDocListAsync(ByVal userState As Object)
            If (Me.onBeginGetTenantDocListDelegate Is Nothing) Then
                Me.onBeginGetTenantDocListDelegate = AddressOf Me.OnBeginGetTenantDocList
            End If
            If (Me.onEndGetTenantDocListDelegate Is Nothing) Then
                Me.onEndGetTenantDocListDelegate = AddressOf Me.OnEndGetTenantDocList
            End If
            If (Me.onGetTenantDocListCompletedDelegate Is Nothing) Then
                Me.onGetTenantDocListCompletedDelegate = AddressOf Me.OnGetTenantDocListCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetTenantDocListDelegate, Nothing, Me.onEndGetTenantDocListDelegate, Me.onGetTenantDocListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call; like the other three operations it takes no input and returns an unread
        ''' Message.
        ''' </summary>
        Public Function GetCmbProperty() As System.ServiceModel.Channels.Message Implements BPM00200Front.BPM00200StreamingServiceRef.IBPM00200StreamingService.GetCmbProperty
            Return MyBase.Channel.GetCmbProperty
        End Function
        
        ''' <summary>
        ''' Must be paired with EndGetCmbProperty on the same IAsyncResult.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCmbProperty(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00200Front.BPM00200StreamingServiceRef.IBPM00200StreamingService.BeginGetCmbProperty
            Return MyBase.Channel.BeginGetCmbProperty(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCmbProperty(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPM00200Front.BPM00200StreamingServiceRef.IBPM00200StreamingService.EndGetCmbProperty
            Return MyBase.Channel.EndGetCmbProperty(result)
        End Function
        
        Private Function OnBeginGetCmbProperty(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetCmbProperty(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Single-element result array read at index 0 by GetCmbPropertyCompletedEventArgs.
        ''' </summary>
        Private Function OnEndGetCmbProperty(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetCmbProperty(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetCmbPropertyCompleted(ByVal state As Object)
            ' Skips the work when no handler is attached to GetCmbPropertyCompleted.
            If (Not (Me.GetCmbPropertyCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00200Front.BPM00200StreamingServiceRef.IBPM00200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00200Front.BPM00200StreamingServiceRef.IBPM00200StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCmbPropertyCompleted(Me, New GetCmbPropertyCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetCmbPropertyAsync()
            Me.GetCmbPropertyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-delegate and InvokeAsync sequence as the other Async methods; the outcome
        ''' arrives through GetCmbPropertyCompleted.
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
