' Client proxy for a streaming service whose three operations (getLogByReference, getLogByModule,
' getComboList) take no arguments and return a raw WCF Message. Each operation can be called in
' three ways: blocking, through Begin/End methods that forward to the channel, or through an
' XAsync method that raises a matching Completed event. On the event path, three delegates per
' operation are stored in fields and passed to ClientBase.InvokeAsync. InvokeAsync calls the
' OnBegin adapter, then the OnEnd adapter, and then posts the completion callback that raises the
' event. The Message in each result can be read only once.
Option Strict On
Option Explicit On


Namespace GSI01100StreamingServiceRef
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GSI01100StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of GSI01100Front.GSI01100StreamingServiceRef.IGSI01100StreamingService)
        Implements GSI01100Front.GSI01100StreamingServiceRef.IGSI01100StreamingService
        
        ''' <summary>
        ''' Adapter passed to InvokeAsync as the begin step. It stays Nothing until the first
        ''' getLogByReferenceAsync call and is reused after that.
        ''' </summary>
        Private onBegingetLogByReferenceDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' Adapter that ends the call and packs the reply for InvokeAsync.
        ''' </summary>
        Private onEndgetLogByReferenceDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Called through the synchronization context that was current when getLogByReferenceAsync
        ''' ran, so event handlers can run on that thread, such as a UI thread.
        ''' </summary>
        Private ongetLogByReferenceCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetLogByModuleDelegate As BeginOperationDelegate
        
        Private onEndgetLogByModuleDelegate As EndOperationDelegate
        
        Private ongetLogByModuleCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetComboListDelegate As BeginOperationDelegate
        
        Private onEndgetComboListDelegate As EndOperationDelegate
        
        Private ongetComboListCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Takes the endpoint from application configuration under the contract name given in the
        ''' interface's ServiceContract attribute.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the named configuration entry but replaces its address with remoteAddress.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file, because binding and address both come from the caller.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised only for calls started through getLogByReferenceAsync; calls made through
        ''' BegingetLogByReference report through their own callback instead.
        ''' </summary>
        Public Event getLogByReferenceCompleted As System.EventHandler(Of getLogByReferenceCompletedEventArgs)
        
        Public Event getLogByModuleCompleted As System.EventHandler(Of getLogByModuleCompletedEventArgs)
        
        Public Event getComboListCompleted As System.EventHandler(Of getComboListCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks until the reply arrives. A declared service fault is thrown here instead of
        ''' producing a result.
        ''' </summary>
        Public Function getLogByReference() As System.ServiceModel.Channels.Message Implements GSI01100Front.GSI01100StreamingServiceRef.IGSI01100StreamingService.getLogByReference
            Return Me.Channel.getLogByReference
        End Function
        
        ''' <summary>
        ''' The callback runs when the reply arrives. The caller must then pass the same
        ''' IAsyncResult to EndgetLogByReference.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetLogByReference(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSI01100Front.GSI01100StreamingServiceRef.IGSI01100StreamingService.BegingetLogByReference
            Return Me.Channel.BegingetLogByReference(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the reply Message or rethrows the failure of the call started by
        ''' BegingetLogByReference.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetLogByReference(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSI01100Front.GSI01100StreamingServiceRef.IGSI01100StreamingService.EndgetLogByReference
            Return Me.Channel.EndgetLogByReference(result)
        End Function
        
        ''' <summary>
        ''' inValues is ignored because the operation has no inputs, and getLogByReferenceAsync
        ''' passes Nothing for it.
        ''' </summary>
        Private Function OnBegingetLogByReference(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetLogByReference(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' InvokeAsync expects the outputs as an object array. The Message is its only element, and
        ''' the event args later read it from e.Results.
        ''' </summary>
        Private Function OnEndgetLogByReference(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetLogByReference(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Receives what InvokeAsync collected: results, error, cancel flag and user state.
        ''' </summary>
        Private Sub OngetLogByReferenceCompleted(ByVal state As Object)
            ' getLogByReferenceCompletedEvent is the event's hidden backing field. If no handler
            ' is attached, the result and any error are dropped without notice.
            If (Not (Me.getLogByReferenceCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync always posts its own
                ' InvokeAsyncCompletedEventArgs as the state.
                Dim e As System.ServiceModel.ClientBase(Of GSI01100Front.GSI01100StreamingServiceRef.IGSI01100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSI01100Front.GSI01100StreamingServiceRef.IGSI01100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getLogByReferenceCompleted(Me, New getLogByReferenceCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same as the overload below with no user state, so a handler cannot tell overlapping
        ''' calls apart by UserState.
        ''' </summary>
        Public Overloads Sub getLogByReferenceAsync()
            Me.getLogByReferenceAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Each delegate is created on first use only, so repeated calls reuse the same three
        ''' instances.
        ''' </summary>
        Public Overloads Sub getLogByReferenceAsync(ByVal userState As Object)
            If (Me.onBegingetLogByReferenceDelegate Is Nothing) Then
                Me.onBegingetLogByReferenceDelegate = AddressOf Me.OnBegingetLogByReference
            End If
            If (Me.onEndgetLogByReferenceDelegate Is Nothing) Then
                Me.onEndgetLogByReferenceDelegate = AddressOf Me.OnEndgetLogByReference
            End If
            If (Me.ongetLogByReferenceCompletedDelegate Is Nothing) Then
                Me.ongetLogByReferenceCompletedDelegate = AddressOf Me.OngetLogByReferenceCompleted
            End If
            ' Passes Nothing as inValues because the operation takes no parameters. userState
            ' comes back unchanged in the event args and lets a handler match a result to its
            ' call.
            MyBase.InvokeAsync(Me.onBegingetLogByReferenceDelegate, Nothing, Me.onEndgetLogByReferenceDelegate, Me.ongetLogByReferenceCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for the module log, following the same pattern as getLogByReference.
        ''' </summary>
        Public Function getLogByModule() As System.ServiceModel.Channels.Message Implements GSI01100Front.GSI01100StreamingServiceRef.IGSI01100StreamingService.getLogByModule
            Return Me.Channel.getLogByModule
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetLogByModule(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSI01100Front.GSI01100StreamingServiceRef.IGSI01100StreamingService.BegingetLogByModule
            Return Me.Channel.BegingetLogByModule(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetLogByModule(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSI01100Front.GSI01100StreamingServiceRef.IGSI01100StreamingService.EndgetLogByModule
            Return Me.Channel.EndgetLogByModule(result)
        End Function
        
        ''' <summary>
        ''' Ignores inValues, which getLogByModuleAsync always passes as Nothing.
        ''' </summary>
        Private Function OnBegingetLogByModule(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetLogByModule(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single Message reply in the one-element array that InvokeAsync expects.
        ''' </summary>
        Private Function OnEndgetLogByModule(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetLogByModule(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetLogByModuleCompleted(ByVal state As Object)
            ' Without a subscriber to getLogByModuleCompleted, the result and any error are
            ' dropped.
            If (Not (Me.getLogByModuleCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSI01100Front.GSI01100StreamingServiceRef.IGSI01100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSI01100Front.GSI01100StreamingServiceRef.IGSI01100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getLogByModuleCompleted(Me, New getLogByModuleCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getLogByModuleAsync()
            Me.getLogByModuleAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the delegates on first use, then starts the call. Completion raises
        ''' getLogByModuleCompleted with userState.
        ''' </summary>
        Public Overloads Sub getLogByModuleAsync(ByVal userState As Object)
            If (Me.onBegingetLogByModuleDelegate Is Nothing) Then
                Me.onBegingetLogByModuleDelegate = AddressOf Me.OnBegingetLogByModule
            End If
            If (Me.onEndgetLogByModuleDelegate Is Nothing) Then
                Me.onEndgetLogByModuleDelegate = AddressOf Me.OnEndgetLogByModule
            End If
            If (Me.ongetLogByModuleCompletedDelegate Is Nothing) Then
                Me.ongetLogByModuleCompletedDelegate = AddressOf Me.OngetLogByModuleCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetLogByModuleDelegate, Nothing, Me.onEndgetLogByModuleDelegate, Me.ongetLogByModuleCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for the combo list. The body of the returned Message must be read by the
        ''' caller.
        ''' </summary>
        Public Function getComboList() As System.ServiceModel.Channels.Message Implements GSI01100Front.GSI01100StreamingServiceRef.IGSI01100StreamingService.getComboList
            Return Me.Channel.getComboList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetComboList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSI01100Front.GSI01100StreamingServiceRef.IGSI01100StreamingService.BegingetComboList
            Return Me.Channel.BegingetComboList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetComboList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSI01100Front.GSI01100StreamingServiceRef.IGSI01100StreamingService.EndgetComboList
            Return Me.Channel.EndgetComboList(result)
        End Function
        
        Private Function OnBegingetComboList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetComboList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single Message reply in the one-element array that InvokeAsync expects.
        ''' </summary>
        Private Function OnEndgetComboList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetComboList(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetComboListCompleted(ByVal state As Object)
            ' Without a subscriber to getComboListCompleted, the result and any error are dropped.
            If (Not (Me.getComboListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSI01100Front.GSI01100StreamingServiceRef.IGSI01100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSI01100Front.GSI01100StreamingServiceRef.IGSI01100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getComboListCompleted(Me, New getComboListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getComboListAsync()
            Me.getComboListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same lazy delegate setup as the other two operations before calling
        ''' InvokeAsync.
        ''' </summary>
        Public Overloads Sub getComboListAsync(ByVal userState As Object)
            If (Me.onBegingetComboListDelegate Is Nothing) Then
                Me.onBegingetComboListDelegate = AddressOf Me.OnBegingetComboList
            End If
            If (Me.onEndgetComboListDelegate Is Nothing) Then
                Me.onEndgetComboListDelegate = AddressOf Me.OnEndgetComboList
            End If
            If (Me.ongetComboListCompletedDelegate Is Nothing) Then
                Me.ongetComboListCompletedDelegate = AddressOf Me.OngetComboListCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetComboListDelegate, Nothing, Me.onEndgetComboListDelegate, Me.ongetComboListCompletedDelegate, userState)
        End Sub
        
    End Class
    
End Namespace
