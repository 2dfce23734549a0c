' Wraps the SAM01500 record service for the front end by deriving from ClientBase and forwarding
' every ISAM01500Service member to the base class channel. It also adds an event-based form of
' each operation. Each ...Async method hands private begin, end and completion delegates to
' ClientBase.InvokeAsync; the end delegate packs the reply into an object array, and the
' completion delegate turns that into a ...Completed event. The three delegates per operation are
' created on first use and kept in fields, so later calls reuse them. The constructors only choose
' how ClientBase finds its endpoint: from configuration, by configuration name with an optional
' address override, or from an explicit binding and address.
Option Strict Off
Option Explicit On

Imports R_Common
Imports R_FrontEnd

Namespace SAT01000ServiceRef
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
    Public Class SAM01500ServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM01500Front.SAT01000ServiceRef.ISAM01500Service)
        Implements SAM01500Front.SAT01000ServiceRef.ISAM01500Service

        ''' <summary>
        ''' Cached delegates for the GetRecord event-based path. Svc_R_GetRecordAsync fills them on
        ''' first use and leaves them in place for later calls.
        ''' </summary>
        Private onBeginSvc_R_GetRecordDelegate As BeginOperationDelegate
        Private onEndSvc_R_GetRecordDelegate As EndOperationDelegate
        Private onSvc_R_GetRecordCompletedDelegate As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' The same lazily cached trio for Save.
        ''' </summary>
        Private onBeginSvc_R_SaveDelegate As BeginOperationDelegate
        Private onEndSvc_R_SaveDelegate As EndOperationDelegate
        Private onSvc_R_SaveCompletedDelegate As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' The same lazily cached trio for Delete.
        ''' </summary>
        Private onBeginSvc_R_DeleteDelegate As BeginOperationDelegate
        Private onEndSvc_R_DeleteDelegate As EndOperationDelegate
        Private onSvc_R_DeleteCompletedDelegate As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Uses the default endpoint configured for this contract.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub

        ''' <summary>
        ''' Takes endpoint settings from the named configuration entry but replaces its address with
        ''' remoteAddress.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' Skips configuration entirely, so the binding and address must both be supplied here.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Raised once per Svc_R_GetRecordAsync call when the reply, a fault or a cancellation
        ''' arrives. Handlers run through the synchronization context captured by InvokeAsync, for
        ''' example the UI thread in a forms app.
        ''' </summary>
        Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of Svc_R_GetRecordCompletedEventArgs)

        Public Event Svc_R_SaveCompleted As System.EventHandler(Of Svc_R_SaveCompletedEventArgs)

        ''' <summary>
        ''' Delete has no result, so its completion uses plain AsyncCompletedEventArgs carrying only
        ''' the error, the cancellation flag and the user state.
        ''' </summary>
        Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)

        ''' <summary>
        ''' Blocks until the service replies. The first call through MyBase.Channel opens the client
        ''' if it is not yet open.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As SAM01500DTO) As SAM01500DTO Implements ISAM01500Service.Svc_R_GetRecord
            Return MyBase.Channel.Svc_R_GetRecord(poEntity)
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As SAM01500DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM01500Service.BeginSvc_R_GetRecord
            Return MyBase.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM01500DTO Implements ISAM01500Service.EndSvc_R_GetRecord
            Return MyBase.Channel.EndSvc_R_GetRecord(result)
        End Function

        ''' <summary>
        ''' Begin delegate for InvokeAsync. It unpacks the argument array built in
        ''' Svc_R_GetRecordAsync, where slot 0 holds the entity, and starts the call.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01500DTO = CType(inValues(0), SAM01500DTO)
            Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' End delegate. It finishes the call and wraps the single returned DTO in a one-element
        ''' array, which becomes e.Results in the completion handler.
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM01500DTO = Me.EndSvc_R_GetRecord(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Svc_R_GetRecordCompletedEvent is the event's backing field. When no handler is attached
        ''' it is Nothing, and no event args are built.
        ''' </summary>
        Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state, InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        Public Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM01500DTO)
            Me.Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub

        ''' <summary>
        ''' The delegate fields are filled only while still Nothing, so the first call creates them
        ''' and later calls reuse them. userState is passed through untouched and comes back as
        ''' UserState in the event args, which lets a caller tell overlapping calls apart.
        ''' </summary>
        Public Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM01500DTO, ByVal userState As Object)
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
            End If

            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
            End If

            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
            End If

            ' Packs poEntity into slot 0 to match the unpacking in OnBeginSvc_R_GetRecord, so the
            ' order here and in that method must stay in step.
            MyBase.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' The same blocking forward as GetRecord, with the CRUD mode sent alongside the entity.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As SAM01500DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM01500DTO Implements ISAM01500Service.Svc_R_Save
            Return MyBase.Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginSvc_R_Save(ByVal poEntity As SAM01500DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM01500Service.BeginSvc_R_Save
            Return MyBase.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM01500DTO Implements ISAM01500Service.EndSvc_R_Save
            Return MyBase.Channel.EndSvc_R_Save(result)
        End Function

        ''' <summary>
        ''' Slot order mirrors Svc_R_SaveAsync: index 0 is the entity and index 1 is the CRUD mode.
        ''' Changing the order on only one side breaks these casts.
        ''' </summary>
        Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01500DTO = CType(inValues(0), SAM01500DTO)
            Dim poCRUDMode As R_Common.eCRUDMode = CType(inValues(1), R_Common.eCRUDMode)
            Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM01500DTO = Me.EndSvc_R_Save(result)
            Return New Object() {retVal}
        End Function

        Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state, InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        Public Sub Svc_R_SaveAsync(ByVal poEntity As SAM01500DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
            Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub

        ''' <summary>
        ''' Follows the GetRecord pattern, except the argument array holds two values: {poEntity,
        ''' poCRUDMode}.
        ''' </summary>
        Public Sub Svc_R_SaveAsync(ByVal poEntity As SAM01500DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal userState As Object)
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
        ''' Returns no value, and a fault from the service surfaces here as an exception.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As SAM01500DTO) Implements ISAM01500Service.Svc_R_Delete
            MyBase.Channel.Svc_R_Delete(poEntity)
        End Sub

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginSvc_R_Delete(ByVal poEntity As SAM01500DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM01500Service.BeginSvc_R_Delete
            Return MyBase.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements ISAM01500Service.EndSvc_R_Delete
            MyBase.Channel.EndSvc_R_Delete(result)
        End Sub

        Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01500DTO = CType(inValues(0), SAM01500DTO)
            Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' Delete has no result, so this returns Nothing, and OnSvc_R_DeleteCompleted never reads
        ''' e.Results.
        ''' </summary>
        Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
            Me.EndSvc_R_Delete(result)
            Return Nothing
        End Function

        ''' <summary>
        ''' Builds plain AsyncCompletedEventArgs from the error, the cancelled flag and the user
        ''' state, leaving out the empty results.
        ''' </summary>
        Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state, InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        Public Sub Svc_R_DeleteAsync(ByVal poEntity As SAM01500DTO)
            Me.Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub

        ''' <summary>
        ''' The same lazy delegate setup as the other Async methods, with a one-slot argument array
        ''' holding the entity.
        ''' </summary>
        Public Sub Svc_R_DeleteAsync(ByVal poEntity As SAM01500DTO, ByVal userState As Object)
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
