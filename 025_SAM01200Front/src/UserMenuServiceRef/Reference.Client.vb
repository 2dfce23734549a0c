' Client proxy for a remote user-menu service with three operations on a UserMenuDTO: fetch a
' record, save it under a CRUD mode, and delete it. Each operation can be called three ways: as a
' blocking call, as a Begin/End pair forwarded to the channel, or as an event-based XAsync method.
' On the event path, XAsync packs the arguments into an object array and hands three cached
' delegates to ClientBase.InvokeAsync. The On-Begin delegate unpacks the array and calls Begin,
' and the On-End delegate calls End and repacks the reply. The completion callback wraps the
' outcome in event args and raises the matching XCompleted event.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.ServiceModel

Namespace UserMenuServiceRef
    
    ''' <summary>
    ''' Event args handed to Svc_R_SaveCompleted handlers, carrying the saved entity returned by the
    ''' service along with any error, cancellation flag and caller state.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values as packed by OnEndSvc_R_Save; element 0 holds the UserMenuDTO. It may be
        ''' Nothing when the call failed, which Result guards against.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Error, cancellation and user state go to the base AsyncCompletedEventArgs, so Error,
        ''' Cancelled and UserState behave as in any event-based async pattern.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Read this only when Error is Nothing and Cancelled is False; otherwise it throws instead
        ''' of returning a value.
        ''' </summary>
        Public ReadOnly Property Result() As UserMenuDTO
            Get
                ' Throws TargetInvocationException wrapping Error if the call failed, or
                ' InvalidOperationException if it was cancelled, so the index below is only
                ' reached after a successful reply.
                Me.RaiseExceptionIfNecessary
                ' The service reply is the single element placed in the array by OnEndSvc_R_Save,
                ' so index 0 always refers to it.
                Return CType(Me.results(0),UserMenuDTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Proxy that implements the service contract by forwarding each call to the channel ClientBase
    ''' manages. It adds event-based async wrappers that raise their completion events through
    ''' ClientBase.InvokeAsync.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class UserMenuServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM01200Front.UserMenuServiceRef.IUserMenuService)
        Implements SAM01200Front.UserMenuServiceRef.IUserMenuService
        
        ''' <summary>
        ''' The delegates for each operation are created lazily by its XAsync method and then reused
        ''' on later calls from the same client instance.
        ''' </summary>
        Private onBeginSvc_R_GetRecordDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_GetRecordDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Invoked by InvokeAsync with an InvokeAsyncCompletedEventArgs as state once the call
        ''' finishes, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private onSvc_R_GetRecordCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginSvc_R_SaveDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_SaveDelegate As EndOperationDelegate
        
        Private onSvc_R_SaveCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginSvc_R_DeleteDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_DeleteDelegate As EndOperationDelegate
        
        Private onSvc_R_DeleteCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the single client endpoint configured for this contract in the application
        ''' configuration file.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the named endpoint element from configuration; the overloads below also override
        ''' its address with remoteAddress.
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
        ''' Builds the endpoint entirely in code from the given binding and address, without reading
        ''' endpoint configuration.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of Svc_R_GetRecordCompletedEventArgs)
        
        Public Event Svc_R_SaveCompleted As System.EventHandler(Of Svc_R_SaveCompletedEventArgs)
        
        Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks until the service replies; faults and communication errors surface as exceptions
        ''' thrown from the channel.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As UserMenuDTO) As UserMenuDTO Implements SAM01200Front.UserMenuServiceRef.IUserMenuService.Svc_R_GetRecord
            Return MyBase.Channel.Svc_R_GetRecord(poEntity)
        End Function
        
        ''' <summary>
        ''' Begin/End pair for callers using the IAsyncResult pattern; each BeginX must be matched
        ''' by its EndX to obtain the reply or the error.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As UserMenuDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.UserMenuServiceRef.IUserMenuService.BeginSvc_R_GetRecord
            Return MyBase.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As UserMenuDTO Implements SAM01200Front.UserMenuServiceRef.IUserMenuService.EndSvc_R_GetRecord
            Return MyBase.Channel.EndSvc_R_GetRecord(result)
        End Function
        
        ''' <summary>
        ''' Begin delegate for InvokeAsync; inValues is the array built in Svc_R_GetRecordAsync,
        ''' with the entity at index 0.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As UserMenuDTO = CType(inValues(0),UserMenuDTO)
            Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Runs when the call completes; an exception thrown by End is captured by InvokeAsync and
        ''' reported as the completion Error, not thrown to the caller.
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As UserMenuDTO = Me.EndSvc_R_GetRecord(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs on the synchronization context captured when the async call started, such as the UI
        ''' thread, so handlers can touch that context directly.
        ''' </summary>
        Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
            ' Svc_R_GetRecordCompletedEvent is the backing delegate of the event; when no handler
            ' is attached, the event args are not built at all.
            If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01200Front.UserMenuServiceRef.IUserMenuService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01200Front.UserMenuServiceRef.IUserMenuService).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes a Nothing user state, so handlers cannot tell concurrent calls apart by
        ''' UserState.
        ''' </summary>
        Public Sub Svc_R_GetRecordAsync(ByVal poEntity As UserMenuDTO)
            Me.Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once; the result arrives only through Svc_R_GetRecordCompleted, so attach a
        ''' handler before calling.
        ''' </summary>
        Public Sub Svc_R_GetRecordAsync(ByVal poEntity As UserMenuDTO, ByVal userState As Object)
            ' Each delegate is created on the first call only and then reused.
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
            End If
            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
            End If
            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
            End If
            ' The argument array order here must match the indexes read back in
            ' OnBeginSvc_R_GetRecord.
            MyBase.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' poCRUDMode tells the service which CRUD mode to save in; the returned DTO is the entity
        ''' as the service sends it back.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As UserMenuDTO, ByVal poCRUDMode As R_Common.eCRUDMode) As UserMenuDTO Implements SAM01200Front.UserMenuServiceRef.IUserMenuService.Svc_R_Save
            Return MyBase.Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Save(ByVal poEntity As UserMenuDTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.UserMenuServiceRef.IUserMenuService.BeginSvc_R_Save
            Return MyBase.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As UserMenuDTO Implements SAM01200Front.UserMenuServiceRef.IUserMenuService.EndSvc_R_Save
            Return MyBase.Channel.EndSvc_R_Save(result)
        End Function
        
        ''' <summary>
        ''' Unpacks the array built in Svc_R_SaveAsync: for example, {dto, mode} yields poEntity =
        ''' dto from index 0 and poCRUDMode = mode from index 1.
        ''' </summary>
        Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As UserMenuDTO = CType(inValues(0),UserMenuDTO)
            ' The enum travels boxed inside the object array and is unboxed back here.
            Dim poCRUDMode As R_Common.eCRUDMode = CType(inValues(1),R_Common.eCRUDMode)
            Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As UserMenuDTO = Me.EndSvc_R_Save(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Wraps e.Results, the one-element array from OnEndSvc_R_Save, in
        ''' Svc_R_SaveCompletedEventArgs so handlers read the saved entity through Result.
        ''' </summary>
        Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01200Front.UserMenuServiceRef.IUserMenuService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01200Front.UserMenuServiceRef.IUserMenuService).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same as the three-argument overload with a Nothing user state.
        ''' </summary>
        Public Sub Svc_R_SaveAsync(ByVal poEntity As UserMenuDTO, ByVal poCRUDMode As R_Common.eCRUDMode)
            Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub
        
        Public Sub Svc_R_SaveAsync(ByVal poEntity As UserMenuDTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal userState As Object)
            If (Me.onBeginSvc_R_SaveDelegate Is Nothing) Then
                Me.onBeginSvc_R_SaveDelegate = AddressOf Me.OnBeginSvc_R_Save
            End If
            If (Me.onEndSvc_R_SaveDelegate Is Nothing) Then
                Me.onEndSvc_R_SaveDelegate = AddressOf Me.OnEndSvc_R_Save
            End If
            If (Me.onSvc_R_SaveCompletedDelegate Is Nothing) Then
                Me.onSvc_R_SaveCompletedDelegate = AddressOf Me.OnSvc_R_SaveCompleted
            End If
            ' Entity first, then mode: swapping them would make the casts in OnBeginSvc_R_Save
            ' fail.
            MyBase.InvokeAsync(Me.onBeginSvc_R_SaveDelegate, New Object() {poEntity, poCRUDMode}, Me.onEndSvc_R_SaveDelegate, Me.onSvc_R_SaveCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Returns no value; success is signalled only by the absence of an exception.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As UserMenuDTO) Implements SAM01200Front.UserMenuServiceRef.IUserMenuService.Svc_R_Delete
            MyBase.Channel.Svc_R_Delete(poEntity)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Delete(ByVal poEntity As UserMenuDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.UserMenuServiceRef.IUserMenuService.BeginSvc_R_Delete
            Return MyBase.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements SAM01200Front.UserMenuServiceRef.IUserMenuService.EndSvc_R_Delete
            MyBase.Channel.EndSvc_R_Delete(result)
        End Sub
        
        Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As UserMenuDTO = CType(inValues(0),UserMenuDTO)
            Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Delete has no reply, so nothing is packed for the completion callback.
        ''' </summary>
        Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
            Me.EndSvc_R_Delete(result)
            ' The Nothing results array is safe because OnSvc_R_DeleteCompleted never reads
            ' e.Results.
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Delete handlers get a plain AsyncCompletedEventArgs, so they check only Error and
        ''' Cancelled.
        ''' </summary>
        Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01200Front.UserMenuServiceRef.IUserMenuService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01200Front.UserMenuServiceRef.IUserMenuService).InvokeAsyncCompletedEventArgs)
                ' e.Results is deliberately left out here, since OnEndSvc_R_Delete supplies no
                ' reply values.
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub Svc_R_DeleteAsync(ByVal poEntity As UserMenuDTO)
            Me.Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once; the outcome, including any error, is reported only through
        ''' Svc_R_DeleteCompleted.
        ''' </summary>
        Public Sub Svc_R_DeleteAsync(ByVal poEntity As UserMenuDTO, ByVal userState As Object)
            If (Me.onBeginSvc_R_DeleteDelegate Is Nothing) Then
                Me.onBeginSvc_R_DeleteDelegate = AddressOf Me.OnBeginSvc_R_Delete
            End If
            If (Me.onEndSvc_R_DeleteDelegate Is Nothing) Then
                Me.onEndSvc_R_DeleteDelegate = AddressOf Me.OnEndSvc_R_Delete
            End If
            If (Me.onSvc_R_DeleteCompletedDelegate Is Nothing) Then
                Me.onSvc_R_DeleteCompletedDelegate = AddressOf Me.OnSvc_R_DeleteCompleted
            End If
            ' The entity is the only argument and sits at index 0, which is what
            ' OnBeginSvc_R_Delete reads.
            MyBase.InvokeAsync(Me.onBeginSvc_R_DeleteDelegate, New Object() {poEntity}, Me.onEndSvc_R_DeleteDelegate, Me.onSvc_R_DeleteCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
