' Exposes a remote record service to this front end as a client proxy, offering each operation in
' three forms: a blocking call, a Begin/End pair, and an event-based Async method with a matching
' Completed event. Every form eventually reaches the ClientBase inner channel. Each event-based
' method packs its arguments into an object array and hands three per-instance delegates to
' ClientBase.InvokeAsync. Those delegates unpack the array into the Begin call, turn the End
' call's result into an object array, and raise the public Completed event. The array order
' written by an Async method must match the indices read by its OnBegin counterpart.
Imports R_Common

Namespace SAM01000ServiceRef
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SAM01000ServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service)
        Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service
        
        ''' <summary>
        ''' Each operation has a trio of cached delegates: Begin, End and Completed. They start as
        ''' Nothing and are filled on the first event-based call for that operation, then reused by
        ''' later calls on the same instance.
        ''' </summary>
        Private onBeginSvc_R_GetRecordDelegate As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).BeginOperationDelegate
        
        Private onEndSvc_R_GetRecordDelegate As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).EndOperationDelegate
        
        ''' <summary>
        ''' This callback is posted by InvokeAsync once the End step has run. It receives an
        ''' InvokeAsyncCompletedEventArgs as its untyped state and converts it into the public
        ''' Completed event.
        ''' </summary>
        Private onSvc_R_GetRecordCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginSvc_R_SaveDelegate As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).BeginOperationDelegate
        
        Private onEndSvc_R_SaveDelegate As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).EndOperationDelegate
        
        Private onSvc_R_SaveCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginSvc_R_DeleteDelegate As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).BeginOperationDelegate
        
        Private onEndSvc_R_DeleteDelegate As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).EndOperationDelegate
        
        Private onSvc_R_DeleteCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetCmbLOBDelegate As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).BeginOperationDelegate
        
        Private onEndgetCmbLOBDelegate As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).EndOperationDelegate
        
        Private ongetCmbLOBCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetImageDelegate As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).BeginOperationDelegate
        
        Private onEndGetImageDelegate As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).EndOperationDelegate
        
        Private onGetImageCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginSliceFilesDelegate As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).BeginOperationDelegate
        
        Private onEndSliceFilesDelegate As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).EndOperationDelegate
        
        Private onSliceFilesCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginSaveImageDelegate As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).BeginOperationDelegate
        
        Private onEndSaveImageDelegate As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).EndOperationDelegate
        
        Private onSaveImageCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginSaveDateTimeDelegate As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).BeginOperationDelegate
        
        Private onEndSaveDateTimeDelegate As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).EndOperationDelegate
        
        Private onSaveDateTimeCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetLicenseActivationDelegate As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).BeginOperationDelegate
        
        Private onEndgetLicenseActivationDelegate As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).EndOperationDelegate
        
        Private ongetLicenseActivationCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginSaveTimeoutDelegate As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).BeginOperationDelegate
        
        Private onEndSaveTimeoutDelegate As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).EndOperationDelegate
        
        Private onSaveTimeoutCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Takes the endpoint for the service contract from the application configuration. No
        ''' channel is opened until the first operation touches Channel.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the configured endpoint entry by name, so the name must exist in the application
        ''' configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the named configuration entry for binding and behaviour but sends to the given
        ''' address string instead of the configured one.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but with a ready-made EndpointAddress, which can also carry
        ''' identity or headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the proxy entirely in code, with no configuration lookup, from an explicit
        ''' binding and address.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Blocks the calling thread until the service replies and returns the DTO it sends back.
        ''' Faults and communication errors surface here as exceptions on the caller's thread.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO) As SAM01000Front.SAM01000ServiceRef.SAM01000DTO Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.Svc_R_GetRecord
            Return MyBase.Channel.Svc_R_GetRecord(poEntity)
        End Function
        
        ''' <summary>
        ''' Starts the call without blocking. The caller must later pass the returned IAsyncResult
        ''' to EndSvc_R_GetRecord to obtain the DTO or the exception.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.BeginSvc_R_GetRecord
            Return MyBase.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a call started by BeginSvc_R_GetRecord. Any service fault or transport failure
        ''' is rethrown here rather than in Begin.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM01000Front.SAM01000ServiceRef.SAM01000DTO Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.EndSvc_R_GetRecord
            Return MyBase.Channel.EndSvc_R_GetRecord(result)
        End Function
        
        ''' <summary>
        ''' Adapter matching BeginOperationDelegate: InvokeAsync supplies the object array built in
        ''' Svc_R_GetRecordAsync, whose single slot 0 holds the entity.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO = CType(inValues(0),SAM01000Front.SAM01000ServiceRef.SAM01000DTO)
            Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single return value in a one-element array. Slot 0 is what the typed event
        ''' args expose as the result, so the position matters.
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM01000Front.SAM01000ServiceRef.SAM01000DTO = Me.EndSvc_R_GetRecord(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs on the synchronization context captured when InvokeAsync was called, so a UI caller
        ''' receives the event on its UI thread.
        ''' </summary>
        Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
            ' Svc_R_GetRecordCompletedEvent is the hidden backing delegate that VB creates for the
            ' event. If no handler is attached, the args object is never built.
            If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
                ' InvokeAsync always posts its own InvokeAsyncCompletedEventArgs as the state, so
                ' this cast matches what the base class sends.
                Dim e As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).InvokeAsyncCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied across unchanged. When the
                ' End step threw, Error holds that exception and Results carries no usable value.
                RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Convenience overload with a Nothing user state. It is fine for a single outstanding
        ''' call, but handlers cannot then tell apart overlapping calls.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO)
            Me.Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub

        ''' <summary>
        ''' Raised once per Svc_R_GetRecordAsync call, whether the call succeeds or fails. Handlers
        ''' should check Error before reading the result.
        ''' </summary>
        Public Event Svc_R_GetRecordCompleted As EventHandler(Of Svc_R_GetRecordCompletedEventArgs)
        
        ''' <summary>
        ''' Event-based entry point: returns at once, and the outcome arrives later through
        ''' Svc_R_GetRecordCompleted along with the supplied userState.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO, Byval userState as Object)
            ' The delegates are created lazily, so a proxy that never uses the event-based pattern
            ' allocates none of them.
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
            End If
            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
            End If
            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
            End If
            ' The entity is boxed into slot 0 of a new array. OnBeginSvc_R_GetRecord reads it back
            ' from that same slot, so adding a parameter means updating both sides.
            Me.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Sends the entity together with the CRUD mode and returns the DTO the service sends back
        ''' after saving. The mode travels as a separate argument, not inside the entity.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM01000Front.SAM01000ServiceRef.SAM01000DTO Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.Svc_R_Save
            Return MyBase.Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function
        
        ''' <summary>
        ''' Non-blocking form of Svc_R_Save. Pair it with EndSvc_R_Save to collect the saved DTO or
        ''' the error.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Save(ByVal poEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.BeginSvc_R_Save
            Return MyBase.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure of the save call started by BeginSvc_R_Save and otherwise returns
        ''' the DTO.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM01000Front.SAM01000ServiceRef.SAM01000DTO Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.EndSvc_R_Save
            Return MyBase.Channel.EndSvc_R_Save(result)
        End Function
        
        ''' <summary>
        ''' Reads two slots in the order Svc_R_SaveAsync wrote them: 0 for the entity, 1 for the
        ''' mode.
        ''' </summary>
        Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO = CType(inValues(0),SAM01000Front.SAM01000ServiceRef.SAM01000DTO)
            ' The enum was boxed into the object array, so CType unboxes it here. A value of
            ' another type in slot 1 would make this cast throw.
            Dim poCRUDMode As R_Common.eCRUDMode = CType(inValues(1),R_Common.eCRUDMode)
            Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' One-element result array. The typed Save event args read slot 0 as the saved entity.
        ''' </summary>
        Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM01000Front.SAM01000ServiceRef.SAM01000DTO = Me.EndSvc_R_Save(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Same pattern as the GetRecord callback: no handler means no work. Otherwise the base
        ''' args are copied into the typed Save args.
        ''' </summary>
        Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload that passes Nothing as the user state, leaving handlers nothing to match
        ''' results to calls.
        ''' </summary>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
            Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub

        Public Event Svc_R_SaveCompleted As EventHandler(Of Svc_R_SaveCompletedEventArgs)
        
        ''' <summary>
        ''' Both arguments travel through InvokeAsync as one object array, and the order used here
        ''' fixes the indices that OnBeginSvc_R_Save reads.
        ''' </summary>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO, ByVal poCRUDMode As R_Common.eCRUDMode, Byval userState as Object)
            If (Me.onBeginSvc_R_SaveDelegate Is Nothing) Then
                Me.onBeginSvc_R_SaveDelegate = AddressOf Me.OnBeginSvc_R_Save
            End If
            If (Me.onEndSvc_R_SaveDelegate Is Nothing) Then
                Me.onEndSvc_R_SaveDelegate = AddressOf Me.OnEndSvc_R_Save
            End If
            If (Me.onSvc_R_SaveCompletedDelegate Is Nothing) Then
                Me.onSvc_R_SaveCompletedDelegate = AddressOf Me.OnSvc_R_SaveCompleted
            End If
            ' For example, a call with some entity and a mode value builds {entity, mode}, which
            ' OnBeginSvc_R_Save reads as inValues(0) and inValues(1) respectively.
            Me.InvokeAsync(Me.onBeginSvc_R_SaveDelegate, New Object() {poEntity, poCRUDMode}, Me.onEndSvc_R_SaveDelegate, Me.onSvc_R_SaveCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Has no return value. Success is signalled only by the call returning without an
        ''' exception.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO) Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.Svc_R_Delete
            MyBase.Channel.Svc_R_Delete(poEntity)
        End Sub
        
        ''' <summary>
        ''' Non-blocking delete. EndSvc_R_Delete must still be called to observe whether the service
        ''' reported an error.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Delete(ByVal poEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.BeginSvc_R_Delete
            Return MyBase.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.EndSvc_R_Delete
            MyBase.Channel.EndSvc_R_Delete(result)
        End Sub
        
        ''' <summary>
        ''' Unpacks the single entity placed in slot 0 by Svc_R_DeleteAsync.
        ''' </summary>
        Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO = CType(inValues(0),SAM01000Front.SAM01000ServiceRef.SAM01000DTO)
            Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End is still called so that failures are rethrown and captured by InvokeAsync as the
        ''' event's Error.
        ''' </summary>
        Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
            Me.EndSvc_R_Delete(result)
            ' Nothing is returned because the operation has no output, and the Delete completion
            ' callback never reads Results.
            Return Nothing
        End Function
        
        Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).InvokeAsyncCompletedEventArgs)
                ' Uses the plain AsyncCompletedEventArgs because there is no result to expose.
                ' Only the error, the cancellation flag and the user state reach the handler.
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO)
            Me.Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub

        ''' <summary>
        ''' Unlike GetRecord and Save, this event has no typed result, so handlers only inspect
        ''' Error and Cancelled.
        ''' </summary>
        Public Event Svc_R_DeleteCompleted As EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' Same lazy delegate setup as the other operations. Afterwards the entity goes into a
        ''' one-slot array for OnBeginSvc_R_Delete.
        ''' </summary>
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO, ByVal userState As Object)
            If (Me.onBeginSvc_R_DeleteDelegate Is Nothing) Then
                Me.onBeginSvc_R_DeleteDelegate = AddressOf Me.OnBeginSvc_R_Delete
            End If
            If (Me.onEndSvc_R_DeleteDelegate Is Nothing) Then
                Me.onEndSvc_R_DeleteDelegate = AddressOf Me.OnEndSvc_R_Delete
            End If
            If (Me.onSvc_R_DeleteCompletedDelegate Is Nothing) Then
                Me.onSvc_R_DeleteCompletedDelegate = AddressOf Me.OnSvc_R_DeleteCompleted
            End If
            Me.InvokeAsync(Me.onBeginSvc_R_DeleteDelegate, New Object() {poEntity}, Me.onEndSvc_R_DeleteDelegate, Me.onSvc_R_DeleteCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns the whole list of combo DTOs that the service sends.
        ''' </summary>
        Public Function getCmbLOB() As System.Collections.Generic.List(Of SAM01000Front.SAM01000ServiceRef.SAM01000CmbDTO) Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.getCmbLOB
            Return MyBase.Channel.getCmbLOB()
        End Function
        
        ''' <summary>
        ''' Starts the parameterless list call without blocking.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetCmbLOB(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.BegingetCmbLOB
            Return MyBase.Channel.BegingetCmbLOB(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the list, or rethrows the failure, for a call begun with BegingetCmbLOB.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetCmbLOB(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of SAM01000Front.SAM01000ServiceRef.SAM01000CmbDTO) Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.EndgetCmbLOB
            Return MyBase.Channel.EndgetCmbLOB(result)
        End Function
        
        ''' <summary>
        ''' inValues is ignored here because getCmbLOBAsync passes Nothing, so it must not be
        ''' indexed.
        ''' </summary>
        Private Function OnBegingetCmbLOB(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetCmbLOB(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The list object itself becomes slot 0 of the result array, which the typed getCmbLOB
        ''' args read as their result.
        ''' </summary>
        Private Function OnEndgetCmbLOB(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.Collections.Generic.List(Of SAM01000Front.SAM01000ServiceRef.SAM01000CmbDTO) = Me.EndgetCmbLOB(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises getCmbLOBCompleted only when a handler is attached, carrying the list through
        ''' e.Results.
        ''' </summary>
        Private Sub OngetCmbLOBCompleted(ByVal state As Object)
            If (Not (Me.getCmbLOBCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent getCmbLOBCompleted(Me, New getCmbLOBCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload without a user state. It forwards Nothing to the full overload.
        ''' </summary>
        Public Overloads Sub getCmbLOBAsync()
            Me.getCmbLOBAsync(Nothing)
        End Sub

        Public Event getCmbLOBCompleted As EventHandler(Of getCmbLOBCompletedEventArgs)
        
        ''' <summary>
        ''' Because this operation has no parameters, the whole argument array given to InvokeAsync
        ''' is Nothing rather than an empty array.
        ''' </summary>
        Public Overloads Sub getCmbLOBAsync(ByVal userState As Object)
            If (Me.onBegingetCmbLOBDelegate Is Nothing) Then
                Me.onBegingetCmbLOBDelegate = AddressOf Me.OnBegingetCmbLOB
            End If
            If (Me.onEndgetCmbLOBDelegate Is Nothing) Then
                Me.onEndgetCmbLOBDelegate = AddressOf Me.OnEndgetCmbLOB
            End If
            If (Me.ongetCmbLOBCompletedDelegate Is Nothing) Then
                Me.ongetCmbLOBCompletedDelegate = AddressOf Me.OngetCmbLOBCompleted
            End If
            ' The Nothing argument array is safe here only because OnBegingetCmbLOB never reads
            ' inValues.
            Me.InvokeAsync(Me.onBegingetCmbLOBDelegate, Nothing, Me.onEndgetCmbLOBDelegate, Me.ongetCmbLOBCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Sends a company id string and returns a SliceDTO from the service.
        ''' </summary>
        Public Function GetImage(ByVal pcCompId As String) As SAM01000Front.SAM01000ServiceRef.SliceDTO Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.GetImage
            Return MyBase.Channel.GetImage(pcCompId)
        End Function
        
        ''' <summary>
        ''' Non-blocking form of GetImage.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetImage(ByVal pcCompId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.BeginGetImage
            Return MyBase.Channel.BeginGetImage(pcCompId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes GetImage and returns the SliceDTO, or rethrows the error.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetImage(ByVal result As System.IAsyncResult) As SAM01000Front.SAM01000ServiceRef.SliceDTO Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.EndGetImage
            Return MyBase.Channel.EndGetImage(result)
        End Function
        
        ''' <summary>
        ''' Slot 0 holds the id string from GetImageAsync. A Nothing id is passed through unchanged,
        ''' because CType of Nothing to String gives Nothing.
        ''' </summary>
        Private Function OnBeginGetImage(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim pcCompId As String = CType(inValues(0),String)
            Return Me.BeginGetImage(pcCompId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The SliceDTO becomes slot 0 of the result array for the typed GetImage args.
        ''' </summary>
        Private Function OnEndGetImage(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM01000Front.SAM01000ServiceRef.SliceDTO = Me.EndGetImage(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Converts the base completion args into GetImageCompletedEventArgs when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnGetImageCompleted(ByVal state As Object)
            If (Not (Me.GetImageCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetImageCompleted(Me, New GetImageCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the full overload with a Nothing user state.
        ''' </summary>
        Public Overloads Sub GetImageAsync(ByVal pcCompId As String)
            Me.GetImageAsync(pcCompId, Nothing)
        End Sub

        Public Event GetImageCompleted As EventHandler(Of GetImageCompletedEventArgs)
        
        ''' <summary>
        ''' The id string is carried through InvokeAsync in a one-element array.
        ''' </summary>
        Public Overloads Sub GetImageAsync(ByVal pcCompId As String, Byval userState as Object)
            If (Me.onBeginGetImageDelegate Is Nothing) Then
                Me.onBeginGetImageDelegate = AddressOf Me.OnBeginGetImage
            End If
            If (Me.onEndGetImageDelegate Is Nothing) Then
                Me.onEndGetImageDelegate = AddressOf Me.OnEndGetImage
            End If
            If (Me.onGetImageCompletedDelegate Is Nothing) Then
                Me.onGetImageCompletedDelegate = AddressOf Me.OnGetImageCompleted
            End If
            Me.InvokeAsync(Me.onBeginGetImageDelegate, New Object() {pcCompId}, Me.onEndGetImageDelegate, Me.onGetImageCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Sends the updating user string and a SliceDTO. There is no return value, so success is
        ''' only the absence of an exception.
        ''' </summary>
        Public Sub SliceFiles(ByVal pcUpdateBy As String, ByVal poSlice As SAM01000Front.SAM01000ServiceRef.SliceDTO) Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.SliceFiles
            MyBase.Channel.SliceFiles(pcUpdateBy, poSlice)
        End Sub
        
        ''' <summary>
        ''' Non-blocking form of SliceFiles. EndSliceFiles must be called to learn whether it
        ''' failed.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSliceFiles(ByVal pcUpdateBy As String, ByVal poSlice As SAM01000Front.SAM01000ServiceRef.SliceDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.BeginSliceFiles
            Return MyBase.Channel.BeginSliceFiles(pcUpdateBy, poSlice, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure from the call begun with BeginSliceFiles.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSliceFiles(ByVal result As System.IAsyncResult) Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.EndSliceFiles
            MyBase.Channel.EndSliceFiles(result)
        End Sub
        
        ''' <summary>
        ''' The two slots follow the order SliceFilesAsync uses: 0 for the user string, 1 for the
        ''' DTO.
        ''' </summary>
        Private Function OnBeginSliceFiles(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim pcUpdateBy As String = CType(inValues(0),String)
            ' A value of the wrong type in slot 1 makes this cast throw inside the Begin step, and
            ' InvokeAsync reports that as the event's Error.
            Dim poSlice As SAM01000Front.SAM01000ServiceRef.SliceDTO = CType(inValues(1),SAM01000Front.SAM01000ServiceRef.SliceDTO)
            Return Me.BeginSliceFiles(pcUpdateBy, poSlice, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Calls End only to surface errors, and returns Nothing because the operation has no
        ''' output.
        ''' </summary>
        Private Function OnEndSliceFiles(ByVal result As System.IAsyncResult) As Object()
            Me.EndSliceFiles(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Raises a plain AsyncCompletedEventArgs because there is no result.
        ''' </summary>
        Private Sub OnSliceFilesCompleted(ByVal state As Object)
            If (Not (Me.SliceFilesCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent SliceFilesCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Convenience overload with no user state.
        ''' </summary>
        Public Overloads Sub SliceFilesAsync(ByVal pcUpdateBy As String, ByVal poSlice As SAM01000Front.SAM01000ServiceRef.SliceDTO)
            Me.SliceFilesAsync(pcUpdateBy, poSlice, Nothing)
        End Sub

        Public Event SliceFilesCompleted As EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' Builds the {pcUpdateBy, poSlice} array. Its order must match the indices in
        ''' OnBeginSliceFiles.
        ''' </summary>
        Public Overloads Sub SliceFilesAsync(ByVal pcUpdateBy As String, ByVal poSlice As SAM01000Front.SAM01000ServiceRef.SliceDTO, ByVal userState As Object)
            If (Me.onBeginSliceFilesDelegate Is Nothing) Then
                Me.onBeginSliceFilesDelegate = AddressOf Me.OnBeginSliceFiles
            End If
            If (Me.onEndSliceFilesDelegate Is Nothing) Then
                Me.onEndSliceFilesDelegate = AddressOf Me.OnEndSliceFiles
            End If
            If (Me.onSliceFilesCompletedDelegate Is Nothing) Then
                Me.onSliceFilesCompletedDelegate = AddressOf Me.OnSliceFilesCompleted
            End If
            Me.InvokeAsync(Me.onBeginSliceFilesDelegate, New Object() {pcUpdateBy, poSlice}, Me.onEndSliceFilesDelegate, Me.onSliceFilesCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Three arguments, in this order: updating user, SliceDTO and company id. No value comes
        ''' back.
        ''' </summary>
        Public Sub SaveImage(ByVal pcUpdateBy As String, ByVal poSlice As SAM01000Front.SAM01000ServiceRef.SliceDTO, ByVal pcCompId As String) Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.SaveImage
            MyBase.Channel.SaveImage(pcUpdateBy, poSlice, pcCompId)
        End Sub
        
        ''' <summary>
        ''' Non-blocking form of SaveImage. Call EndSaveImage with the returned IAsyncResult to
        ''' observe failures.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSaveImage(ByVal pcUpdateBy As String, ByVal poSlice As SAM01000Front.SAM01000ServiceRef.SliceDTO, ByVal pcCompId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.BeginSaveImage
            Return MyBase.Channel.BeginSaveImage(pcUpdateBy, poSlice, pcCompId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure of the SaveImage call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSaveImage(ByVal result As System.IAsyncResult) Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.EndSaveImage
            MyBase.Channel.EndSaveImage(result)
        End Sub
        
        ''' <summary>
        ''' Unpacks three slots written by SaveImageAsync: 0 is the user string, 1 the DTO and 2 the
        ''' company id.
        ''' </summary>
        Private Function OnBeginSaveImage(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim pcUpdateBy As String = CType(inValues(0),String)
            Dim poSlice As SAM01000Front.SAM01000ServiceRef.SliceDTO = CType(inValues(1),SAM01000Front.SAM01000ServiceRef.SliceDTO)
            ' Both strings are typed String, so swapping slots 0 and 2 would compile and cast
            ' cleanly but send the values to the wrong parameters.
            Dim pcCompId As String = CType(inValues(2),String)
            Return Me.BeginSaveImage(pcUpdateBy, poSlice, pcCompId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Calls End for its exceptions only. The Nothing return matches an operation without
        ''' output.
        ''' </summary>
        Private Function OnEndSaveImage(ByVal result As System.IAsyncResult) As Object()
            Me.EndSaveImage(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' The event carries only Error, Cancelled and UserState, since SaveImage has no return
        ''' value.
        ''' </summary>
        Private Sub OnSaveImageCompleted(ByVal state As Object)
            If (Not (Me.SaveImageCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent SaveImageCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the full overload with a Nothing user state.
        ''' </summary>
        Public Overloads Sub SaveImageAsync(ByVal pcUpdateBy As String, ByVal poSlice As SAM01000Front.SAM01000ServiceRef.SliceDTO, ByVal pcCompId As String)
            Me.SaveImageAsync(pcUpdateBy, poSlice, pcCompId, Nothing)
        End Sub

        Public Event SaveImageCompleted As EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' Lazily creates the three SaveImage delegates, then queues the call with a three-slot
        ''' argument array.
        ''' </summary>
        Public Overloads Sub SaveImageAsync(ByVal pcUpdateBy As String, ByVal poSlice As SAM01000Front.SAM01000ServiceRef.SliceDTO, ByVal pcCompId As String, ByVal userState As Object)
            If (Me.onBeginSaveImageDelegate Is Nothing) Then
                Me.onBeginSaveImageDelegate = AddressOf Me.OnBeginSaveImage
            End If
            If (Me.onEndSaveImageDelegate Is Nothing) Then
                Me.onEndSaveImageDelegate = AddressOf Me.OnEndSaveImage
            End If
            If (Me.onSaveImageCompletedDelegate Is Nothing) Then
                Me.onSaveImageCompletedDelegate = AddressOf Me.OnSaveImageCompleted
            End If
            ' For example, the arguments ("u", slice, "c") become the array {"u", slice, "c"}, and
            ' OnBeginSaveImage reads them back by index 0, 1 and 2.
            Me.InvokeAsync(Me.onBeginSaveImageDelegate, New Object() {pcUpdateBy, poSlice, pcCompId}, Me.onEndSaveImageDelegate, Me.onSaveImageCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Sends a SAM01000DTO and expects no reply value. Errors surface as exceptions.
        ''' </summary>
        Public Sub SaveDateTime(ByVal poNewEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO) Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.SaveDateTime
            MyBase.Channel.SaveDateTime(poNewEntity)
        End Sub
        
        ''' <summary>
        ''' Non-blocking form of SaveDateTime.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSaveDateTime(ByVal poNewEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.BeginSaveDateTime
            Return MyBase.Channel.BeginSaveDateTime(poNewEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure from the call begun with BeginSaveDateTime.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSaveDateTime(ByVal result As System.IAsyncResult) Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.EndSaveDateTime
            MyBase.Channel.EndSaveDateTime(result)
        End Sub
        
        ''' <summary>
        ''' Reads the DTO back from slot 0 of the array built by SaveDateTimeAsync.
        ''' </summary>
        Private Function OnBeginSaveDateTime(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poNewEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO = CType(inValues(0),SAM01000Front.SAM01000ServiceRef.SAM01000DTO)
            Return Me.BeginSaveDateTime(poNewEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing because there is no output. Calling End still captures failures for the
        ''' Completed event.
        ''' </summary>
        Private Function OnEndSaveDateTime(ByVal result As System.IAsyncResult) As Object()
            Me.EndSaveDateTime(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Raises SaveDateTimeCompleted with plain args when a handler exists.
        ''' </summary>
        Private Sub OnSaveDateTimeCompleted(ByVal state As Object)
            If (Not (Me.SaveDateTimeCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent SaveDateTimeCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub SaveDateTimeAsync(ByVal poNewEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO)
            Me.SaveDateTimeAsync(poNewEntity, Nothing)
        End Sub

        Public Event SaveDateTimeCompleted As EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' Follows the same lazy delegate pattern as the other operations, with a one-slot argument
        ''' array.
        ''' </summary>
        Public Overloads Sub SaveDateTimeAsync(ByVal poNewEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO, ByVal userState As Object)
            If (Me.onBeginSaveDateTimeDelegate Is Nothing) Then
                Me.onBeginSaveDateTimeDelegate = AddressOf Me.OnBeginSaveDateTime
            End If
            If (Me.onEndSaveDateTimeDelegate Is Nothing) Then
                Me.onEndSaveDateTimeDelegate = AddressOf Me.OnEndSaveDateTime
            End If
            If (Me.onSaveDateTimeCompletedDelegate Is Nothing) Then
                Me.onSaveDateTimeCompletedDelegate = AddressOf Me.OnSaveDateTimeCompleted
            End If
            Me.InvokeAsync(Me.onBeginSaveDateTimeDelegate, New Object() {poNewEntity}, Me.onEndSaveDateTimeDelegate, Me.onSaveDateTimeCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Sends a company id and returns the LicenseDTO supplied by the service.
        ''' </summary>
        Public Function getLicenseActivation(ByVal pcCompId As String) As SAM01000Front.SAM01000ServiceRef.LicenseDTO Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.getLicenseActivation
            Return MyBase.Channel.getLicenseActivation(pcCompId)
        End Function
        
        ''' <summary>
        ''' Non-blocking form of getLicenseActivation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetLicenseActivation(ByVal pcCompId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.BegingetLicenseActivation
            Return MyBase.Channel.BegingetLicenseActivation(pcCompId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the LicenseDTO, or rethrows the failure, for the call begun with
        ''' BegingetLicenseActivation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetLicenseActivation(ByVal result As System.IAsyncResult) As SAM01000Front.SAM01000ServiceRef.LicenseDTO Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.EndgetLicenseActivation
            Return MyBase.Channel.EndgetLicenseActivation(result)
        End Function
        
        ''' <summary>
        ''' The id string sits in slot 0, as written by getLicenseActivationAsync.
        ''' </summary>
        Private Function OnBegingetLicenseActivation(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim pcCompId As String = CType(inValues(0),String)
            Return Me.BegingetLicenseActivation(pcCompId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The LicenseDTO is placed in slot 0 so the typed completion args can expose it as the
        ''' result.
        ''' </summary>
        Private Function OnEndgetLicenseActivation(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM01000Front.SAM01000ServiceRef.LicenseDTO = Me.EndgetLicenseActivation(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Builds getLicenseActivationCompletedEventArgs from the base args only when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OngetLicenseActivationCompleted(ByVal state As Object)
            If (Not (Me.getLicenseActivationCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent getLicenseActivationCompleted(Me, New getLicenseActivationCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getLicenseActivationAsync(ByVal pcCompId As String)
            Me.getLicenseActivationAsync(pcCompId, Nothing)
        End Sub

        Public Event getLicenseActivationCompleted As EventHandler(Of getLicenseActivationCompletedEventArgs)
        
        ''' <summary>
        ''' Caches the license delegates on first use and queues the call with the id as the only
        ''' argument.
        ''' </summary>
        Public Overloads Sub getLicenseActivationAsync(ByVal pcCompId As String, ByVal userState As Object)
            If (Me.onBegingetLicenseActivationDelegate Is Nothing) Then
                Me.onBegingetLicenseActivationDelegate = AddressOf Me.OnBegingetLicenseActivation
            End If
            If (Me.onEndgetLicenseActivationDelegate Is Nothing) Then
                Me.onEndgetLicenseActivationDelegate = AddressOf Me.OnEndgetLicenseActivation
            End If
            If (Me.ongetLicenseActivationCompletedDelegate Is Nothing) Then
                Me.ongetLicenseActivationCompletedDelegate = AddressOf Me.OngetLicenseActivationCompleted
            End If
            Me.InvokeAsync(Me.onBegingetLicenseActivationDelegate, New Object() {pcCompId}, Me.onEndgetLicenseActivationDelegate, Me.ongetLicenseActivationCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Sends a SAM01000DTO with no reply value. Like SaveDateTime, it takes the whole DTO
        ''' rather than separate fields.
        ''' </summary>
        Public Sub SaveTimeout(ByVal poNewEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO) Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.SaveTimeout
            MyBase.Channel.SaveTimeout(poNewEntity)
        End Sub
        
        ''' <summary>
        ''' Non-blocking form of SaveTimeout.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSaveTimeout(ByVal poNewEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.BeginSaveTimeout
            Return MyBase.Channel.BeginSaveTimeout(poNewEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure from the call begun with BeginSaveTimeout.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSaveTimeout(ByVal result As System.IAsyncResult) Implements SAM01000Front.SAM01000ServiceRef.ISAM01000Service.EndSaveTimeout
            MyBase.Channel.EndSaveTimeout(result)
        End Sub
        
        ''' <summary>
        ''' Takes the DTO from slot 0 of the array built by SaveTimeoutAsync.
        ''' </summary>
        Private Function OnBeginSaveTimeout(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poNewEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO = CType(inValues(0),SAM01000Front.SAM01000ServiceRef.SAM01000DTO)
            Return Me.BeginSaveTimeout(poNewEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Nothing is returned because there is no output. An exception thrown by End becomes the
        ''' event's Error.
        ''' </summary>
        Private Function OnEndSaveTimeout(ByVal result As System.IAsyncResult) As Object()
            Me.EndSaveTimeout(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Raises SaveTimeoutCompleted with plain args when a handler exists.
        ''' </summary>
        Private Sub OnSaveTimeoutCompleted(ByVal state As Object)
            If (Not (Me.SaveTimeoutCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000ServiceRef.ISAM01000Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent SaveTimeoutCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub SaveTimeoutAsync(ByVal poNewEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO)
            Me.SaveTimeoutAsync(poNewEntity, Nothing)
        End Sub

        Public Event SaveTimeoutCompleted As EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' The last of the event-based operations. It uses the same pattern of lazy delegates and a
        ''' one-slot argument array as the others.
        ''' </summary>
        Public Overloads Sub SaveTimeoutAsync(ByVal poNewEntity As SAM01000Front.SAM01000ServiceRef.SAM01000DTO, ByVal userState As Object)
            If (Me.onBeginSaveTimeoutDelegate Is Nothing) Then
                Me.onBeginSaveTimeoutDelegate = AddressOf Me.OnBeginSaveTimeout
            End If
            If (Me.onEndSaveTimeoutDelegate Is Nothing) Then
                Me.onEndSaveTimeoutDelegate = AddressOf Me.OnEndSaveTimeout
            End If
            If (Me.onSaveTimeoutCompletedDelegate Is Nothing) Then
                Me.onSaveTimeoutCompletedDelegate = AddressOf Me.OnSaveTimeoutCompleted
            End If
            Me.InvokeAsync(Me.onBeginSaveTimeoutDelegate, New Object() {poNewEntity}, Me.onEndSaveTimeoutDelegate, Me.onSaveTimeoutCompletedDelegate, userState)
        End Sub
        
    End Class
    
End Namespace
