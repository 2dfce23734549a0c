Namespace SAM01200ServiceRef
    
    ''' <summary>
    ''' This proxy relays every call to the service contract ISAM01200Service through
    ''' ClientBase.Channel. Each operation comes in three forms: a blocking call, a Begin/End pair,
    ''' and an event-based Async method that raises a Completed event. One instance owns one
    ''' channel. Once that channel faults after a communication error, later calls on the same
    ''' instance fail, so a new client has to be created.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SAM01200ServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM01200Front.SAM01200ServiceRef.ISAM01200Service)
        Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service
        
        ''' <summary>
        ''' Each operation keeps three delegates: begin, end and completed. They are created on
        ''' first use of that operation's Async method and reused for the life of the client, so
        ''' repeated calls build no new delegates.
        ''' </summary>
        Private onBeginSvc_R_GetRecordDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' Holds OnEndSvc_R_GetRecord once the first Svc_R_GetRecordAsync call sets it. InvokeAsync
        ''' calls it after the channel reports that the call has finished, and the array it returns
        ''' is what travels to the completed callback.
        ''' </summary>
        Private onEndSvc_R_GetRecordDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Holds OnSvc_R_GetRecordCompleted typed as SendOrPostCallback. That is the shape
        ''' InvokeAsync needs in order to post the completion back, with the event args passed as
        ''' the callback's single state argument.
        ''' </summary>
        Private onSvc_R_GetRecordCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Save's three fields follow the GetRecord pattern. Its begin delegate unpacks two slots
        ''' from the argument array: the entity at index 0 and the CRUD mode at index 1.
        ''' </summary>
        Private onBeginSvc_R_SaveDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_SaveDelegate As EndOperationDelegate
        
        Private onSvc_R_SaveCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delete's end delegate returns Nothing instead of an array, so the completion for this
        ''' operation carries no results at all, only Error, Cancelled and UserState.
        ''' </summary>
        Private onBeginSvc_R_DeleteDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_DeleteDelegate As EndOperationDelegate
        
        Private onSvc_R_DeleteCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The begin delegate stored here is handed Nothing for its argument array, because
        ''' getCmbCompanyAsync has nothing to pack.
        ''' </summary>
        Private onBegingetCmbCompanyDelegate As BeginOperationDelegate
        
        Private onEndgetCmbCompanyDelegate As EndOperationDelegate
        
        Private ongetCmbCompanyCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getCmbMenu moves one string, the company id, in slot 0 of its argument array and gets
        ''' one list back in slot 0 of its results.
        ''' </summary>
        Private onBegingetCmbMenuDelegate As BeginOperationDelegate
        
        Private onEndgetCmbMenuDelegate As EndOperationDelegate
        
        Private ongetCmbMenuCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getCmbCompanyCopy has the same one-string-in, one-list-out shape as getCmbMenu, but slot
        ''' 0 holds a user id.
        ''' </summary>
        Private onBegingetCmbCompanyCopyDelegate As BeginOperationDelegate
        
        Private onEndgetCmbCompanyCopyDelegate As EndOperationDelegate
        
        Private ongetCmbCompanyCopyCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getCmbMenuCopy's begin delegate reads two strings: company id at index 0 and user id at
        ''' index 1.
        ''' </summary>
        Private onBegingetCmbMenuCopyDelegate As BeginOperationDelegate
        
        Private onEndgetCmbMenuCopyDelegate As EndOperationDelegate
        
        Private ongetCmbMenuCopyCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' resetPass carries a SAM01200UserDTO in and a String out, each in slot 0 of its array.
        ''' </summary>
        Private onBeginresetPassDelegate As BeginOperationDelegate
        
        Private onEndresetPassDelegate As EndOperationDelegate
        
        Private onresetPassCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Like Delete's, SliceFiles' end delegate yields Nothing, so its completion has no result
        ''' to read.
        ''' </summary>
        Private onBeginSliceFilesDelegate As BeginOperationDelegate
        
        Private onEndSliceFilesDelegate As EndOperationDelegate
        
        Private onSliceFilesCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveImage packs the same two inputs as SliceFiles, pcUpdateBy at index 0 and the
        ''' SliceDTO at index 1, but its delegates drive a different service operation.
        ''' </summary>
        Private onBeginSaveImageDelegate As BeginOperationDelegate
        
        Private onEndSaveImageDelegate As EndOperationDelegate
        
        Private onSaveImageCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetImage's end delegate boxes the whole List(Of SliceDTO) as one object in slot 0, not
        ''' one slot per slice.
        ''' </summary>
        Private onBeginGetImageDelegate As BeginOperationDelegate
        
        Private onEndGetImageDelegate As EndOperationDelegate
        
        Private onGetImageCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getSMTP takes the company id in slot 0 and returns a single String in slot 0 of its
        ''' results.
        ''' </summary>
        Private onBegingetSMTPDelegate As BeginOperationDelegate
        
        Private onEndgetSMTPDelegate As EndOperationDelegate
        
        Private ongetSMTPCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Of all the operations here, only CheckAssignCompany's begin delegate unpacks three
        ''' slots: two strings and an Integer.
        ''' </summary>
        Private onBeginCheckAssignCompanyDelegate As BeginOperationDelegate
        
        Private onEndCheckAssignCompanyDelegate As EndOperationDelegate
        
        Private onCheckAssignCompanyCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetUserCompanyCount's end delegate boxes an Integer result. A handler gets it back
        ''' through the typed completed event args, not as a return value.
        ''' </summary>
        Private onBeginGetUserCompanyCountDelegate As BeginOperationDelegate
        
        Private onEndGetUserCompanyCountDelegate As EndOperationDelegate
        
        Private onGetUserCompanyCountCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' With no name given, the configuration must hold exactly one client endpoint for
        ''' ISAM01200Service. Zero or several endpoints make this constructor throw.
        ''' </summary>
        Public Sub New()
            ' Endpoint lookup happens inside ClientBase and no message is sent here. The channel
            ' itself is created only when an operation first goes through Channel.
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' endpointConfigurationName selects a named client endpoint from the application
        ''' configuration file.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            ' The name is matched against the name of a client endpoint for this contract, and
            ' both the address and the binding come from that entry.
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The address replaces the one in the named endpoint configuration, while the binding
        ''' still comes from that configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            ' The string is turned into an EndpointAddress, so a value that is not a valid
            ' absolute URI throws a UriFormatException here rather than at the first call.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' This overload takes a ready-made EndpointAddress, which can carry an identity or address
        ''' headers that a plain address string cannot express.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' This constructor needs no configuration file at all. The binding and address must match
        ''' what the service exposes.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' No configuration entry is read, so endpoint behaviours or binding settings defined
            ' in the configuration file do not apply to a client built this way.
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' These events are raised only for calls started through the matching Async methods. The
        ''' Begin/End pairs and the blocking calls never raise them.
        ''' </summary>
        Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of Svc_R_GetRecordCompletedEventArgs)
        
        ''' <summary>
        ''' Raised with args built from the one-element array that OnEndSvc_R_Save returns. That
        ''' array holds the DTO the service sent back.
        ''' </summary>
        Public Event Svc_R_SaveCompleted As System.EventHandler(Of Svc_R_SaveCompletedEventArgs)
        
        ''' <summary>
        ''' Typed with the base AsyncCompletedEventArgs because OnEndSvc_R_Delete produces no
        ''' results to expose.
        ''' </summary>
        Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' A handler should test e.Error first. When the End call throws, ClientBase reports the
        ''' exception through Error and the OnEnd method never builds a results array, so there is
        ''' no result to read.
        ''' </summary>
        Public Event getCmbCompanyCompleted As System.EventHandler(Of getCmbCompanyCompletedEventArgs)
        
        Public Event getCmbMenuCompleted As System.EventHandler(Of getCmbMenuCompletedEventArgs)
        
        Public Event getCmbCompanyCopyCompleted As System.EventHandler(Of getCmbCompanyCopyCompletedEventArgs)
        
        Public Event getCmbMenuCopyCompleted As System.EventHandler(Of getCmbMenuCopyCompletedEventArgs)
        
        ''' <summary>
        ''' The String produced by OnEndresetPass reaches handlers of this event through
        ''' resetPassCompletedEventArgs.
        ''' </summary>
        Public Event resetPassCompleted As System.EventHandler(Of resetPassCompletedEventArgs)
        
        ''' <summary>
        ''' SliceFilesCompleted and SaveImageCompleted both use the base args, since neither
        ''' operation returns data.
        ''' </summary>
        Public Event SliceFilesCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event SaveImageCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' GetImageCompleted delivers the whole List(Of SliceDTO) as one result, not one event per
        ''' slice.
        ''' </summary>
        Public Event GetImageCompleted As System.EventHandler(Of GetImageCompletedEventArgs)
        
        Public Event getSMTPCompleted As System.EventHandler(Of getSMTPCompletedEventArgs)
        
        ''' <summary>
        ''' CheckAssignCompanyCompleted's args are built from a one-element array holding the boxed
        ''' Boolean answer.
        ''' </summary>
        Public Event CheckAssignCompanyCompleted As System.EventHandler(Of CheckAssignCompanyCompletedEventArgs)
        
        ''' <summary>
        ''' Like the other events, this one follows only calls started through
        ''' GetUserCompanyCountAsync.
        ''' </summary>
        Public Event GetUserCompanyCountCompleted As System.EventHandler(Of GetUserCompanyCountCompletedEventArgs)
        
        ''' <summary>
        ''' This call blocks the calling thread until the service replies or the binding's timeout
        ''' expires. On the UI thread the form stops responding for that time.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As SAM01200UserDTO) As SAM01200UserDTO Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.Svc_R_GetRecord
            ' Channel is the single proxy channel ClientBase builds for this instance. Every
            ' blocking, Begin and End method in this class routes through that same object, so the
            ' operations share its state.
            Return MyBase.Channel.Svc_R_GetRecord(poEntity)
        End Function
        
        ''' <summary>
        ''' Advanced hides this member from IntelliSense by default. It must be paired with
        ''' EndSvc_R_GetRecord on the same IAsyncResult.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As SAM01200UserDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.BeginSvc_R_GetRecord
            ' The callback may run on a thread chosen by the channel rather than the caller's, so
            ' code in it must not touch UI controls directly. asyncState comes back as the
            ' AsyncState of the returned IAsyncResult.
            Return MyBase.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Any fault or communication error from the call is thrown here, not in the Begin method.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM01200UserDTO Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.EndSvc_R_GetRecord
            ' If the call has not finished yet, this blocks until it does. The IAsyncResult must
            ' be the one returned by BeginSvc_R_GetRecord on this client.
            Return MyBase.Channel.EndSvc_R_GetRecord(result)
        End Function
        
        ''' <summary>
        ''' The inValues array is read by position. Index 0 must hold the entity, in the order
        ''' packed by Svc_R_GetRecordAsync. A wrong order or type fails here with an
        ''' InvalidCastException on the worker side, not at the call site.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01200UserDTO
            poEntity = CType(inValues(0),SAM01200UserDTO)
            ' Routing through the public Begin method keeps the event-based path on the same
            ' channel call that direct Begin/End users make. The callback and asyncState here
            ' belong to InvokeAsync, not to the code that called the Async method.
            Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The single return value is wrapped as element 0 of an object array. That array is what
        ''' reaches the Completed event args as e.Results.
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM01200UserDTO
            ' If End throws, the exception leaves this method, and InvokeAsync records it as the
            ' Error of the completion instead of raising it on the caller's thread.
            retVal = Me.EndSvc_R_GetRecord(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' The completed callback can run with no handler attached. In that case nothing is raised,
        ''' and the result or error of the call is dropped without notice. Attach the handler before
        ''' calling the Async method if failures must be seen.
        ''' </summary>
        Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
            ' In VB, Not binds more loosely than Is, so this test reads Not (field Is Nothing).
            ' Svc_R_GetRecordCompletedEvent is the hidden field VB creates to back the event, and
            ' it stays Nothing while no handler is attached.
            If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
                ' The state posted by ClientBase is always an InvokeAsyncCompletedEventArgs. Its
                ' Results holds the array returned by OnEndSvc_R_GetRecord.
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                ' The four values from ClientBase are handed to the typed args unchanged. For
                ' example, a userState of 42 given to Svc_R_GetRecordAsync arrives as e.UserState
                ' 42, and e.Results is the array {returned DTO}.
                RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This overload passes Nothing as userState, so overlapping calls cannot be told apart in
        ''' the handler.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM01200UserDTO)
            ' Forwarding to the two-argument overload means both overloads share one delegate
            ' set-up and one InvokeAsync call.
            Me.Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed back unchanged as e.UserState in the Completed event. Pass a
        ''' distinct value to tell overlapping calls to the same operation apart.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM01200UserDTO, ByVal userState As Object)
            ' The check and assignment are not synchronized. Each Async method fills only its own
            ' three fields and always assigns the same method.
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                ' No method in this class sets these fields back to Nothing. Each test is
                ' therefore true only on the first Async call for this operation, and later calls
                ' reuse the stored delegates.
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
            End If
            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
            End If
            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                ' Keeping the completed callback in a field means the same SendOrPostCallback
                ' instance goes to InvokeAsync on every call.
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
            End If
            ' ClientBase.InvokeAsync captures the SynchronizationContext that is current when this
            ' method is called and posts the completed callback to it. Called from a Windows Forms
            ' UI thread, the Completed handler therefore runs on that UI thread and may touch
            ' controls directly.
            MyBase.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' The returned DTO is the one the service sends back, not the instance passed in. Callers
        ''' should use the return value to see values set by the service.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As SAM01200UserDTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM01200UserDTO Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.Svc_R_Save
            ' Both arguments go to the service in one request. Like Svc_R_GetRecord, this waits
            ' for the reply on the calling thread.
            Return MyBase.Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Save(ByVal poEntity As SAM01200UserDTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.BeginSvc_R_Save
            ' poEntity is sent as serialized data, so changes the service makes to it reach the
            ' caller only through the DTO returned by EndSvc_R_Save, not through the object passed
            ' here.
            Return MyBase.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM01200UserDTO Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.EndSvc_R_Save
            ' Returns the DTO read from the reply. An error reply from the service surfaces here
            ' as an exception.
            Return MyBase.Channel.EndSvc_R_Save(result)
        End Function
        
        Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01200UserDTO
            poEntity = CType(inValues(0),SAM01200UserDTO)
            Dim poCRUDMode As R_Common.eCRUDMode
            ' The CRUD mode travels boxed in the object array. It must be unboxed to exactly
            ' R_Common.eCRUDMode, the type packed in Svc_R_SaveAsync.
            poCRUDMode = CType(inValues(1),R_Common.eCRUDMode)
            ' The arguments are forwarded in signature order: entity, mode, then the callback and
            ' state supplied by InvokeAsync.
            Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM01200UserDTO
            ' An exception from EndSvc_R_Save ends up in e.Error of Svc_R_SaveCompleted, not on
            ' the thread that called Svc_R_SaveAsync.
            retVal = Me.EndSvc_R_Save(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
            ' This is the same subscriber test as on the GetRecord path, applied to the hidden
            ' field behind Svc_R_SaveCompleted.
            If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                ' The args are built from OnEndSvc_R_Save's array, so element 0 of e.Results is
                ' the DTO returned by the service.
                RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As SAM01200UserDTO, ByVal poCRUDMode As R_Common.eCRUDMode)
            ' With Nothing as userState, the handler sees e.UserState as Nothing for every call
            ' made through this overload.
            Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub
        
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As SAM01200UserDTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal userState As Object)
            ' This is the same lazy set-up as for GetRecord, filling Save's own three fields. They
            ' are independent of every other operation's fields.
            If (Me.onBeginSvc_R_SaveDelegate Is Nothing) Then
                Me.onBeginSvc_R_SaveDelegate = AddressOf Me.OnBeginSvc_R_Save
            End If
            If (Me.onEndSvc_R_SaveDelegate Is Nothing) Then
                Me.onEndSvc_R_SaveDelegate = AddressOf Me.OnEndSvc_R_Save
            End If
            If (Me.onSvc_R_SaveCompletedDelegate Is Nothing) Then
                Me.onSvc_R_SaveCompletedDelegate = AddressOf Me.OnSvc_R_SaveCompleted
            End If
            ' The order is entity first, then mode, matching the indexes read in
            ' OnBeginSvc_R_Save.
            MyBase.InvokeAsync(Me.onBeginSvc_R_SaveDelegate, New Object() {poEntity, poCRUDMode}, Me.onEndSvc_R_SaveDelegate, Me.onSvc_R_SaveCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' This is a one-way result from the client's view: there is no return value, and failure
        ''' surfaces only as an exception.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As SAM01200UserDTO) Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.Svc_R_Delete
            ' The call still waits for the service's reply even though nothing is returned, so an
            ' error from the delete reaches the caller as an exception.
            MyBase.Channel.Svc_R_Delete(poEntity)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Delete(ByVal poEntity As SAM01200UserDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.BeginSvc_R_Delete
            ' Begin returns at once. Completion is learned through the callback or by waiting on
            ' the returned IAsyncResult.
            Return MyBase.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.EndSvc_R_Delete
            ' Nothing is returned, but this call must still be made to observe any error raised by
            ' the delete.
            MyBase.Channel.EndSvc_R_Delete(result)
        End Sub
        
        Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01200UserDTO
            poEntity = CType(inValues(0),SAM01200UserDTO)
            ' The entity comes from slot 0 of the one-element array built in Svc_R_DeleteAsync.
            Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
            ' End is called even without a result so that a failed delete throws here and is
            ' reported as e.Error.
            Me.EndSvc_R_Delete(result)
            ' Delete returns no value, so no results array exists. Its Completed event carries
            ' only Error, Cancelled and UserState.
            Return Nothing
        End Function
        
        Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
            ' The check reads the hidden field behind Svc_R_DeleteCompleted. When it is Nothing,
            ' no args are built at all.
            If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs is used because there is no result to expose.
                ' Callers learn about failure only through e.Error.
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As SAM01200UserDTO)
            ' Forwards with userState set to Nothing.
            Me.Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub
        
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As SAM01200UserDTO, ByVal userState As Object)
            ' Delete's fields fill on its own first Async call. Using Save first does not prepare
            ' them.
            If (Me.onBeginSvc_R_DeleteDelegate Is Nothing) Then
                Me.onBeginSvc_R_DeleteDelegate = AddressOf Me.OnBeginSvc_R_Delete
            End If
            If (Me.onEndSvc_R_DeleteDelegate Is Nothing) Then
                Me.onEndSvc_R_DeleteDelegate = AddressOf Me.OnEndSvc_R_Delete
            End If
            If (Me.onSvc_R_DeleteCompletedDelegate Is Nothing) Then
                Me.onSvc_R_DeleteCompletedDelegate = AddressOf Me.OnSvc_R_DeleteCompleted
            End If
            ' One element only, matching the single index that OnBeginSvc_R_Delete reads.
            MyBase.InvokeAsync(Me.onBeginSvc_R_DeleteDelegate, New Object() {poEntity}, Me.onEndSvc_R_DeleteDelegate, Me.onSvc_R_DeleteCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' The company list comes back as List(Of cmbDTO). No input narrows it.
        ''' </summary>
        Public Function getCmbCompany() As System.Collections.Generic.List(Of cmbDTO) Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.getCmbCompany
            ' getCmbCompany is written without parentheses. VB treats that the same as
            ' getCmbCompany(), so this is a plain call through the channel.
            Return MyBase.Channel.getCmbCompany
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetCmbCompany(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.BegingetCmbCompany
            ' Only callback and asyncState are passed, matching the operation's empty parameter
            ' list.
            Return MyBase.Channel.BegingetCmbCompany(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetCmbCompany(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of cmbDTO) Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.EndgetCmbCompany
            ' Returns the List(Of cmbDTO) read from the reply, or throws if the call failed.
            Return MyBase.Channel.EndgetCmbCompany(result)
        End Function
        
        Private Function OnBegingetCmbCompany(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This operation takes no arguments, and the inValues passed here is Nothing, so it
            ' must not be indexed.
            Return Me.BegingetCmbCompany(callback, asyncState)
        End Function
        
        Private Function OnEndgetCmbCompany(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.Collections.Generic.List(Of cmbDTO)
            ' The whole list sits in slot 0 as one object. Even an empty list yields a one-element
            ' array, so e.Results is never empty when the call succeeds.
            retVal = Me.EndgetCmbCompany(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetCmbCompanyCompleted(ByVal state As Object)
            ' This tests the hidden field behind getCmbCompanyCompleted. Without a subscriber, the
            ' list is never surfaced.
            If (Not (Me.getCmbCompanyCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                ' The typed args receive the array from OnEndgetCmbCompany, whose element 0 is the
                ' company list.
                RaiseEvent getCmbCompanyCompleted(Me, New getCmbCompanyCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getCmbCompanyAsync()
            ' Delegates to the userState overload with Nothing.
            Me.getCmbCompanyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' No argument goes to the service, but userState still flows through to e.UserState.
        ''' </summary>
        Public Overloads Sub getCmbCompanyAsync(ByVal userState As Object)
            ' This is the lazy delegate set-up for getCmbCompany's three fields. The first call
            ' assigns them and later calls skip each assignment.
            If (Me.onBegingetCmbCompanyDelegate Is Nothing) Then
                Me.onBegingetCmbCompanyDelegate = AddressOf Me.OnBegingetCmbCompany
            End If
            If (Me.onEndgetCmbCompanyDelegate Is Nothing) Then
                Me.onEndgetCmbCompanyDelegate = AddressOf Me.OnEndgetCmbCompany
            End If
            If (Me.ongetCmbCompanyCompletedDelegate Is Nothing) Then
                Me.ongetCmbCompanyCompletedDelegate = AddressOf Me.OngetCmbCompanyCompleted
            End If
            ' Nothing is passed instead of an empty array. OnBegingetCmbCompany never reads it.
            MyBase.InvokeAsync(Me.onBegingetCmbCompanyDelegate, Nothing, Me.onEndgetCmbCompanyDelegate, Me.ongetCmbCompanyCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' pcCompId selects the company whose menus are listed.
        ''' </summary>
        Public Function getCmbMenu(ByVal pcCompId As String) As System.Collections.Generic.List(Of cmbDTO) Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.getCmbMenu
            ' The company id is sent as given. This method does not change or check Nothing or an
            ' empty string before the service sees it.
            Return MyBase.Channel.getCmbMenu(pcCompId)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetCmbMenu(ByVal pcCompId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.BegingetCmbMenu
            ' Begin form of getCmbMenu. The company id travels with the request, and the callback
            ' fires once the reply arrives.
            Return MyBase.Channel.BegingetCmbMenu(pcCompId, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetCmbMenu(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of cmbDTO) Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.EndgetCmbMenu
            ' Blocks until the menu list is available if the call is still running, then returns
            ' it.
            Return MyBase.Channel.EndgetCmbMenu(result)
        End Function
        
        Private Function OnBegingetCmbMenu(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim pcCompId As String
            ' CType from Object to String uses VB's runtime conversion. A Nothing in slot 0
            ' becomes a Nothing company id rather than an error.
            pcCompId = CType(inValues(0),String)
            Return Me.BegingetCmbMenu(pcCompId, callback, asyncState)
        End Function
        
        Private Function OnEndgetCmbMenu(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.Collections.Generic.List(Of cmbDTO)
            ' A throw here becomes e.Error in getCmbMenuCompleted.
            retVal = Me.EndgetCmbMenu(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetCmbMenuCompleted(ByVal state As Object)
            ' Subscriber test on the hidden field behind getCmbMenuCompleted.
            If (Not (Me.getCmbMenuCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                ' Element 0 of e.Results is the menu list returned by EndgetCmbMenu.
                RaiseEvent getCmbMenuCompleted(Me, New getCmbMenuCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getCmbMenuAsync(ByVal pcCompId As String)
            ' Forwards with userState set to Nothing.
            Me.getCmbMenuAsync(pcCompId, Nothing)
        End Sub
        
        Public Overloads Sub getCmbMenuAsync(ByVal pcCompId As String, ByVal userState As Object)
            ' Lazy set-up of getCmbMenu's three fields, done once per client instance.
            If (Me.onBegingetCmbMenuDelegate Is Nothing) Then
                Me.onBegingetCmbMenuDelegate = AddressOf Me.OnBegingetCmbMenu
            End If
            If (Me.onEndgetCmbMenuDelegate Is Nothing) Then
                Me.onEndgetCmbMenuDelegate = AddressOf Me.OnEndgetCmbMenu
            End If
            If (Me.ongetCmbMenuCompletedDelegate Is Nothing) Then
                Me.ongetCmbMenuCompletedDelegate = AddressOf Me.OngetCmbMenuCompleted
            End If
            ' A single-slot array matching OnBegingetCmbMenu, which reads index 0 only.
            MyBase.InvokeAsync(Me.onBegingetCmbMenuDelegate, New Object() {pcCompId}, Me.onEndgetCmbMenuDelegate, Me.ongetCmbMenuCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' The companies are listed per user through pcUserId.
        ''' </summary>
        Public Function getCmbCompanyCopy(ByVal pcUserId As String) As System.Collections.Generic.List(Of cmbDTO) Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.getCmbCompanyCopy
            ' Sends pcUserId where getCmbMenu sends a company id. Both are plain strings, so
            ' passing one for the other compiles without complaint.
            Return MyBase.Channel.getCmbCompanyCopy(pcUserId)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetCmbCompanyCopy(ByVal pcUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.BegingetCmbCompanyCopy
            ' Begin form of getCmbCompanyCopy, taking the user id plus the usual callback and
            ' state.
            Return MyBase.Channel.BegingetCmbCompanyCopy(pcUserId, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetCmbCompanyCopy(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of cmbDTO) Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.EndgetCmbCompanyCopy
            ' Returns the company list for the user once the call is done.
            Return MyBase.Channel.EndgetCmbCompanyCopy(result)
        End Function
        
        Private Function OnBegingetCmbCompanyCopy(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim pcUserId As String
            ' The user id is read from slot 0, as packed by getCmbCompanyCopyAsync.
            pcUserId = CType(inValues(0),String)
            Return Me.BegingetCmbCompanyCopy(pcUserId, callback, asyncState)
        End Function
        
        Private Function OnEndgetCmbCompanyCopy(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.Collections.Generic.List(Of cmbDTO)
            ' The list becomes element 0 of the results that getCmbCompanyCopyCompletedEventArgs
            ' receives.
            retVal = Me.EndgetCmbCompanyCopy(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetCmbCompanyCopyCompleted(ByVal state As Object)
            ' Subscriber test on the hidden field behind getCmbCompanyCopyCompleted.
            If (Not (Me.getCmbCompanyCopyCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent getCmbCompanyCopyCompleted(Me, New getCmbCompanyCopyCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getCmbCompanyCopyAsync(ByVal pcUserId As String)
            ' Forwards with userState set to Nothing.
            Me.getCmbCompanyCopyAsync(pcUserId, Nothing)
        End Sub
        
        Public Overloads Sub getCmbCompanyCopyAsync(ByVal pcUserId As String, ByVal userState As Object)
            ' Lazy set-up of getCmbCompanyCopy's three fields.
            If (Me.onBegingetCmbCompanyCopyDelegate Is Nothing) Then
                Me.onBegingetCmbCompanyCopyDelegate = AddressOf Me.OnBegingetCmbCompanyCopy
            End If
            If (Me.onEndgetCmbCompanyCopyDelegate Is Nothing) Then
                Me.onEndgetCmbCompanyCopyDelegate = AddressOf Me.OnEndgetCmbCompanyCopy
            End If
            If (Me.ongetCmbCompanyCopyCompletedDelegate Is Nothing) Then
                Me.ongetCmbCompanyCopyCompletedDelegate = AddressOf Me.OngetCmbCompanyCopyCompleted
            End If
            ' A single-slot array holding the user id.
            MyBase.InvokeAsync(Me.onBegingetCmbCompanyCopyDelegate, New Object() {pcUserId}, Me.onEndgetCmbCompanyCopyDelegate, Me.ongetCmbCompanyCopyCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Unlike getCmbMenu, this lookup takes a user id as well as the company id.
        ''' </summary>
        Public Function getCmbMenuCopy(ByVal pcCompId As String, ByVal pcUserId As String) As System.Collections.Generic.List(Of cmbDTO) Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.getCmbMenuCopy
            ' Company id first, user id second, as in the contract method. Both are strings, so
            ' their position is the only thing that tells them apart.
            Return MyBase.Channel.getCmbMenuCopy(pcCompId, pcUserId)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetCmbMenuCopy(ByVal pcCompId As String, ByVal pcUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.BegingetCmbMenuCopy
            ' Begin form of getCmbMenuCopy. The same two ids in the same order are passed before
            ' the callback and state.
            Return MyBase.Channel.BegingetCmbMenuCopy(pcCompId, pcUserId, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetCmbMenuCopy(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of cmbDTO) Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.EndgetCmbMenuCopy
            ' Returns the menu list once the call has finished, blocking if it has not.
            Return MyBase.Channel.EndgetCmbMenuCopy(result)
        End Function
        
        Private Function OnBegingetCmbMenuCopy(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim pcCompId As String
            ' Slot 0 holds the company id, packed first by getCmbMenuCopyAsync.
            pcCompId = CType(inValues(0),String)
            Dim pcUserId As String
            ' Index 1 is the user id. It must stay in step with the array built in
            ' getCmbMenuCopyAsync.
            pcUserId = CType(inValues(1),String)
            Return Me.BegingetCmbMenuCopy(pcCompId, pcUserId, callback, asyncState)
        End Function
        
        Private Function OnEndgetCmbMenuCopy(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.Collections.Generic.List(Of cmbDTO)
            ' The menu list is wrapped as the only element of the results array.
            retVal = Me.EndgetCmbMenuCopy(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetCmbMenuCopyCompleted(ByVal state As Object)
            ' Subscriber test on the hidden field behind getCmbMenuCopyCompleted.
            If (Not (Me.getCmbMenuCopyCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent getCmbMenuCopyCompleted(Me, New getCmbMenuCopyCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getCmbMenuCopyAsync(ByVal pcCompId As String, ByVal pcUserId As String)
            ' Forwards both ids with userState set to Nothing.
            Me.getCmbMenuCopyAsync(pcCompId, pcUserId, Nothing)
        End Sub
        
        Public Overloads Sub getCmbMenuCopyAsync(ByVal pcCompId As String, ByVal pcUserId As String, ByVal userState As Object)
            ' Lazy set-up of getCmbMenuCopy's three fields.
            If (Me.onBegingetCmbMenuCopyDelegate Is Nothing) Then
                Me.onBegingetCmbMenuCopyDelegate = AddressOf Me.OnBegingetCmbMenuCopy
            End If
            If (Me.onEndgetCmbMenuCopyDelegate Is Nothing) Then
                Me.onEndgetCmbMenuCopyDelegate = AddressOf Me.OnEndgetCmbMenuCopy
            End If
            If (Me.ongetCmbMenuCopyCompletedDelegate Is Nothing) Then
                Me.ongetCmbMenuCopyCompletedDelegate = AddressOf Me.OngetCmbMenuCopyCompleted
            End If
            ' Both arguments are strings, so swapping company and user id compiles and casts
            ' without error. Only the order here, matching OnBegingetCmbMenuCopy, keeps them
            ' apart.
            MyBase.InvokeAsync(Me.onBegingetCmbMenuCopyDelegate, New Object() {pcCompId, pcUserId}, Me.onEndgetCmbMenuCopyDelegate, Me.ongetCmbMenuCopyCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' The service returns a String for the reset. Its content is whatever the service
        ''' produces.
        ''' </summary>
        Public Function resetPass(ByVal poParam As SAM01200UserDTO) As String Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.resetPass
            ' poParam is sent as a whole DTO. Which of its fields the reset uses is decided on the
            ' service side.
            Return MyBase.Channel.resetPass(poParam)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginresetPass(ByVal poParam As SAM01200UserDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.BeginresetPass
            ' Begin form of resetPass. The DTO goes out with the request.
            Return MyBase.Channel.BeginresetPass(poParam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndresetPass(ByVal result As System.IAsyncResult) As String Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.EndresetPass
            ' Returns the String from the reply, or throws if the reset call failed.
            Return MyBase.Channel.EndresetPass(result)
        End Function
        
        Private Function OnBeginresetPass(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As SAM01200UserDTO
            ' The DTO comes from slot 0 of the array built in resetPassAsync.
            poParam = CType(inValues(0),SAM01200UserDTO)
            Return Me.BeginresetPass(poParam, callback, asyncState)
        End Function
        
        Private Function OnEndresetPass(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            ' The String result is placed in slot 0 for resetPassCompletedEventArgs.
            retVal = Me.EndresetPass(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnresetPassCompleted(ByVal state As Object)
            ' Subscriber test on the hidden field behind resetPassCompleted.
            If (Not (Me.resetPassCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent resetPassCompleted(Me, New resetPassCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub resetPassAsync(ByVal poParam As SAM01200UserDTO)
            ' Forwards with userState set to Nothing.
            Me.resetPassAsync(poParam, Nothing)
        End Sub
        
        Public Overloads Sub resetPassAsync(ByVal poParam As SAM01200UserDTO, ByVal userState As Object)
            ' Lazy set-up of resetPass's three fields.
            If (Me.onBeginresetPassDelegate Is Nothing) Then
                Me.onBeginresetPassDelegate = AddressOf Me.OnBeginresetPass
            End If
            If (Me.onEndresetPassDelegate Is Nothing) Then
                Me.onEndresetPassDelegate = AddressOf Me.OnEndresetPass
            End If
            If (Me.onresetPassCompletedDelegate Is Nothing) Then
                Me.onresetPassCompletedDelegate = AddressOf Me.OnresetPassCompleted
            End If
            ' A single-slot array holding poParam.
            MyBase.InvokeAsync(Me.onBeginresetPassDelegate, New Object() {poParam}, Me.onEndresetPassDelegate, Me.onresetPassCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' There is no return value. The upload's outcome is known only by the absence of an
        ''' exception, or by e.Error in the async form.
        ''' </summary>
        Public Sub SliceFiles(ByVal pcUpdateBy As String, ByVal poSlice As SliceDTO) Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.SliceFiles
            ' pcUpdateBy and poSlice travel in one request. The method returns only after the
            ' service replies.
            MyBase.Channel.SliceFiles(pcUpdateBy, poSlice)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSliceFiles(ByVal pcUpdateBy As String, ByVal poSlice As SliceDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.BeginSliceFiles
            ' Begin form of SliceFiles. Both inputs go out with the request.
            Return MyBase.Channel.BeginSliceFiles(pcUpdateBy, poSlice, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSliceFiles(ByVal result As System.IAsyncResult) Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.EndSliceFiles
            ' Returns nothing, but must be called to learn whether the upload failed.
            MyBase.Channel.EndSliceFiles(result)
        End Sub
        
        Private Function OnBeginSliceFiles(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim pcUpdateBy As String
            pcUpdateBy = CType(inValues(0),String)
            Dim poSlice As SliceDTO
            poSlice = CType(inValues(1),SliceDTO)
            ' Two slots, a string then a SliceDTO, in the order SliceFilesAsync packs them.
            ' Swapping them would fail the SliceDTO cast.
            Return Me.BeginSliceFiles(pcUpdateBy, poSlice, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' SliceFiles has no result, so Nothing is returned and the completed event uses
        ''' AsyncCompletedEventArgs.
        ''' </summary>
        Private Function OnEndSliceFiles(ByVal result As System.IAsyncResult) As Object()
            ' Calling End lets any error from the upload reach InvokeAsync, which then sets
            ' e.Error.
            Me.EndSliceFiles(result)
            Return Nothing
        End Function
        
        Private Sub OnSliceFilesCompleted(ByVal state As Object)
            ' Subscriber test on the hidden field behind SliceFilesCompleted.
            If (Not (Me.SliceFilesCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                ' No results are passed on because OnEndSliceFiles returned Nothing.
                RaiseEvent SliceFilesCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub SliceFilesAsync(ByVal pcUpdateBy As String, ByVal poSlice As SliceDTO)
            ' Forwards with userState set to Nothing.
            Me.SliceFilesAsync(pcUpdateBy, poSlice, Nothing)
        End Sub
        
        Public Overloads Sub SliceFilesAsync(ByVal pcUpdateBy As String, ByVal poSlice As SliceDTO, ByVal userState As Object)
            ' Lazy set-up of SliceFiles' three fields.
            If (Me.onBeginSliceFilesDelegate Is Nothing) Then
                Me.onBeginSliceFilesDelegate = AddressOf Me.OnBeginSliceFiles
            End If
            If (Me.onEndSliceFilesDelegate Is Nothing) Then
                Me.onEndSliceFilesDelegate = AddressOf Me.OnEndSliceFiles
            End If
            If (Me.onSliceFilesCompletedDelegate Is Nothing) Then
                Me.onSliceFilesCompletedDelegate = AddressOf Me.OnSliceFilesCompleted
            End If
            ' Two slots: pcUpdateBy at index 0 and poSlice at index 1, read in that order by
            ' OnBeginSliceFiles.
            MyBase.InvokeAsync(Me.onBeginSliceFilesDelegate, New Object() {pcUpdateBy, poSlice}, Me.onEndSliceFilesDelegate, Me.onSliceFilesCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' This takes the same parameter shape as SliceFiles but reaches a separate service
        ''' operation.
        ''' </summary>
        Public Sub SaveImage(ByVal pcUpdateBy As String, ByVal poSlice As SliceDTO) Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.SaveImage
            ' Blocks until the service replies. With no return value, success means only that no
            ' exception was thrown.
            MyBase.Channel.SaveImage(pcUpdateBy, poSlice)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSaveImage(ByVal pcUpdateBy As String, ByVal poSlice As SliceDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.BeginSaveImage
            ' Begin form of SaveImage. The update-by string and the slice go out with the request.
            Return MyBase.Channel.BeginSaveImage(pcUpdateBy, poSlice, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSaveImage(ByVal result As System.IAsyncResult) Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.EndSaveImage
            ' Returns nothing. It is called to observe an error from the save.
            MyBase.Channel.EndSaveImage(result)
        End Sub
        
        Private Function OnBeginSaveImage(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim pcUpdateBy As String
            pcUpdateBy = CType(inValues(0),String)
            Dim poSlice As SliceDTO
            ' The SliceDTO is read from slot 1, after the pcUpdateBy string in slot 0.
            poSlice = CType(inValues(1),SliceDTO)
            Return Me.BeginSaveImage(pcUpdateBy, poSlice, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' SaveImage has no result, so Nothing is returned instead of a results array.
        ''' </summary>
        Private Function OnEndSaveImage(ByVal result As System.IAsyncResult) As Object()
            ' As with SliceFiles, End is called only to let a failure reach e.Error.
            Me.EndSaveImage(result)
            Return Nothing
        End Function
        
        Private Sub OnSaveImageCompleted(ByVal state As Object)
            ' Subscriber test on the hidden field behind SaveImageCompleted.
            If (Not (Me.SaveImageCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                ' The base args carry only Error, Cancelled and UserState, since there is no
                ' result.
                RaiseEvent SaveImageCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub SaveImageAsync(ByVal pcUpdateBy As String, ByVal poSlice As SliceDTO)
            ' Forwards with userState set to Nothing.
            Me.SaveImageAsync(pcUpdateBy, poSlice, Nothing)
        End Sub
        
        Public Overloads Sub SaveImageAsync(ByVal pcUpdateBy As String, ByVal poSlice As SliceDTO, ByVal userState As Object)
            ' Lazy set-up of SaveImage's three fields.
            If (Me.onBeginSaveImageDelegate Is Nothing) Then
                Me.onBeginSaveImageDelegate = AddressOf Me.OnBeginSaveImage
            End If
            If (Me.onEndSaveImageDelegate Is Nothing) Then
                Me.onEndSaveImageDelegate = AddressOf Me.OnEndSaveImage
            End If
            If (Me.onSaveImageCompletedDelegate Is Nothing) Then
                Me.onSaveImageCompletedDelegate = AddressOf Me.OnSaveImageCompleted
            End If
            ' Same two-slot layout as SliceFilesAsync, matching OnBeginSaveImage.
            MyBase.InvokeAsync(Me.onBeginSaveImageDelegate, New Object() {pcUpdateBy, poSlice}, Me.onEndSaveImageDelegate, Me.onSaveImageCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' The image is returned as a list of SliceDTO for the given user, not as a single object.
        ''' </summary>
        Public Function GetImage(ByVal pcUserId As String) As System.Collections.Generic.List(Of SliceDTO) Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.GetImage
            ' The service returns the list for pcUserId in one reply. The whole list arrives
            ' before this method returns.
            Return MyBase.Channel.GetImage(pcUserId)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetImage(ByVal pcUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.BeginGetImage
            ' Begin form of GetImage for one user id.
            Return MyBase.Channel.BeginGetImage(pcUserId, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetImage(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of SliceDTO) Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.EndGetImage
            ' Returns the List(Of SliceDTO) from the reply once the call has finished.
            Return MyBase.Channel.EndGetImage(result)
        End Function
        
        Private Function OnBeginGetImage(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim pcUserId As String
            ' The user id comes from slot 0 of the array built in GetImageAsync.
            pcUserId = CType(inValues(0),String)
            Return Me.BeginGetImage(pcUserId, callback, asyncState)
        End Function
        
        Private Function OnEndGetImage(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.Collections.Generic.List(Of SliceDTO)
            ' An exception here becomes e.Error in GetImageCompleted, and then no list is
            ' delivered.
            retVal = Me.EndGetImage(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetImageCompleted(ByVal state As Object)
            ' Subscriber test on the hidden field behind GetImageCompleted.
            If (Not (Me.GetImageCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                ' Element 0 of e.Results is the full slice list.
                RaiseEvent GetImageCompleted(Me, New GetImageCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetImageAsync(ByVal pcUserId As String)
            ' Forwards with userState set to Nothing.
            Me.GetImageAsync(pcUserId, Nothing)
        End Sub
        
        Public Overloads Sub GetImageAsync(ByVal pcUserId As String, ByVal userState As Object)
            ' Lazy set-up of GetImage's three fields.
            If (Me.onBeginGetImageDelegate Is Nothing) Then
                Me.onBeginGetImageDelegate = AddressOf Me.OnBeginGetImage
            End If
            If (Me.onEndGetImageDelegate Is Nothing) Then
                Me.onEndGetImageDelegate = AddressOf Me.OnEndGetImage
            End If
            If (Me.onGetImageCompletedDelegate Is Nothing) Then
                Me.onGetImageCompletedDelegate = AddressOf Me.OnGetImageCompleted
            End If
            ' A single-slot array holding the user id.
            MyBase.InvokeAsync(Me.onBeginGetImageDelegate, New Object() {pcUserId}, Me.onEndGetImageDelegate, Me.onGetImageCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' The mail server settings for the company come back as one String.
        ''' </summary>
        Public Function getSMTP(ByVal pcCompId As String) As String Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.getSMTP
            ' The company id is sent as given, and the String reply is returned unchanged.
            Return MyBase.Channel.getSMTP(pcCompId)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetSMTP(ByVal pcCompId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.BegingetSMTP
            ' Begin form of getSMTP for one company id.
            Return MyBase.Channel.BegingetSMTP(pcCompId, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetSMTP(ByVal result As System.IAsyncResult) As String Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.EndgetSMTP
            ' Returns the String from the reply, blocking if the call is still running.
            Return MyBase.Channel.EndgetSMTP(result)
        End Function
        
        Private Function OnBegingetSMTP(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim pcCompId As String
            ' The company id is read from slot 0, as packed by getSMTPAsync.
            pcCompId = CType(inValues(0),String)
            Return Me.BegingetSMTP(pcCompId, callback, asyncState)
        End Function
        
        Private Function OnEndgetSMTP(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndgetSMTP(result)
            ' The String is placed as the only element of the results array.
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetSMTPCompleted(ByVal state As Object)
            ' Subscriber test on the hidden field behind getSMTPCompleted.
            If (Not (Me.getSMTPCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent getSMTPCompleted(Me, New getSMTPCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getSMTPAsync(ByVal pcCompId As String)
            ' Forwards with userState set to Nothing.
            Me.getSMTPAsync(pcCompId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completed handler receives the String through getSMTPCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub getSMTPAsync(ByVal pcCompId As String, ByVal userState As Object)
            ' Lazy set-up of getSMTP's three fields.
            If (Me.onBegingetSMTPDelegate Is Nothing) Then
                Me.onBegingetSMTPDelegate = AddressOf Me.OnBegingetSMTP
            End If
            If (Me.onEndgetSMTPDelegate Is Nothing) Then
                Me.onEndgetSMTPDelegate = AddressOf Me.OnEndgetSMTP
            End If
            If (Me.ongetSMTPCompletedDelegate Is Nothing) Then
                Me.ongetSMTPCompletedDelegate = AddressOf Me.OngetSMTPCompleted
            End If
            ' A single-slot array holding the company id.
            MyBase.InvokeAsync(Me.onBegingetSMTPDelegate, New Object() {pcCompId}, Me.onEndgetSMTPDelegate, Me.ongetSMTPCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' The company id, user id and licence number are checked by the service, which answers
        ''' True or False.
        ''' </summary>
        Public Function CheckAssignCompany(ByVal pcCompId As String, ByVal pcUserId As String, ByVal piLicenseNumber As Integer) As Boolean Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.CheckAssignCompany
            ' All three values go to the service in one request, and the Boolean reply is returned
            ' as is.
            Return MyBase.Channel.CheckAssignCompany(pcCompId, pcUserId, piLicenseNumber)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCheckAssignCompany(ByVal pcCompId As String, ByVal pcUserId As String, ByVal piLicenseNumber As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.BeginCheckAssignCompany
            ' Begin form of CheckAssignCompany. The three inputs keep the order of the blocking
            ' call.
            Return MyBase.Channel.BeginCheckAssignCompany(pcCompId, pcUserId, piLicenseNumber, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCheckAssignCompany(ByVal result As System.IAsyncResult) As Boolean Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.EndCheckAssignCompany
            ' Returns the Boolean answer once the call has finished.
            Return MyBase.Channel.EndCheckAssignCompany(result)
        End Function
        
        Private Function OnBeginCheckAssignCompany(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim pcCompId As String
            pcCompId = CType(inValues(0),String)
            Dim pcUserId As String
            ' Slot 1 holds the user id, packed second by CheckAssignCompanyAsync.
            pcUserId = CType(inValues(1),String)
            Dim piLicenseNumber As Integer
            ' piLicenseNumber was boxed into the object array. CType unboxes it back to Integer,
            ' and anything other than a boxed Integer at index 2 throws.
            piLicenseNumber = CType(inValues(2),Integer)
            ' Example: CheckAssignCompanyAsync("A", "B", 5) packs {"A", "B", 5}. Here slot 0 gives
            ' pcCompId "A", slot 1 gives pcUserId "B" and slot 2 gives piLicenseNumber 5, and the
            ' three are passed on in that order.
            Return Me.BeginCheckAssignCompany(pcCompId, pcUserId, piLicenseNumber, callback, asyncState)
        End Function
        
        Private Function OnEndCheckAssignCompany(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Boolean
            ' If End throws, no Boolean is produced and the handler sees only e.Error.
            retVal = Me.EndCheckAssignCompany(result)
            ' The Boolean is boxed into element 0. A handler reads it back from the event args,
            ' not from a return value.
            Return New Object() {retVal}
        End Function
        
        Private Sub OnCheckAssignCompanyCompleted(ByVal state As Object)
            ' Subscriber test on the hidden field behind CheckAssignCompanyCompleted.
            If (Not (Me.CheckAssignCompanyCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                ' The typed args wrap the one-element array holding the boxed Boolean.
                RaiseEvent CheckAssignCompanyCompleted(Me, New CheckAssignCompanyCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub CheckAssignCompanyAsync(ByVal pcCompId As String, ByVal pcUserId As String, ByVal piLicenseNumber As Integer)
            ' Forwards all three inputs with userState set to Nothing.
            Me.CheckAssignCompanyAsync(pcCompId, pcUserId, piLicenseNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' This shares the lazy delegate setup of the other Async methods. Only the three-element
        ''' argument array differs.
        ''' </summary>
        Public Overloads Sub CheckAssignCompanyAsync(ByVal pcCompId As String, ByVal pcUserId As String, ByVal piLicenseNumber As Integer, ByVal userState As Object)
            ' Lazy set-up of CheckAssignCompany's three fields.
            If (Me.onBeginCheckAssignCompanyDelegate Is Nothing) Then
                Me.onBeginCheckAssignCompanyDelegate = AddressOf Me.OnBeginCheckAssignCompany
            End If
            If (Me.onEndCheckAssignCompanyDelegate Is Nothing) Then
                Me.onEndCheckAssignCompanyDelegate = AddressOf Me.OnEndCheckAssignCompany
            End If
            If (Me.onCheckAssignCompanyCompletedDelegate Is Nothing) Then
                Me.onCheckAssignCompanyCompletedDelegate = AddressOf Me.OnCheckAssignCompanyCompleted
            End If
            ' The licence number is boxed here and unboxed in OnBeginCheckAssignCompany. The three
            ' positions must match that method.
            MyBase.InvokeAsync(Me.onBeginCheckAssignCompanyDelegate, New Object() {pcCompId, pcUserId, piLicenseNumber}, Me.onEndCheckAssignCompanyDelegate, Me.onCheckAssignCompanyCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' This returns the service's Integer count for the given company.
        ''' </summary>
        Public Function GetUserCompanyCount(ByVal pcCompId As String) As Integer Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.GetUserCompanyCount
            ' The company id is sent as given, and the Integer from the reply is returned
            ' unchanged.
            Return MyBase.Channel.GetUserCompanyCount(pcCompId)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetUserCompanyCount(ByVal pcCompId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.BeginGetUserCompanyCount
            ' Begin form of GetUserCompanyCount for one company id.
            Return MyBase.Channel.BeginGetUserCompanyCount(pcCompId, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetUserCompanyCount(ByVal result As System.IAsyncResult) As Integer Implements SAM01200Front.SAM01200ServiceRef.ISAM01200Service.EndGetUserCompanyCount
            ' Returns the Integer once the call has finished, blocking if it has not.
            Return MyBase.Channel.EndGetUserCompanyCount(result)
        End Function
        
        Private Function OnBeginGetUserCompanyCount(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim pcCompId As String
            ' The company id comes from slot 0 of the array built in GetUserCompanyCountAsync.
            pcCompId = CType(inValues(0),String)
            Return Me.BeginGetUserCompanyCount(pcCompId, callback, asyncState)
        End Function
        
        Private Function OnEndGetUserCompanyCount(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Integer
            retVal = Me.EndGetUserCompanyCount(result)
            ' The count is boxed into element 0 of the results array.
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetUserCompanyCountCompleted(ByVal state As Object)
            ' Subscriber test on the hidden field behind GetUserCompanyCountCompleted.
            If (Not (Me.GetUserCompanyCountCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                ' Element 0 of e.Results is the boxed count from OnEndGetUserCompanyCount.
                RaiseEvent GetUserCompanyCountCompleted(Me, New GetUserCompanyCountCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetUserCompanyCountAsync(ByVal pcCompId As String)
            ' Forwards with userState set to Nothing.
            Me.GetUserCompanyCountAsync(pcCompId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completed handler receives the Integer through
        ''' GetUserCompanyCountCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub GetUserCompanyCountAsync(ByVal pcCompId As String, ByVal userState As Object)
            ' Lazy set-up of GetUserCompanyCount's three fields.
            If (Me.onBeginGetUserCompanyCountDelegate Is Nothing) Then
                Me.onBeginGetUserCompanyCountDelegate = AddressOf Me.OnBeginGetUserCompanyCount
            End If
            If (Me.onEndGetUserCompanyCountDelegate Is Nothing) Then
                Me.onEndGetUserCompanyCountDelegate = AddressOf Me.OnEndGetUserCompanyCount
            End If
            If (Me.onGetUserCompanyCountCompletedDelegate Is Nothing) Then
                Me.onGetUserCompanyCountCompletedDelegate = AddressOf Me.OnGetUserCompanyCountCompleted
            End If
            ' A single-slot array holding the company id, read at index 0 by
            ' OnBeginGetUserCompanyCount.
            MyBase.InvokeAsync(Me.onBeginGetUserCompanyCountDelegate, New Object() {pcCompId}, Me.onEndGetUserCompanyCountDelegate, Me.onGetUserCompanyCountCompletedDelegate, userState)
        End Sub
    End Class
    
End Namespace
