' Lets the front end fetch, save and delete a SAM02600DTO on a remote service in three ways:
' blocking calls, Begin/End pairs, and event-based Async methods. The blocking and Begin/End
' members forward straight to the channel held by ClientBase. Each Async method caches three
' delegates and passes them to ClientBase.InvokeAsync, with its arguments packed in an object
' array. InvokeAsync first calls the OnBegin delegate, which unpacks the array and starts the
' Begin call. It then calls the OnEnd delegate, which finishes the call and packs the reply, and
' finally posts the OnCompleted callback, which raises the matching Completed event. The only
' per-instance state is those cached delegate fields.
Option Strict On
Option Explicit On


Namespace SAM02600ServiceRef
    
    ''' <summary>
    ''' Client proxy for ISAM02600Service in which every interface member goes straight to
    ''' MyBase.Channel, so the connection settings come entirely from the constructor chosen below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class SAM02600ServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM02600Front.SAM02600ServiceRef.ISAM02600Service)
        Implements SAM02600Front.SAM02600ServiceRef.ISAM02600Service
        
        ''' <summary>
        ''' Cached adapter that InvokeAsync uses to start GetRecord; it is assigned on the first
        ''' Svc_R_GetRecordAsync call and reused afterwards, so repeated async calls do not allocate
        ''' new delegates.
        ''' </summary>
        Private onBeginSvc_R_GetRecordDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' Cached adapter that completes GetRecord and turns its reply into the one-element results
        ''' array that InvokeAsync expects.
        ''' </summary>
        Private onEndSvc_R_GetRecordDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Cached callback that InvokeAsync posts back to the caller's synchronization context once
        ''' GetRecord finishes.
        ''' </summary>
        Private onSvc_R_GetRecordCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Save counterparts of the three GetRecord fields above, filled on the first
        ''' Svc_R_SaveAsync call.
        ''' </summary>
        Private onBeginSvc_R_SaveDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_SaveDelegate As EndOperationDelegate
        
        Private onSvc_R_SaveCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delete counterparts of the same three fields, filled on the first Svc_R_DeleteAsync
        ''' call.
        ''' </summary>
        Private onBeginSvc_R_DeleteDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_DeleteDelegate As EndOperationDelegate
        
        Private onSvc_R_DeleteCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the one client endpoint configured for this contract; the overloads below pick a
        ''' named endpoint, override its address, or supply binding and address in code without
        ''' configuration.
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
        
        '''<remarks/>
        Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of SAM02600Front.SAM02600ServiceRef.Svc_R_GetRecordCompletedEventArgs)
        
        '''<remarks/>
        Public Event Svc_R_SaveCompleted As System.EventHandler(Of SAM02600Front.SAM02600ServiceRef.Svc_R_SaveCompletedEventArgs)
        
        '''<remarks/>
        Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks until the service replies; a fault or communication failure surfaces here as an
        ''' exception rather than through an event.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As SAM02600Front.SAM02600ServiceRef.SAM02600DTO) As SAM02600Front.SAM02600ServiceRef.SAM02600DTO Implements SAM02600Front.SAM02600ServiceRef.ISAM02600Service.Svc_R_GetRecord
            Return MyBase.Channel.Svc_R_GetRecord(poEntity)
        End Function
        
        ''' <summary>
        ''' For callers that manage IAsyncResult themselves; EndSvc_R_GetRecord must be given the
        ''' IAsyncResult this call returned.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As SAM02600Front.SAM02600ServiceRef.SAM02600DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM02600Front.SAM02600ServiceRef.ISAM02600Service.BeginSvc_R_GetRecord
            Return MyBase.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM02600Front.SAM02600ServiceRef.SAM02600DTO Implements SAM02600Front.SAM02600ServiceRef.ISAM02600Service.EndSvc_R_GetRecord
            Return MyBase.Channel.EndSvc_R_GetRecord(result)
        End Function
        
        ''' <summary>
        ''' Runs inside InvokeAsync, where inValues is the array built in Svc_R_GetRecordAsync, so
        ''' index 0 must hold the DTO or the CType cast fails.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM02600Front.SAM02600ServiceRef.SAM02600DTO = CType(inValues(0),SAM02600Front.SAM02600ServiceRef.SAM02600DTO)
            Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the returned DTO as results(0), which Svc_R_GetRecordCompletedEventArgs receives
        ''' through e.Results; if EndSvc_R_GetRecord throws, InvokeAsync records the exception in
        ''' e.Error instead.
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM02600Front.SAM02600ServiceRef.SAM02600DTO = Me.EndSvc_R_GetRecord(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' InvokeAsync posts this to the synchronization context captured when the async call
        ''' began, so on a UI thread the handlers run on that thread. With no subscriber, the
        ''' outcome, including any error, is dropped silently.
        ''' </summary>
        Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM02600Front.SAM02600ServiceRef.ISAM02600Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM02600Front.SAM02600ServiceRef.ISAM02600Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload without user state, so e.UserState is Nothing in the Completed handler.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM02600Front.SAM02600ServiceRef.SAM02600DTO)
            Me.Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the three adapters on first use, then starts the call and returns at once; the
        ''' result arrives only through Svc_R_GetRecordCompleted. userState is passed through
        ''' unchanged so a handler can tell concurrent calls apart.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM02600Front.SAM02600ServiceRef.SAM02600DTO, ByVal userState As Object)
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
            End If
            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
            End If
            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
            End If
            ' OnBeginSvc_R_GetRecord unpacks this argument array, so its element order must match
            ' the indices read there.
            MyBase.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards both the DTO and the CRUD mode to the service and returns the DTO from its
        ''' reply.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As SAM02600Front.SAM02600ServiceRef.SAM02600DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM02600Front.SAM02600ServiceRef.SAM02600DTO Implements SAM02600Front.SAM02600ServiceRef.ISAM02600Service.Svc_R_Save
            Return MyBase.Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Save(ByVal poEntity As SAM02600Front.SAM02600ServiceRef.SAM02600DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM02600Front.SAM02600ServiceRef.ISAM02600Service.BeginSvc_R_Save
            Return MyBase.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM02600Front.SAM02600ServiceRef.SAM02600DTO Implements SAM02600Front.SAM02600ServiceRef.ISAM02600Service.EndSvc_R_Save
            Return MyBase.Channel.EndSvc_R_Save(result)
        End Function
        
        ''' <summary>
        ''' Reads the DTO from inValues(0) and the mode from inValues(1); Svc_R_SaveAsync packs them
        ''' as {poEntity, poCRUDMode}, and swapping that order would make a CType cast throw.
        ''' </summary>
        Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM02600Front.SAM02600ServiceRef.SAM02600DTO = CType(inValues(0),SAM02600Front.SAM02600ServiceRef.SAM02600DTO)
            Dim poCRUDMode As R_Common.eCRUDMode = CType(inValues(1),R_Common.eCRUDMode)
            Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM02600Front.SAM02600ServiceRef.SAM02600DTO = Me.EndSvc_R_Save(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Works like OnSvc_R_GetRecordCompleted but raises Svc_R_SaveCompleted, using the results
        ''' array produced by OnEndSvc_R_Save.
        ''' </summary>
        Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM02600Front.SAM02600ServiceRef.ISAM02600Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM02600Front.SAM02600ServiceRef.ISAM02600Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload without user state, so the Completed handler sees Nothing as e.UserState.
        ''' </summary>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As SAM02600Front.SAM02600ServiceRef.SAM02600DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
            Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Example: calling with (dto, mode, token) builds {dto, mode}; OnBeginSvc_R_Save reads
        ''' them back at indices 0 and 1, and the Completed handler later receives token as
        ''' e.UserState.
        ''' </summary>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As SAM02600Front.SAM02600ServiceRef.SAM02600DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal userState As Object)
            If (Me.onBeginSvc_R_SaveDelegate Is Nothing) Then
                Me.onBeginSvc_R_SaveDelegate = AddressOf Me.OnBeginSvc_R_Save
            End If
            If (Me.onEndSvc_R_SaveDelegate Is Nothing) Then
                Me.onEndSvc_R_SaveDelegate = AddressOf Me.OnEndSvc_R_Save
            End If
            If (Me.onSvc_R_SaveCompletedDelegate Is Nothing) Then
                Me.onSvc_R_SaveCompletedDelegate = AddressOf Me.OnSvc_R_SaveCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginSvc_R_SaveDelegate, New Object() {poEntity, poCRUDMode}, Me.onEndSvc_R_SaveDelegate, Me.onSvc_R_SaveCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking delete with no return value; the delete succeeded only if this returns without
        ''' an exception.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As SAM02600Front.SAM02600ServiceRef.SAM02600DTO) Implements SAM02600Front.SAM02600ServiceRef.ISAM02600Service.Svc_R_Delete
            MyBase.Channel.Svc_R_Delete(poEntity)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Delete(ByVal poEntity As SAM02600Front.SAM02600ServiceRef.SAM02600DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM02600Front.SAM02600ServiceRef.ISAM02600Service.BeginSvc_R_Delete
            Return MyBase.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements SAM02600Front.SAM02600ServiceRef.ISAM02600Service.EndSvc_R_Delete
            MyBase.Channel.EndSvc_R_Delete(result)
        End Sub
        
        ''' <summary>
        ''' Unpacks the single DTO that Svc_R_DeleteAsync placed at inValues(0).
        ''' </summary>
        Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM02600Front.SAM02600ServiceRef.SAM02600DTO = CType(inValues(0),SAM02600Front.SAM02600ServiceRef.SAM02600DTO)
            Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing instead of an array because delete has no reply value and
        ''' OnSvc_R_DeleteCompleted never reads e.Results.
        ''' </summary>
        Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
            Me.EndSvc_R_Delete(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Raises a plain AsyncCompletedEventArgs carrying only the error, cancellation flag and
        ''' user state, since there is no result to expose.
        ''' </summary>
        Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM02600Front.SAM02600ServiceRef.ISAM02600Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM02600Front.SAM02600ServiceRef.ISAM02600Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As SAM02600Front.SAM02600ServiceRef.SAM02600DTO)
            Me.Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches its delegates in the same way as the other Async methods; the caller learns of
        ''' success or failure only through Svc_R_DeleteCompleted and e.Error.
        ''' </summary>
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As SAM02600Front.SAM02600ServiceRef.SAM02600DTO, ByVal userState As Object)
            If (Me.onBeginSvc_R_DeleteDelegate Is Nothing) Then
                Me.onBeginSvc_R_DeleteDelegate = AddressOf Me.OnBeginSvc_R_Delete
            End If
            If (Me.onEndSvc_R_DeleteDelegate Is Nothing) Then
                Me.onEndSvc_R_DeleteDelegate = AddressOf Me.OnEndSvc_R_Delete
            End If
            If (Me.onSvc_R_DeleteCompletedDelegate Is Nothing) Then
                Me.onSvc_R_DeleteCompletedDelegate = AddressOf Me.OnSvc_R_DeleteCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginSvc_R_DeleteDelegate, New Object() {poEntity}, Me.onEndSvc_R_DeleteDelegate, Me.onSvc_R_DeleteCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
