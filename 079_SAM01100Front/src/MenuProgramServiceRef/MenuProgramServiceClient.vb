' Wraps a remote menu-program service behind a client proxy that offers each of its five
' operations in three forms: a blocking call, a Begin/End pair, and an event-based Async call. The
' blocking and Begin/End forms pass straight to the channel that ClientBase opens from the
' endpoint chosen in the constructor. The Async form hands ClientBase.InvokeAsync three private
' helpers per operation. One unpacks an Object array into the Begin call, one turns the End result
' back into an Object array, and one raises the public Completed event. Those helper delegates are
' kept in instance fields, built on first use and reused afterwards.
Namespace MenuProgramServiceRef
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class MenuProgramServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM01100Front.MenuProgramServiceRef.IMenuProgramService)
        Implements SAM01100Front.MenuProgramServiceRef.IMenuProgramService
        
        ''' <summary>
        ''' Begin, End and Completed delegates for Svc_R_GetRecord. They stay Nothing until the
        ''' first Svc_R_GetRecordAsync call fills them, and every later Async call on this instance
        ''' reuses the same three objects.
        ''' </summary>
        Private onBeginSvc_R_GetRecordDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_GetRecordDelegate As EndOperationDelegate
        
        Private onSvc_R_GetRecordCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same three-delegate cache for Svc_R_Save, filled by Svc_R_SaveAsync.
        ''' </summary>
        Private onBeginSvc_R_SaveDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_SaveDelegate As EndOperationDelegate
        
        Private onSvc_R_SaveCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same three-delegate cache for Svc_R_Delete, filled by Svc_R_DeleteAsync.
        ''' </summary>
        Private onBeginSvc_R_DeleteDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_DeleteDelegate As EndOperationDelegate
        
        Private onSvc_R_DeleteCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same three-delegate cache for saveButtonAccess, filled by saveButtonAccessAsync.
        ''' </summary>
        Private onBeginsaveButtonAccessDelegate As BeginOperationDelegate
        
        Private onEndsaveButtonAccessDelegate As EndOperationDelegate
        
        Private onsaveButtonAccessCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same three-delegate cache for saveGeneralAccess, filled by saveGeneralAccessAsync.
        ''' </summary>
        Private onBeginsaveGeneralAccessDelegate As BeginOperationDelegate
        
        Private onEndsaveGeneralAccessDelegate As EndOperationDelegate
        
        Private onsaveGeneralAccessCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the default client endpoint for this contract from the application configuration.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the configured client endpoint whose name matches endpointConfigurationName.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes binding and behaviours from the named endpoint but replaces its address with
        ''' remoteAddress, so one configured endpoint can be pointed at different servers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration entry, because both the binding and the address are supplied in
        ''' code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised once per Svc_R_GetRecordAsync call when that call finishes. Its args are built
        ''' from the Results array produced by OnEndSvc_R_GetRecord, together with Error, Cancelled
        ''' and UserState.
        ''' </summary>
        Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of Svc_R_GetRecordCompletedEventArgs)
        
        Public Event Svc_R_SaveCompleted As System.EventHandler(Of Svc_R_SaveCompletedEventArgs)
        
        ''' <summary>
        ''' Delete and the two access operations return nothing. Their events therefore use plain
        ''' AsyncCompletedEventArgs, which carry only Error, Cancelled and UserState.
        ''' </summary>
        Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event saveButtonAccessCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event saveGeneralAccessCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks the calling thread until the service replies. A service fault or communication
        ''' failure comes back as an exception from Channel, not as a return value.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO) As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO Implements SAM01100Front.MenuProgramServiceRef.IMenuProgramService.Svc_R_GetRecord
            Return MyBase.Channel.Svc_R_GetRecord(poEntity)
        End Function
        
        ''' <summary>
        ''' Starts the call and returns at once. The callback runs when the reply arrives and must
        ''' pass the same IAsyncResult to EndSvc_R_GetRecord to obtain the DTO or have the failure
        ''' rethrown. EditorBrowsable Advanced keeps this pair out of default IntelliSense lists.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01100Front.MenuProgramServiceRef.IMenuProgramService.BeginSvc_R_GetRecord
            Return MyBase.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO Implements SAM01100Front.MenuProgramServiceRef.IMenuProgramService.EndSvc_R_GetRecord
            Return MyBase.Channel.EndSvc_R_GetRecord(result)
        End Function
        
        ''' <summary>
        ''' Adapter in the shape InvokeAsync expects. inValues is the array built in
        ''' Svc_R_GetRecordAsync, so index 0 must hold the DTO, and any other layout makes the CType
        ''' cast fail.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO = CType(inValues(0),SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO)
            Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single return value in a one-element array, which InvokeAsync hands back as
        ''' Results on the completion args.
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO = Me.EndSvc_R_GetRecord(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' InvokeAsync posts this through the AsyncOperation it captured when the call started, so
        ''' handlers run on that thread's synchronization context, for example the UI thread. The
        ''' hidden Svc_R_GetRecordCompletedEvent field is Nothing while nobody is subscribed, and in
        ''' that case the outcome, including any Error, is discarded.
        ''' </summary>
        Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01100Front.MenuProgramServiceRef.IMenuProgramService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01100Front.MenuProgramServiceRef.IMenuProgramService).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState. Use the other overload when one handler must tell several
        ''' concurrent calls apart.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO)
            Me.Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns immediately, and the result arrives only through Svc_R_GetRecordCompleted, so a
        ''' handler has to be attached before calling or the outcome is lost.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO, ByVal userState As Object)
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
            End If
            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
            End If
            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
            End If
            ' The Object array built here is what OnBeginSvc_R_GetRecord reads back by index.
            MyBase.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' poCRUDMode is sent to the service alongside the entity. The returned DTO is the one
        ''' deserialized from the reply, so it is a separate object from poEntity, and changes made
        ''' on the server appear only in the return value.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO Implements SAM01100Front.MenuProgramServiceRef.IMenuProgramService.Svc_R_Save
            Return MyBase.Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Save(ByVal poEntity As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01100Front.MenuProgramServiceRef.IMenuProgramService.BeginSvc_R_Save
            Return MyBase.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO Implements SAM01100Front.MenuProgramServiceRef.IMenuProgramService.EndSvc_R_Save
            Return MyBase.Channel.EndSvc_R_Save(result)
        End Function
        
        ''' <summary>
        ''' Index 0 is the entity and index 1 the boxed eCRUDMode, matching the order of the array
        ''' built in Svc_R_SaveAsync. Swapping that order breaks both casts.
        ''' </summary>
        Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO = CType(inValues(0),SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO)
            Dim poCRUDMode As R_Common.eCRUDMode = CType(inValues(1),R_Common.eCRUDMode)
            Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' One-element array, read back as Results for Svc_R_SaveCompletedEventArgs.
        ''' </summary>
        Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO = Me.EndSvc_R_Save(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Same pattern as OnSvc_R_GetRecordCompleted: nothing is raised without a subscriber.
        ''' </summary>
        Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01100Front.MenuProgramServiceRef.IMenuProgramService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01100Front.MenuProgramServiceRef.IMenuProgramService).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO, ByVal poCRUDMode As R_Common.eCRUDMode)
            Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate set-up as Svc_R_GetRecordAsync, then a non-blocking start. The
        ''' outcome comes only through Svc_R_SaveCompleted.
        ''' </summary>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal userState As Object)
            If (Me.onBeginSvc_R_SaveDelegate Is Nothing) Then
                Me.onBeginSvc_R_SaveDelegate = AddressOf Me.OnBeginSvc_R_Save
            End If
            If (Me.onEndSvc_R_SaveDelegate Is Nothing) Then
                Me.onEndSvc_R_SaveDelegate = AddressOf Me.OnEndSvc_R_Save
            End If
            If (Me.onSvc_R_SaveCompletedDelegate Is Nothing) Then
                Me.onSvc_R_SaveCompletedDelegate = AddressOf Me.OnSvc_R_SaveCompleted
            End If
            ' The order {poEntity, poCRUDMode} must stay in step with the index reads in
            ' OnBeginSvc_R_Save.
            MyBase.InvokeAsync(Me.onBeginSvc_R_SaveDelegate, New Object() {poEntity, poCRUDMode}, Me.onEndSvc_R_SaveDelegate, Me.onSvc_R_SaveCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Returns no value, so a failure shows up only as an exception thrown from Channel.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO) Implements SAM01100Front.MenuProgramServiceRef.IMenuProgramService.Svc_R_Delete
            MyBase.Channel.Svc_R_Delete(poEntity)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Delete(ByVal poEntity As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01100Front.MenuProgramServiceRef.IMenuProgramService.BeginSvc_R_Delete
            Return MyBase.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements SAM01100Front.MenuProgramServiceRef.IMenuProgramService.EndSvc_R_Delete
            MyBase.Channel.EndSvc_R_Delete(result)
        End Sub
        
        Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO = CType(inValues(0),SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO)
            Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing instead of an array because there is no result. OnSvc_R_DeleteCompleted
        ''' never reads Results, so the Nothing is never dereferenced.
        ''' </summary>
        Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
            Me.EndSvc_R_Delete(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Handlers get plain AsyncCompletedEventArgs and must check Error to learn whether the
        ''' delete failed.
        ''' </summary>
        Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01100Front.MenuProgramServiceRef.IMenuProgramService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01100Front.MenuProgramServiceRef.IMenuProgramService).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO)
            Me.Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds the three Delete delegates on first use, then starts the call without waiting.
        ''' </summary>
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO, ByVal userState As Object)
            If (Me.onBeginSvc_R_DeleteDelegate Is Nothing) Then
                Me.onBeginSvc_R_DeleteDelegate = AddressOf Me.OnBeginSvc_R_Delete
            End If
            If (Me.onEndSvc_R_DeleteDelegate Is Nothing) Then
                Me.onEndSvc_R_DeleteDelegate = AddressOf Me.OnEndSvc_R_Delete
            End If
            If (Me.onSvc_R_DeleteCompletedDelegate Is Nothing) Then
                Me.onSvc_R_DeleteCompletedDelegate = AddressOf Me.OnSvc_R_DeleteCompleted
            End If
            ' A one-element array, read back at index 0 by OnBeginSvc_R_Delete.
            MyBase.InvokeAsync(Me.onBeginSvc_R_DeleteDelegate, New Object() {poEntity}, Me.onEndSvc_R_DeleteDelegate, Me.onSvc_R_DeleteCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Sends poParam and returns no value, so a failure shows up only as an exception.
        ''' </summary>
        Public Sub saveButtonAccess(ByVal poParam As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO) Implements SAM01100Front.MenuProgramServiceRef.IMenuProgramService.saveButtonAccess
            MyBase.Channel.saveButtonAccess(poParam)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginsaveButtonAccess(ByVal poParam As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01100Front.MenuProgramServiceRef.IMenuProgramService.BeginsaveButtonAccess
            Return MyBase.Channel.BeginsaveButtonAccess(poParam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndsaveButtonAccess(ByVal result As System.IAsyncResult) Implements SAM01100Front.MenuProgramServiceRef.IMenuProgramService.EndsaveButtonAccess
            MyBase.Channel.EndsaveButtonAccess(result)
        End Sub
        
        ''' <summary>
        ''' Index 0 must hold the DTO placed there by saveButtonAccessAsync.
        ''' </summary>
        Private Function OnBeginsaveButtonAccess(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO = CType(inValues(0),SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO)
            Return Me.BeginsaveButtonAccess(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' No result to wrap, and OnsaveButtonAccessCompleted never reads Results.
        ''' </summary>
        Private Function OnEndsaveButtonAccess(ByVal result As System.IAsyncResult) As Object()
            Me.EndsaveButtonAccess(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Raises nothing when no handler is attached, so any Error from the call is dropped.
        ''' </summary>
        Private Sub OnsaveButtonAccessCompleted(ByVal state As Object)
            If (Not (Me.saveButtonAccessCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01100Front.MenuProgramServiceRef.IMenuProgramService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01100Front.MenuProgramServiceRef.IMenuProgramService).InvokeAsyncCompletedEventArgs)
                RaiseEvent saveButtonAccessCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub saveButtonAccessAsync(ByVal poParam As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO)
            Me.saveButtonAccessAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazy delegate set-up, then a non-blocking start. The outcome arrives only through
        ''' saveButtonAccessCompleted.
        ''' </summary>
        Public Overloads Sub saveButtonAccessAsync(ByVal poParam As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO, ByVal userState As Object)
            If (Me.onBeginsaveButtonAccessDelegate Is Nothing) Then
                Me.onBeginsaveButtonAccessDelegate = AddressOf Me.OnBeginsaveButtonAccess
            End If
            If (Me.onEndsaveButtonAccessDelegate Is Nothing) Then
                Me.onEndsaveButtonAccessDelegate = AddressOf Me.OnEndsaveButtonAccess
            End If
            If (Me.onsaveButtonAccessCompletedDelegate Is Nothing) Then
                Me.onsaveButtonAccessCompletedDelegate = AddressOf Me.OnsaveButtonAccessCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginsaveButtonAccessDelegate, New Object() {poParam}, Me.onEndsaveButtonAccessDelegate, Me.onsaveButtonAccessCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' The parameter is spelled poparam here, unlike poParam elsewhere. VB names are
        ''' case-insensitive, so this makes no difference to callers or to the contract mapping.
        ''' </summary>
        Public Sub saveGeneralAccess(ByVal poparam As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO) Implements SAM01100Front.MenuProgramServiceRef.IMenuProgramService.saveGeneralAccess
            MyBase.Channel.saveGeneralAccess(poparam)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginsaveGeneralAccess(ByVal poparam As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01100Front.MenuProgramServiceRef.IMenuProgramService.BeginsaveGeneralAccess
            Return MyBase.Channel.BeginsaveGeneralAccess(poparam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndsaveGeneralAccess(ByVal result As System.IAsyncResult) Implements SAM01100Front.MenuProgramServiceRef.IMenuProgramService.EndsaveGeneralAccess
            MyBase.Channel.EndsaveGeneralAccess(result)
        End Sub
        
        ''' <summary>
        ''' Index 0 must hold the DTO placed there by saveGeneralAccessAsync.
        ''' </summary>
        Private Function OnBeginsaveGeneralAccess(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poparam As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO = CType(inValues(0),SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO)
            Return Me.BeginsaveGeneralAccess(poparam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' No result to wrap, and OnsaveGeneralAccessCompleted never reads Results.
        ''' </summary>
        Private Function OnEndsaveGeneralAccess(ByVal result As System.IAsyncResult) As Object()
            Me.EndsaveGeneralAccess(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Raises nothing when no handler is attached, so any Error from the call is dropped.
        ''' </summary>
        Private Sub OnsaveGeneralAccessCompleted(ByVal state As Object)
            If (Not (Me.saveGeneralAccessCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01100Front.MenuProgramServiceRef.IMenuProgramService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01100Front.MenuProgramServiceRef.IMenuProgramService).InvokeAsyncCompletedEventArgs)
                RaiseEvent saveGeneralAccessCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub saveGeneralAccessAsync(ByVal poparam As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO)
            Me.saveGeneralAccessAsync(poparam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazy delegate set-up, then a non-blocking start. The outcome arrives only through
        ''' saveGeneralAccessCompleted.
        ''' </summary>
        Public Overloads Sub saveGeneralAccessAsync(ByVal poparam As SAM01100Front.MenuProgramServiceRef.SAM01100MenuProgramDTO, ByVal userState As Object)
            If (Me.onBeginsaveGeneralAccessDelegate Is Nothing) Then
                Me.onBeginsaveGeneralAccessDelegate = AddressOf Me.OnBeginsaveGeneralAccess
            End If
            If (Me.onEndsaveGeneralAccessDelegate Is Nothing) Then
                Me.onEndsaveGeneralAccessDelegate = AddressOf Me.OnEndsaveGeneralAccess
            End If
            If (Me.onsaveGeneralAccessCompletedDelegate Is Nothing) Then
                Me.onsaveGeneralAccessCompletedDelegate = AddressOf Me.OnsaveGeneralAccessCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginsaveGeneralAccessDelegate, New Object() {poparam}, Me.onEndsaveGeneralAccessDelegate, Me.onsaveGeneralAccessCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
