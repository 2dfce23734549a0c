' Client proxy for a service contract with four operations: Svc_R_GetRecord, Svc_R_Save,
' Svc_R_Delete and ActiveInactive. Each operation comes in three forms: a blocking call, a
' Begin/End pair, and an event-based ...Async method. Blocking calls and Begin/End pairs forward
' straight to the channel that ClientBase supplies. Each ...Async method creates three delegates
' on first use, caches them, and passes them with its packed arguments to ClientBase.InvokeAsync.
' InvokeAsync calls the On-Begin adapter, then the On-End adapter to collect results, and finally
' posts the On-...Completed callback that raises the matching public event. The order of the
' packed argument array must match the indices each On-Begin adapter reads back.
Option Strict On
Option Explicit On

Namespace BPM00100ServiceRef
''' <summary>
''' Pick one calling style per call. With the event-based style, attach a handler before calling
''' ...Async, because a completion with no subscribers is dropped without notice.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Public Class BPM00100ServiceClient
    Inherits System.ServiceModel.ClientBase(Of BPM00100Front.BPM00100ServiceRef.IBPM00100Service)
    Implements BPM00100Front.BPM00100ServiceRef.IBPM00100Service
    
    ''' <summary>
    ''' Begin adapter for Svc_R_GetRecordAsync. It stays Nothing until the first async call on this
    ''' instance and is then reused for every later call. The same pattern holds for each Begin, End
    ''' and Completed delegate field below.
    ''' </summary>
    Private onBeginSvc_R_GetRecordDelegate As BeginOperationDelegate
    
    ''' <summary>
    ''' Turns the EndSvc_R_GetRecord result into the one-element array that InvokeAsync passes on as
    ''' Results.
    ''' </summary>
    Private onEndSvc_R_GetRecordDelegate As EndOperationDelegate
    
    ''' <summary>
    ''' Callback that InvokeAsync posts, with an InvokeAsyncCompletedEventArgs as its state, once
    ''' the call has finished, failed or been cancelled.
    ''' </summary>
    Private onSvc_R_GetRecordCompletedDelegate As System.Threading.SendOrPostCallback
    
    Private onBeginSvc_R_SaveDelegate As BeginOperationDelegate
    
    Private onEndSvc_R_SaveDelegate As EndOperationDelegate
    
    Private onSvc_R_SaveCompletedDelegate As System.Threading.SendOrPostCallback
    
    Private onBeginSvc_R_DeleteDelegate As BeginOperationDelegate
    
    Private onEndSvc_R_DeleteDelegate As EndOperationDelegate
    
    ''' <summary>
    ''' Completion callback for delete; unlike the other three, its event carries no result value.
    ''' </summary>
    Private onSvc_R_DeleteCompletedDelegate As System.Threading.SendOrPostCallback
    
    Private onBeginActiveInactiveDelegate As BeginOperationDelegate
    
    Private onEndActiveInactiveDelegate As EndOperationDelegate
    
    Private onActiveInactiveCompletedDelegate As System.Threading.SendOrPostCallback
    
    '''<summary>
    '''Occurs when the Svc_R_GetRecord operation completes.
    '''</summary>
    Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of Svc_R_GetRecordCompletedEventArgs)
    
    '''<summary>
    '''Occurs when the Svc_R_Save operation completes.
    '''</summary>
    Public Event Svc_R_SaveCompleted As System.EventHandler(Of Svc_R_SaveCompletedEventArgs)
    
    '''<summary>
    '''Occurs when the Svc_R_Delete operation completes.
    '''</summary>
    Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<summary>
    '''Occurs when the ActiveInactive operation completes.
    '''</summary>
    Public Event ActiveInactiveCompleted As System.EventHandler(Of ActiveInactiveCompletedEventArgs)
    
    ''' <summary>
    ''' Uses the one client endpoint in the application configuration for this contract; ClientBase
    ''' throws if it cannot pick a single endpoint.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Selects an endpoint element from configuration by its name.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String)
        MyBase.New(endpointConfigurationName)
    End Sub
    
    ''' <summary>
    ''' Takes binding and behaviour from the named configuration but replaces its address with the
    ''' given URI string.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Builds the proxy entirely in code, without reading any endpoint configuration.
    ''' </summary>
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Blocks until the reply arrives; faults and communication errors are thrown to the caller
    ''' instead of being reported through an event.
    ''' </summary>
    Public Function Svc_R_GetRecord(ByVal poEntity As BPM00100DTO) As BPM00100DTO Implements BPM00100Front.BPM00100ServiceRef.IBPM00100Service.Svc_R_GetRecord
        Return MyBase.Channel.Svc_R_GetRecord(poEntity)
    End Function
    
    ''' <summary>
    ''' This Begin/End pair is hidden from ordinary IntelliSense listings. The IAsyncResult returned
    ''' here must be passed to EndSvc_R_GetRecord to get the record or the error.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function BeginSvc_R_GetRecord(ByVal poEntity As BPM00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.BPM00100ServiceRef.IBPM00100Service.BeginSvc_R_GetRecord
        Return MyBase.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As BPM00100DTO Implements BPM00100Front.BPM00100ServiceRef.IBPM00100Service.EndSvc_R_GetRecord
        Return MyBase.Channel.EndSvc_R_GetRecord(result)
    End Function
    
    ''' <summary>
    ''' Adapter that InvokeAsync calls with the packed arguments; index 0 must hold the BPM00100DTO
    ''' that Svc_R_GetRecordAsync placed there.
    ''' </summary>
    Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim poEntity As BPM00100DTO = CType(inValues(0),BPM00100DTO)
        Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Wraps the returned DTO as Results(0). InvokeAsync catches any exception thrown by
    ''' EndSvc_R_GetRecord and delivers it as e.Error instead.
    ''' </summary>
    Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
        Dim retVal As BPM00100DTO = Me.EndSvc_R_GetRecord(result)
        Return New Object() {retVal}
    End Function
    
    ''' <summary>
    ''' Receives the InvokeAsyncCompletedEventArgs as state. With no handler attached, the event's
    ''' backing field is Nothing and the outcome, including any error, is discarded.
    ''' </summary>
    Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
        If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.BPM00100ServiceRef.IBPM00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.BPM00100ServiceRef.IBPM00100Service).InvokeAsyncCompletedEventArgs)
            ' Copies Results, Error, Cancelled and UserState, so handlers get back exactly the
            ' userState the caller supplied.
            RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Passes Nothing as userState, so handlers cannot tell overlapping calls apart by state.
    ''' </summary>
    Public Sub Svc_R_GetRecordAsync(ByVal poEntity As BPM00100DTO)
        Me.Svc_R_GetRecordAsync(poEntity, Nothing)
    End Sub
    
    ''' <summary>
    ''' Example: Svc_R_GetRecordAsync(dto, token) packs {dto}. OnBeginSvc_R_GetRecord reads dto from
    ''' index 0, OnEndSvc_R_GetRecord returns {record}, and Svc_R_GetRecordCompleted delivers record
    ''' with UserState = token.
    ''' </summary>
    Public Sub Svc_R_GetRecordAsync(ByVal poEntity As BPM00100DTO, ByVal userState As Object)
        If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
            Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
        End If
        If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
            Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
        End If
        If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
            Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
        End If
        ' Returns at once; the record reaches the caller only through the Svc_R_GetRecordCompleted
        ' event.
        MyBase.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
    End Sub
    
    ''' <summary>
    ''' Sends the DTO together with the CRUD mode and returns the DTO that the service sends back.
    ''' </summary>
    Public Function Svc_R_Save(ByVal poEntity As BPM00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPM00100DTO Implements BPM00100Front.BPM00100ServiceRef.IBPM00100Service.Svc_R_Save
        Return MyBase.Channel.Svc_R_Save(poEntity, poCRUDMode)
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function BeginSvc_R_Save(ByVal poEntity As BPM00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.BPM00100ServiceRef.IBPM00100Service.BeginSvc_R_Save
        Return MyBase.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As BPM00100DTO Implements BPM00100Front.BPM00100ServiceRef.IBPM00100Service.EndSvc_R_Save
        Return MyBase.Channel.EndSvc_R_Save(result)
    End Function
    
    ''' <summary>
    ''' Reads the packed values by position: index 0 is the DTO and index 1 is the boxed eCRUDMode,
    ''' which CType unboxes. Reversing the order in Svc_R_SaveAsync would make these casts throw
    ''' InvalidCastException.
    ''' </summary>
    Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim poEntity As BPM00100DTO = CType(inValues(0),BPM00100DTO)
        Dim poCRUDMode As R_Common.eCRUDMode = CType(inValues(1),R_Common.eCRUDMode)
        Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
    End Function
    
    Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
        Dim retVal As BPM00100DTO = Me.EndSvc_R_Save(result)
        Return New Object() {retVal}
    End Function
    
    Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
        If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.BPM00100ServiceRef.IBPM00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.BPM00100ServiceRef.IBPM00100Service).InvokeAsyncCompletedEventArgs)
            RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
        End If
    End Sub
    
    Public Sub Svc_R_SaveAsync(ByVal poEntity As BPM00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
        Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
    End Sub
    
    Public Sub Svc_R_SaveAsync(ByVal poEntity As BPM00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal userState As Object)
        If (Me.onBeginSvc_R_SaveDelegate Is Nothing) Then
            Me.onBeginSvc_R_SaveDelegate = AddressOf Me.OnBeginSvc_R_Save
        End If
        If (Me.onEndSvc_R_SaveDelegate Is Nothing) Then
            Me.onEndSvc_R_SaveDelegate = AddressOf Me.OnEndSvc_R_Save
        End If
        If (Me.onSvc_R_SaveCompletedDelegate Is Nothing) Then
            Me.onSvc_R_SaveCompletedDelegate = AddressOf Me.OnSvc_R_SaveCompleted
        End If
        ' Example: Svc_R_SaveAsync(dto, mode, Nothing) packs {dto, mode}, and the DTO returned by
        ' the service later reaches Svc_R_SaveCompleted as Results(0).
        MyBase.InvokeAsync(Me.onBeginSvc_R_SaveDelegate, New Object() {poEntity, poCRUDMode}, Me.onEndSvc_R_SaveDelegate, Me.onSvc_R_SaveCompletedDelegate, userState)
    End Sub
    
    ''' <summary>
    ''' Returns no value, but any fault from the service is still thrown here.
    ''' </summary>
    Public Sub Svc_R_Delete(ByVal poEntity As BPM00100DTO) Implements BPM00100Front.BPM00100ServiceRef.IBPM00100Service.Svc_R_Delete
        MyBase.Channel.Svc_R_Delete(poEntity)
    End Sub
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function BeginSvc_R_Delete(ByVal poEntity As BPM00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.BPM00100ServiceRef.IBPM00100Service.BeginSvc_R_Delete
        Return MyBase.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements BPM00100Front.BPM00100ServiceRef.IBPM00100Service.EndSvc_R_Delete
        MyBase.Channel.EndSvc_R_Delete(result)
    End Sub
    
    Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim poEntity As BPM00100DTO = CType(inValues(0),BPM00100DTO)
        Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Delete has no return value, so Nothing takes the place of the result array; the completed
    ''' callback below never reads Results.
    ''' </summary>
    Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
        Me.EndSvc_R_Delete(result)
        Return Nothing
    End Function
    
    ''' <summary>
    ''' Raises plain AsyncCompletedEventArgs, so handlers learn only the error, the cancellation
    ''' flag and the user state.
    ''' </summary>
    Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
        If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.BPM00100ServiceRef.IBPM00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.BPM00100ServiceRef.IBPM00100Service).InvokeAsyncCompletedEventArgs)
            RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
        End If
    End Sub
    
    Public Sub Svc_R_DeleteAsync(ByVal poEntity As BPM00100DTO)
        Me.Svc_R_DeleteAsync(poEntity, Nothing)
    End Sub
    
    Public Sub Svc_R_DeleteAsync(ByVal poEntity As BPM00100DTO, ByVal userState As Object)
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
    
    ''' <summary>
    ''' Sends the DTO with the action string and returns the service's reply as an untyped Object,
    ''' which callers must cast themselves.
    ''' </summary>
    Public Function ActiveInactive(ByVal poParam As BPM00100DTO, ByVal pcAction As String) As Object Implements BPM00100Front.BPM00100ServiceRef.IBPM00100Service.ActiveInactive
        Return MyBase.Channel.ActiveInactive(poParam, pcAction)
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function BeginActiveInactive(ByVal poParam As BPM00100DTO, ByVal pcAction As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.BPM00100ServiceRef.IBPM00100Service.BeginActiveInactive
        Return MyBase.Channel.BeginActiveInactive(poParam, pcAction, callback, asyncState)
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function EndActiveInactive(ByVal result As System.IAsyncResult) As Object Implements BPM00100Front.BPM00100ServiceRef.IBPM00100Service.EndActiveInactive
        Return MyBase.Channel.EndActiveInactive(result)
    End Function
    
    ''' <summary>
    ''' Index 0 is the DTO and index 1 the action string, in the order that ActiveInactiveAsync
    ''' packs them.
    ''' </summary>
    Private Function OnBeginActiveInactive(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim poParam As BPM00100DTO = CType(inValues(0),BPM00100DTO)
        Dim pcAction As String = CType(inValues(1),String)
        Return Me.BeginActiveInactive(poParam, pcAction, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Wraps the untyped reply as Results(0) for ActiveInactiveCompletedEventArgs.
    ''' </summary>
    Private Function OnEndActiveInactive(ByVal result As System.IAsyncResult) As Object()
        Dim retVal As Object = Me.EndActiveInactive(result)
        Return New Object() {retVal}
    End Function
    
    Private Sub OnActiveInactiveCompleted(ByVal state As Object)
        If (Not (Me.ActiveInactiveCompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.BPM00100ServiceRef.IBPM00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.BPM00100ServiceRef.IBPM00100Service).InvokeAsyncCompletedEventArgs)
            RaiseEvent ActiveInactiveCompleted(Me, New ActiveInactiveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
        End If
    End Sub
    
    Public Sub ActiveInactiveAsync(ByVal poParam As BPM00100DTO, ByVal pcAction As String)
        Me.ActiveInactiveAsync(poParam, pcAction, Nothing)
    End Sub
    
    ''' <summary>
    ''' Uses the same caching of delegates as the other Async methods; the reply goes to
    ''' ActiveInactiveCompleted handlers, not back to this caller.
    ''' </summary>
    Public Sub ActiveInactiveAsync(ByVal poParam As BPM00100DTO, ByVal pcAction As String, ByVal userState As Object)
        If (Me.onBeginActiveInactiveDelegate Is Nothing) Then
            Me.onBeginActiveInactiveDelegate = AddressOf Me.OnBeginActiveInactive
        End If
        If (Me.onEndActiveInactiveDelegate Is Nothing) Then
            Me.onEndActiveInactiveDelegate = AddressOf Me.OnEndActiveInactive
        End If
        If (Me.onActiveInactiveCompletedDelegate Is Nothing) Then
            Me.onActiveInactiveCompletedDelegate = AddressOf Me.OnActiveInactiveCompleted
        End If
        MyBase.InvokeAsync(Me.onBeginActiveInactiveDelegate, New Object() {poParam, pcAction}, Me.onEndActiveInactiveDelegate, Me.onActiveInactiveCompletedDelegate, userState)
    End Sub
    
End Class
End Namespace
