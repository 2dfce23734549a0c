' Wraps the BPM00201 record service in a WCF client that offers three ways to call each operation:
' blocking calls, Begin/End pairs, and an event-based form. The blocking and Begin/End members
' simply forward to the channel that ClientBase builds for the IBPM00201Service contract. The
' event-based form hands ClientBase.InvokeAsync three cached delegates: OnBeginX unpacks an
' argument array and starts the call, OnEndX finishes it and packs any result into an array, and
' OnXCompleted turns the outcome into a public Completed event. The order of values put into the
' argument array must match the indices OnBeginX reads.
Namespace BPM00201ServiceRef
''' <summary>
''' Because of DebuggerStepThrough, stepping in the debugger passes over this class's members
''' instead of entering them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
<System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class BPM00201ServiceClient
    Inherits System.ServiceModel.ClientBase(Of BPM00201ServiceRef.IBPM00201Service)
    Implements BPM00201ServiceRef.IBPM00201Service
    
    ''' <summary>
    ''' Delegates for the event-based GetRecord call; they stay Nothing until the first
    ''' Svc_R_GetRecordAsync call creates them, and are reused after that.
    ''' </summary>
    Private onBeginSvc_R_GetRecordDelegate As System.ServiceModel.ClientBase(Of BPM00201ServiceRef.IBPM00201Service).BeginOperationDelegate
    
    Private onEndSvc_R_GetRecordDelegate As System.ServiceModel.ClientBase(Of BPM00201ServiceRef.IBPM00201Service).EndOperationDelegate
    
    ''' <summary>
    ''' Callback that InvokeAsync posts to when the call ends, carrying an
    ''' InvokeAsyncCompletedEventArgs as its state.
    ''' </summary>
    Private onSvc_R_GetRecordCompletedDelegate As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Same trio of delegates for Save, created lazily by Svc_R_SaveAsync.
    ''' </summary>
    Private onBeginSvc_R_SaveDelegate As System.ServiceModel.ClientBase(Of BPM00201ServiceRef.IBPM00201Service).BeginOperationDelegate
    
    Private onEndSvc_R_SaveDelegate As System.ServiceModel.ClientBase(Of BPM00201ServiceRef.IBPM00201Service).EndOperationDelegate
    
    Private onSvc_R_SaveCompletedDelegate As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Same trio for Delete, created lazily by Svc_R_DeleteAsync.
    ''' </summary>
    Private onBeginSvc_R_DeleteDelegate As System.ServiceModel.ClientBase(Of BPM00201ServiceRef.IBPM00201Service).BeginOperationDelegate
    
    Private onEndSvc_R_DeleteDelegate As System.ServiceModel.ClientBase(Of BPM00201ServiceRef.IBPM00201Service).EndOperationDelegate
    
    Private onSvc_R_DeleteCompletedDelegate As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Uses the endpoint that the application configuration defines for this contract.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Picks a named endpoint from configuration, for when more than one endpoint is defined for
    ''' the contract.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String)
        MyBase.New(endpointConfigurationName)
    End Sub
    
    ''' <summary>
    ''' Takes binding and behaviour from the named configuration endpoint but replaces its address
    ''' with the given one.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Needs no configuration file, because the binding and address are both supplied in code.
    ''' </summary>
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' The Completed events fire only for calls started through the matching Async method, and
    ''' results and errors from those calls reach the caller only through these events.
    ''' </summary>
    Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of Svc_R_GetRecordCompletedEventArgs)
    
    Public Event Svc_R_SaveCompleted As System.EventHandler(Of Svc_R_SaveCompletedEventArgs)
    
    ''' <summary>
    ''' Delete has no result, so its event uses the plain AsyncCompletedEventArgs, which carries
    ''' only error, cancellation and user state.
    ''' </summary>
    Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Blocking call that waits on the channel for the reply and lets any fault or communication
    ''' exception propagate to the caller.
    ''' </summary>
    Public Function Svc_R_GetRecord(ByVal poEntity As BPM00201DTO) As BPM00200Front.BPM00201ServiceRef.BPM00201DTO Implements BPM00200Front.BPM00201ServiceRef.IBPM00201Service.Svc_R_GetRecord
        Return MyBase.Channel.Svc_R_GetRecord(poEntity)
    End Function
    
    ''' <summary>
    ''' Hidden from the default IntelliSense list, steering callers toward the blocking or
    ''' event-based forms; the returned IAsyncResult must be passed to EndSvc_R_GetRecord.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function BeginSvc_R_GetRecord(ByVal poEntity As BPM00201DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00200Front.BPM00201ServiceRef.IBPM00201Service.BeginSvc_R_GetRecord
        Return MyBase.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As BPM00200Front.BPM00201ServiceRef.BPM00201DTO Implements BPM00200Front.BPM00201ServiceRef.IBPM00201Service.EndSvc_R_GetRecord
        Return MyBase.Channel.EndSvc_R_GetRecord(result)
    End Function
    
    ''' <summary>
    ''' InvokeAsync calls this with the argument array built in Svc_R_GetRecordAsync, so index 0
    ''' must hold the DTO.
    ''' </summary>
    Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim poEntity As BPM00201DTO
        poEntity = CType(inValues(0),BPM00201DTO)
        Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Finishes the call and wraps the single returned DTO in a one-element array, which
    ''' InvokeAsync passes on as Results; an exception thrown here is captured and reported as the
    ''' event's Error.
    ''' </summary>
    Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
        Dim retVal As BPM00201DTO
        retVal = Me.EndSvc_R_GetRecord(result)
        Dim outValues(0) As Object
        outValues(0) = retVal
        Return outValues
    End Function
    
    ''' <summary>
    ''' Runs through the SendOrPostCallback when the call completes; if no handler is attached to
    ''' the event, the outcome, including any error, is dropped.
    ''' </summary>
    Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
        If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of BPM00201ServiceRef.IBPM00201Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00201ServiceRef.IBPM00201Service).InvokeAsyncCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are passed from the ClientBase arguments
            ' into the operation's own event arguments.
            RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Overload with no user state; it passes Nothing, so handlers cannot tell concurrent calls
    ''' apart by UserState.
    ''' </summary>
    Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As BPM00201DTO)
        Me.Svc_R_GetRecordAsync(poEntity, Nothing)
    End Sub
    
    ''' <summary>
    ''' userState comes back as UserState on the Completed event, letting a caller match completions
    ''' to requests.
    ''' </summary>
    Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As BPM00201DTO, ByVal userState As Object)
        If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
            Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
        End If
        If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
            Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
        End If
        If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
            Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
        End If
        ' The single-element array {poEntity} is what OnBeginSvc_R_GetRecord later indexes.
        MyBase.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
    End Sub
    
    ''' <summary>
    ''' Blocking save that sends the CRUD mode to the service alongside the entity and passes the
    ''' returned DTO straight back.
    ''' </summary>
    Public Function Svc_R_Save(ByVal poEntity As BPM00201DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPM00200Front.BPM00201ServiceRef.BPM00201DTO Implements BPM00200Front.BPM00201ServiceRef.IBPM00201Service.Svc_R_Save
        Return MyBase.Channel.Svc_R_Save(poEntity, poCRUDMode)
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function BeginSvc_R_Save(ByVal poEntity As BPM00201DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00200Front.BPM00201ServiceRef.IBPM00201Service.BeginSvc_R_Save
        Return MyBase.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As BPM00200Front.BPM00201ServiceRef.BPM00201DTO Implements BPM00200Front.BPM00201ServiceRef.IBPM00201Service.EndSvc_R_Save
        Return MyBase.Channel.EndSvc_R_Save(result)
    End Function
    
    ''' <summary>
    ''' Index 0 holds the DTO and index 1 the CRUD mode, matching the array built in
    ''' Svc_R_SaveAsync; CType unboxes the mode back to the enum.
    ''' </summary>
    Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim poEntity As BPM00201DTO
        poEntity = CType(inValues(0),BPM00201DTO)
        Dim poCRUDMode As R_Common.eCRUDMode
        poCRUDMode = CType(inValues(1),R_Common.eCRUDMode)
        Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
    End Function
    
    Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
        Dim retVal As BPM00201DTO
        retVal = Me.EndSvc_R_Save(result)
        Dim outValues(0) As Object
        outValues(0) = retVal
        Return outValues
    End Function
    
    Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
        If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of BPM00201ServiceRef.IBPM00201Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00201ServiceRef.IBPM00201Service).InvokeAsyncCompletedEventArgs)
            RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
        End If
    End Sub
    
    Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As BPM00201DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
        Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
    End Sub
    
    Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As BPM00201DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal userState As Object)
        If (Me.onBeginSvc_R_SaveDelegate Is Nothing) Then
            Me.onBeginSvc_R_SaveDelegate = AddressOf Me.OnBeginSvc_R_Save
        End If
        If (Me.onEndSvc_R_SaveDelegate Is Nothing) Then
            Me.onEndSvc_R_SaveDelegate = AddressOf Me.OnEndSvc_R_Save
        End If
        If (Me.onSvc_R_SaveCompletedDelegate Is Nothing) Then
            Me.onSvc_R_SaveCompletedDelegate = AddressOf Me.OnSvc_R_SaveCompleted
        End If
        ' Argument order here, entity then mode, must stay in step with the indices read in
        ' OnBeginSvc_R_Save.
        MyBase.InvokeAsync(Me.onBeginSvc_R_SaveDelegate, New Object() {poEntity, poCRUDMode}, Me.onEndSvc_R_SaveDelegate, Me.onSvc_R_SaveCompletedDelegate, userState)
    End Sub
    
    ''' <summary>
    ''' Blocking delete that returns nothing but still waits for the service's reply and surfaces
    ''' its faults.
    ''' </summary>
    Public Sub Svc_R_Delete(ByVal poEntity As BPM00201DTO) Implements BPM00200Front.BPM00201ServiceRef.IBPM00201Service.Svc_R_Delete
        MyBase.Channel.Svc_R_Delete(poEntity)
    End Sub
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function BeginSvc_R_Delete(ByVal poEntity As BPM00201DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00200Front.BPM00201ServiceRef.IBPM00201Service.BeginSvc_R_Delete
        Return MyBase.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements BPM00200Front.BPM00201ServiceRef.IBPM00201Service.EndSvc_R_Delete
        MyBase.Channel.EndSvc_R_Delete(result)
    End Sub
    
    Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim poEntity As BPM00201DTO
        poEntity = CType(inValues(0),BPM00201DTO)
        Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Delete yields no values, so the array is Nothing and the completion event carries no
    ''' results.
    ''' </summary>
    Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
        Me.EndSvc_R_Delete(result)
        Return Nothing
    End Function
    
    Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
        If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of BPM00201ServiceRef.IBPM00201Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00201ServiceRef.IBPM00201Service).InvokeAsyncCompletedEventArgs)
            ' Only error, cancellation and user state are forwarded, since there is no result to
            ' report.
            RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
        End If
    End Sub
    
    Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As BPM00201DTO)
        Me.Svc_R_DeleteAsync(poEntity, Nothing)
    End Sub
    
    Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As BPM00201DTO, ByVal userState As Object)
        If (Me.onBeginSvc_R_DeleteDelegate Is Nothing) Then
            Me.onBeginSvc_R_DeleteDelegate = AddressOf Me.OnBeginSvc_R_Delete
        End If
        If (Me.onEndSvc_R_DeleteDelegate Is Nothing) Then
            Me.onEndSvc_R_DeleteDelegate = AddressOf Me.OnEndSvc_R_Delete
        End If
        If (Me.onSvc_R_DeleteCompletedDelegate Is Nothing) Then
            Me.onSvc_R_DeleteCompletedDelegate = AddressOf Me.OnSvc_R_DeleteCompleted
        End If
        ' Follows the same pattern as the other Async methods: the delegates are created once,
        ' then InvokeAsync starts the call with {poEntity}.
        MyBase.InvokeAsync(Me.onBeginSvc_R_DeleteDelegate, New Object() {poEntity}, Me.onEndSvc_R_DeleteDelegate, Me.onSvc_R_DeleteCompletedDelegate, userState)
    End Sub
End Class
End Namespace
