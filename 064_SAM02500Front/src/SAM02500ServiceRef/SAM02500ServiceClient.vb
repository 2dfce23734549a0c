' Client proxy for a WCF service contract with four operations: fetch a record, save a record
' under a CRUD mode, delete a record, and a reprocess call taking two strings. It builds on
' ClientBase, and every call goes through the base class's Channel. Each operation comes three
' ways: a blocking call, a Begin/End pair in the IAsyncResult pattern, and an event-based Async
' method. The Async path gives InvokeAsync a begin delegate, an argument array, an end delegate
' and a completion callback. The base class starts the call with the array, gathers the reply as
' an object array through the end delegate, then posts the callback, which raises the matching
' Completed event; the cached delegates are the only state added to ClientBase.
Namespace SAM02500ServiceRef
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SAM02500ServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM02500Front.SAM02500ServiceRef.ISAM02500Service)
        Implements SAM02500Front.SAM02500ServiceRef.ISAM02500Service
        
        ''' <summary>
        ''' The twelve delegate fields start as Nothing and are filled on the first Async call of
        ''' their operation, then reused on later calls. They come in threes per operation: begin,
        ''' end and completion.
        ''' </summary>
        Private onBeginSvc_R_GetRecordDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_GetRecordDelegate As EndOperationDelegate
        
        Private onSvc_R_GetRecordCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginSvc_R_SaveDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_SaveDelegate As EndOperationDelegate
        
        Private onSvc_R_SaveCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginSvc_R_DeleteDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_DeleteDelegate As EndOperationDelegate
        
        Private onSvc_R_DeleteCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginReprocessDelegate As BeginOperationDelegate
        
        Private onEndReprocessDelegate As EndOperationDelegate
        
        Private onReprocessCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The parameterless form takes the endpoint for this contract from the application's
        ''' configuration, and ClientBase fails if that configuration does not single one out. The
        ''' other forms name a configured endpoint, override its address, or give binding and
        ''' address in code.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The string remoteAddress replaces only the address of the named configured endpoint; the
        ''' binding and behaviors still come from configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' These events fire only for calls started through the matching Async method; the blocking
        ''' and Begin/End forms never raise them. Delete and Reprocess carry plain
        ''' AsyncCompletedEventArgs because their operations return nothing.
        ''' </summary>
        Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of Svc_R_GetRecordCompletedEventArgs)
        
        Public Event Svc_R_SaveCompleted As System.EventHandler(Of Svc_R_SaveCompletedEventArgs)
        
        Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event ReprocessCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' Blocking call: the thread waits on the channel until the service replies or the channel
        ''' throws, and a fault from the service surfaces here as an exception.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As SAM02500DTO) As SAM02500DTO Implements ISAM02500Service.Svc_R_GetRecord
            Return MyBase.Channel.Svc_R_GetRecord(poEntity)
        End Function
        
        ''' <summary>
        ''' The IAsyncResult returned here must be passed to EndSvc_R_GetRecord to collect the DTO
        ''' or rethrow the call's error.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As SAM02500DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM02500Service.BeginSvc_R_GetRecord
            Return MyBase.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM02500DTO Implements ISAM02500Service.EndSvc_R_GetRecord
            Return MyBase.Channel.EndSvc_R_GetRecord(result)
        End Function
        
        ''' <summary>
        ''' InvokeAsync calls this with the array built in Svc_R_GetRecordAsync, so slot 0 must hold
        ''' the DTO; a different layout there would fail this cast.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM02500DTO = CType(inValues(0),SAM02500DTO)
            Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The single-slot array returned here becomes e.Results in the completion callback, where
        ''' the event args are built from it.
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM02500DTO = Me.EndSvc_R_GetRecord(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs through the SynchronizationContext that ClientBase captured when InvokeAsync was
        ''' called, so handlers on a UI thread run on that thread.
        ''' </summary>
        Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
            ' Svc_R_GetRecordCompletedEvent is the hidden backing field VB creates for the event;
            ' with no handler attached the completion is dropped without building event args.
            If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM02500Front.SAM02500ServiceRef.ISAM02500Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM02500Front.SAM02500ServiceRef.ISAM02500Service).InvokeAsyncCompletedEventArgs)
                ' Error, Cancelled and UserState are passed on unchanged, so a failed call still
                ' raises the event, with the exception in Error instead of thrown.
                RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Without a userState, calls in flight can't be told apart in the handler, since each
        ''' completion carries only what was passed here.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM02500DTO)
            Me.Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub
        
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM02500DTO, ByVal userState As Object)
            ' The three checks build the delegates once per client instance, so repeated Async
            ' calls don't allocate new delegates.
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
            End If
            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
            End If
            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
            End If
            ' The argument array's order here must match the indexes read back in
            ' OnBeginSvc_R_GetRecord.
            MyBase.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' The CRUD mode travels with the DTO to the service; the DTO returned is the service's
        ''' reply, not the object passed in.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As SAM02500DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM02500DTO Implements ISAM02500Service.Svc_R_Save
            Return MyBase.Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Save(ByVal poEntity As SAM02500DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM02500Service.BeginSvc_R_Save
            Return MyBase.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM02500DTO Implements ISAM02500Service.EndSvc_R_Save
            Return MyBase.Channel.EndSvc_R_Save(result)
        End Function
        
        ''' <summary>
        ''' Reads the array built in Svc_R_SaveAsync: slot 0 is the DTO and slot 1 the CRUD mode,
        ''' and swapping them in either place would break the cast.
        ''' </summary>
        Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM02500DTO = CType(inValues(0),SAM02500DTO)
            Dim poCRUDMode As R_Common.eCRUDMode = CType(inValues(1),R_Common.eCRUDMode)
            Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM02500DTO = Me.EndSvc_R_Save(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Same flow as the GetRecord completion: with a handler attached, the posted
        ''' InvokeAsyncCompletedEventArgs is repackaged with its Results array into the
        ''' Save-specific args.
        ''' </summary>
        Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM02500Front.SAM02500ServiceRef.ISAM02500Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM02500Front.SAM02500ServiceRef.ISAM02500Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As SAM02500DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
            Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate setup as Svc_R_GetRecordAsync. The array {poEntity, poCRUDMode} is
        ''' read back by index in OnBeginSvc_R_Save, so both methods must keep the same order.
        ''' </summary>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As SAM02500DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal userState As Object)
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
        ''' Returns nothing, so the only sign of failure is an exception from the channel.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As SAM02500DTO) Implements ISAM02500Service.Svc_R_Delete
            MyBase.Channel.Svc_R_Delete(poEntity)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Delete(ByVal poEntity As SAM02500DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM02500Service.BeginSvc_R_Delete
            Return MyBase.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements ISAM02500Service.EndSvc_R_Delete
            MyBase.Channel.EndSvc_R_Delete(result)
        End Sub
        
        Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM02500DTO = CType(inValues(0),SAM02500DTO)
            Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing because the operation has no result; the completion callback builds args
        ''' without Results, so nothing reads this array.
        ''' </summary>
        Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
            Me.EndSvc_R_Delete(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Builds plain AsyncCompletedEventArgs carrying only error, cancellation and user state.
        ''' </summary>
        Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM02500Front.SAM02500ServiceRef.ISAM02500Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM02500Front.SAM02500ServiceRef.ISAM02500Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As SAM02500DTO)
            Me.Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Array with the entity in slot 0, which OnBeginSvc_R_Delete reads back by index; the
        ''' delegates are cached the same way as for the other operations.
        ''' </summary>
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As SAM02500DTO, ByVal userState As Object)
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
        ''' Both strings go to the service as given; no check for Nothing or empty is made on this
        ''' side.
        ''' </summary>
        Public Sub Reprocess(ByVal pcCompanyId As String, ByVal pcEmailId As String) Implements ISAM02500Service.Reprocess
            MyBase.Channel.Reprocess(pcCompanyId, pcEmailId)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginReprocess(ByVal pcCompanyId As String, ByVal pcEmailId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM02500Service.BeginReprocess
            Return MyBase.Channel.BeginReprocess(pcCompanyId, pcEmailId, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndReprocess(ByVal result As System.IAsyncResult) Implements ISAM02500Service.EndReprocess
            MyBase.Channel.EndReprocess(result)
        End Sub
        
        ''' <summary>
        ''' Slot 0 is pcCompanyId and slot 1 pcEmailId, matching the order ReprocessAsync builds;
        ''' both are strings, so swapping them would not fail a cast but would send the values to
        ''' the wrong parameters.
        ''' </summary>
        Private Function OnBeginReprocess(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim pcCompanyId As String = CType(inValues(0),String)
            Dim pcEmailId As String = CType(inValues(1),String)
            Return Me.BeginReprocess(pcCompanyId, pcEmailId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing because the operation has no result, as with OnEndSvc_R_Delete.
        ''' </summary>
        Private Function OnEndReprocess(ByVal result As System.IAsyncResult) As Object()
            Me.EndReprocess(result)
            Return Nothing
        End Function
        
        Private Sub OnReprocessCompleted(ByVal state As Object)
            If (Not (Me.ReprocessCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM02500Front.SAM02500ServiceRef.ISAM02500Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM02500Front.SAM02500ServiceRef.ISAM02500Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent ReprocessCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub ReprocessAsync(ByVal pcCompanyId As String, ByVal pcEmailId As String)
            Me.ReprocessAsync(pcCompanyId, pcEmailId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches the three delegates, then packs the two strings in parameter order for
        ''' OnBeginReprocess.
        ''' </summary>
        Public Overloads Sub ReprocessAsync(ByVal pcCompanyId As String, ByVal pcEmailId As String, ByVal userState As Object)
            If (Me.onBeginReprocessDelegate Is Nothing) Then
                Me.onBeginReprocessDelegate = AddressOf Me.OnBeginReprocess
            End If
            If (Me.onEndReprocessDelegate Is Nothing) Then
                Me.onEndReprocessDelegate = AddressOf Me.OnEndReprocess
            End If
            If (Me.onReprocessCompletedDelegate Is Nothing) Then
                Me.onReprocessCompletedDelegate = AddressOf Me.OnReprocessCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginReprocessDelegate, New Object() {pcCompanyId, pcEmailId}, Me.onEndReprocessDelegate, Me.onReprocessCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
