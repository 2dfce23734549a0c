' Client proxy that calls the remote sSetPasswordExpired operation through a WCF channel. It
' offers three calling styles. The blocking method and the Begin/End pair forward straight to
' ClientBase.Channel. The event-based sSetPasswordExpiredAsync hands three cached delegates to
' ClientBase.InvokeAsync: the begin delegate starts the call, the end delegate completes it, and
' the completion callback raises sSetPasswordExpiredCompleted on the synchronization context that
' was current when the call was made. The operation takes and returns nothing, so the only result
' a caller receives is an error or a cancel flag.
Option Strict On
Option Explicit On


Namespace GST0230ServiceRef
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GST0230ServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM01400Front.GST0230ServiceRef.IGST0230Service)
        Implements SAM01400Front.GST0230ServiceRef.IGST0230Service
        
        ''' <summary>
        ''' Created on the first async call and reused afterwards, so repeated calls do not allocate
        ''' new delegates.
        ''' </summary>
        Private onBeginsSetPasswordExpiredDelegate As BeginOperationDelegate
        
        Private onEndsSetPasswordExpiredDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Posted back through the caller's synchronization context by InvokeAsync, so handlers can
        ''' touch UI state when the call began on a UI thread.
        ''' </summary>
        Private onsSetPasswordExpiredCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the single client endpoint configured for this contract, and ClientBase throws if
        ''' none or several match.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks a named endpoint from configuration when more than one exists for this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the configured binding but replaces the endpoint address with the given string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration at all, because binding and address are both supplied in code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised once for each sSetPasswordExpiredAsync call. Its arguments carry only Error,
        ''' Cancelled and UserState, since the operation returns no data.
        ''' </summary>
        Public Event sSetPasswordExpiredCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Sub sSetPasswordExpired() Implements SAM01400Front.GST0230ServiceRef.IGST0230Service.sSetPasswordExpired
            ' Blocks until the server replies. A server-side fault is thrown here as an exception.
            MyBase.Channel.sSetPasswordExpired
        End Sub
        
        ''' <summary>
        ''' EditorBrowsable Advanced hides the Begin/End pair from default code completion, steering
        ''' callers to the event-based form.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginsSetPasswordExpired(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01400Front.GST0230ServiceRef.IGST0230Service.BeginsSetPasswordExpired
            Return MyBase.Channel.BeginsSetPasswordExpired(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndsSetPasswordExpired(ByVal result As System.IAsyncResult) Implements SAM01400Front.GST0230ServiceRef.IGST0230Service.EndsSetPasswordExpired
            MyBase.Channel.EndsSetPasswordExpired(result)
        End Sub
        
        ''' <summary>
        ''' inValues is ignored because the operation has no parameters. sSetPasswordExpiredAsync
        ''' passes Nothing for it.
        ''' </summary>
        Private Function OnBeginsSetPasswordExpired(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginsSetPasswordExpired(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing because there are no output values to hand to the completion callback.
        ''' Any exception thrown by the End call is reported through the completed event.
        ''' </summary>
        Private Function OnEndsSetPasswordExpired(ByVal result As System.IAsyncResult) As Object()
            Me.EndsSetPasswordExpired(result)
            Return Nothing
        End Function
        
        Private Sub OnsSetPasswordExpiredCompleted(ByVal state As Object)
            ' sSetPasswordExpiredCompletedEvent is the backing delegate field the VB compiler
            ' makes for the event, so this test skips building arguments when nobody has
            ' subscribed.
            If (Not (Me.sSetPasswordExpiredCompletedEvent) Is Nothing) Then
                ' InvokeAsync delivers its completion data as the state object, so the cast
                ' recovers the error, cancel flag and user state.
                Dim e As System.ServiceModel.ClientBase(Of SAM01400Front.GST0230ServiceRef.IGST0230Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01400Front.GST0230ServiceRef.IGST0230Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent sSetPasswordExpiredCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub sSetPasswordExpiredAsync()
            ' Passes Nothing as the user state, so handlers cannot tell overlapping calls apart.
            Me.sSetPasswordExpiredAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is returned unchanged in the completed event's arguments, which lets a caller
        ''' match each completion to the call that started it.
        ''' </summary>
        Public Sub sSetPasswordExpiredAsync(ByVal userState As Object)
            If (Me.onBeginsSetPasswordExpiredDelegate Is Nothing) Then
                Me.onBeginsSetPasswordExpiredDelegate = AddressOf Me.OnBeginsSetPasswordExpired
            End If
            If (Me.onEndsSetPasswordExpiredDelegate Is Nothing) Then
                Me.onEndsSetPasswordExpiredDelegate = AddressOf Me.OnEndsSetPasswordExpired
            End If
            If (Me.onsSetPasswordExpiredCompletedDelegate Is Nothing) Then
                Me.onsSetPasswordExpiredCompletedDelegate = AddressOf Me.OnsSetPasswordExpiredCompleted
            End If
            ' InvokeAsync calls the begin delegate now, runs the end delegate when the call
            ' finishes, then posts the completion delegate to the captured context. The Nothing
            ' argument is the empty input array.
            MyBase.InvokeAsync(Me.onBeginsSetPasswordExpiredDelegate, Nothing, Me.onEndsSetPasswordExpiredDelegate, Me.onsSetPasswordExpiredCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
