' Provides the client for the ISAM02200Service contract and, in a second namespace, completion
' arguments for three streaming-service operations. Each of the five operations can be called
' three ways: a blocking call on the channel, a Begin/End pair on the channel, or an event-based
' XxxAsync method. The Async path packs the arguments into an object array and hands InvokeAsync
' three delegates. The OnBegin delegate unpacks the array and calls Begin, the OnEnd delegate
' calls End and wraps any return value, and the completion delegate raises the matching Completed
' event. The three delegates for each operation are stored in fields, created on the first Async
' call and reused afterwards.
Namespace SAM01400ServiceRef
    
    ''' <summary>
    ''' Client for ISAM02200Service. ClientBase supplies Channel, which is built from whichever
    ''' endpoint configuration, address or binding the chosen constructor receives, and every public
    ''' operation here forwards to that channel.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class SAM02200ServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM02200Front.SAM01400ServiceRef.ISAM02200Service)
        Implements SAM02200Front.SAM01400ServiceRef.ISAM02200Service
        
        ''' <summary>
        ''' Begin delegate for the event-based GetRecord call. It stays Nothing until the first
        ''' Svc_R_GetRecordAsync, which assigns it along with the two fields below.
        ''' </summary>
        Private onBeginSvc_R_GetRecordDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' End delegate for GetRecord. It turns the channel's DTO into the object array that
        ''' InvokeAsync hands to the completion step.
        ''' </summary>
        Private onEndSvc_R_GetRecordDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Completion callback for GetRecord. InvokeAsync posts it once the End delegate has run,
        ''' and it raises Svc_R_GetRecordCompleted.
        ''' </summary>
        Private onSvc_R_GetRecordCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The three Save delegates follow the same lazy pattern as GetRecord, but the Begin
        ''' delegate reads two inputs instead of one.
        ''' </summary>
        Private onBeginSvc_R_SaveDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_SaveDelegate As EndOperationDelegate
        
        Private onSvc_R_SaveCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The three Delete delegates are filled on the first Svc_R_DeleteAsync call; the End
        ''' delegate has no value to pass on.
        ''' </summary>
        Private onBeginSvc_R_DeleteDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_DeleteDelegate As EndOperationDelegate
        
        Private onSvc_R_DeleteCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The saveSplitData delegates are created lazily and never produce a result value.
        ''' </summary>
        Private onBeginsaveSplitDataDelegate As BeginOperationDelegate
        
        Private onEndsaveSplitDataDelegate As EndOperationDelegate
        
        Private onsaveSplitDataCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The saveData delegates are created lazily like the others; saveData takes a SaveFileDTO
        ''' rather than a SplitDTO.
        ''' </summary>
        Private onBeginsaveDataDelegate As BeginOperationDelegate
        
        Private onEndsaveDataDelegate As EndOperationDelegate
        
        Private onsaveDataCompletedDelegate As System.Threading.SendOrPostCallback
        
        '''<summary>
        '''Occurs when the Svc_R_GetRecord operation completes.
        '''</summary>
        Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of SAM02200Front.SAM01400ServiceRef.Svc_R_GetRecordCompletedEventArgs)
        
        '''<summary>
        '''Occurs when the Svc_R_Save operation completes.
        '''</summary>
        Public Event Svc_R_SaveCompleted As System.EventHandler(Of SAM02200Front.SAM01400ServiceRef.Svc_R_SaveCompletedEventArgs)
        
        '''<summary>
        '''Occurs when the Svc_R_Delete operation completes.
        '''</summary>
        Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        '''<summary>
        '''Occurs when the saveSplitData operation completes.
        '''</summary>
        Public Event saveSplitDataCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        '''<summary>
        '''Occurs when the saveData operation completes.
        '''</summary>
        Public Event saveDataCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' With no arguments, ClientBase uses the default endpoint for the contract from the
        ''' application configuration, so that configuration must define one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a named endpoint element from the configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the named configuration but replaces its address with the given string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the previous constructor, but the address is already an EndpointAddress object.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client from code alone, with no configuration lookup.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Blocks until the service replies and returns the DTO it sent back. A service fault
        ''' surfaces here as an exception.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As SAM01400ServiceRef.SAM02200DTO) As SAM01400ServiceRef.SAM02200DTO Implements SAM02200Front.SAM01400ServiceRef.ISAM02200Service.Svc_R_GetRecord
            Return MyBase.Channel.Svc_R_GetRecord(poEntity)
        End Function
        
        ''' <summary>
        ''' Starts GetRecord without blocking. The returned IAsyncResult must later be passed to
        ''' EndSvc_R_GetRecord to obtain the DTO or the error.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As SAM01400ServiceRef.SAM02200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM02200Front.SAM01400ServiceRef.ISAM02200Service.BeginSvc_R_GetRecord
            Return MyBase.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a call started by BeginSvc_R_GetRecord. Any service error is thrown here, not
        ''' in Begin.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM01400ServiceRef.SAM02200DTO Implements SAM02200Front.SAM01400ServiceRef.ISAM02200Service.EndSvc_R_GetRecord
            Return MyBase.Channel.EndSvc_R_GetRecord(result)
        End Function
        
        ''' <summary>
        ''' Index 0 holds the entity because Svc_R_GetRecordAsync builds the array as {poEntity}.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01400ServiceRef.SAM02200DTO = CType(inValues(0),SAM01400ServiceRef.SAM02200DTO)
            Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the DTO in a one-element array. InvokeAsync carries this array as Results into the
        ''' completion step.
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM01400ServiceRef.SAM02200DTO = Me.EndSvc_R_GetRecord(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' The event's backing field is tested first, so no argument object is built when nobody
        ''' has subscribed. If End threw, InvokeAsync carries that exception in e.Error instead of
        ''' results.
        ''' </summary>
        Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM02200Front.SAM01400ServiceRef.ISAM02200Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM02200Front.SAM01400ServiceRef.ISAM02200Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_GetRecordCompleted(Me, New SAM02200Front.SAM01400ServiceRef.Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<summary>
        '''Async Service Call
        '''</summary>
        '''<param name="poEntity"></param>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM01400ServiceRef.SAM02200DTO)
            ' Starts the call with no user state, so handlers see Nothing in UserState.
            Me.Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub
        
        '''<summary>
        '''Async Service Call
        '''</summary>
        '''<param name="poEntity"></param>
        '''<param name="userState">User-supplied state to be passed to the async callback.</param>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM01400ServiceRef.SAM02200DTO, ByVal userState As Object)
            ' The delegates are created on the first call only; later calls reuse the same
            ' instances.
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
            End If
            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
            End If
            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
            End If
            ' Arguments are: Begin delegate, packed inputs, End delegate, completion callback,
            ' then userState. Because the callback is a SendOrPostCallback, completion is posted
            ' back to the context that started the call when one exists.
            MyBase.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Sends the entity together with a CRUD mode and blocks for the DTO the service returns.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As SAM01400ServiceRef.SAM02200DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM01400ServiceRef.SAM02200DTO Implements SAM02200Front.SAM01400ServiceRef.ISAM02200Service.Svc_R_Save
            Return MyBase.Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of Save. Pair it with EndSvc_R_Save to get the result.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Save(ByVal poEntity As SAM01400ServiceRef.SAM02200DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM02200Front.SAM01400ServiceRef.ISAM02200Service.BeginSvc_R_Save
            Return MyBase.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the saved DTO, or throws the service error raised during Save.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM01400ServiceRef.SAM02200DTO Implements SAM02200Front.SAM01400ServiceRef.ISAM02200Service.EndSvc_R_Save
            Return MyBase.Channel.EndSvc_R_Save(result)
        End Function
        
        ''' <summary>
        ''' Inputs are read by position, so this order must match the array built in
        ''' Svc_R_SaveAsync: entity first, mode second.
        ''' </summary>
        Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01400ServiceRef.SAM02200DTO = CType(inValues(0),SAM01400ServiceRef.SAM02200DTO)
            ' The mode arrives boxed as Object and is converted back to eCRUDMode here.
            Dim poCRUDMode As R_Common.eCRUDMode = CType(inValues(1),R_Common.eCRUDMode)
            Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' As with GetRecord, the single returned DTO becomes element 0 of the results array.
        ''' </summary>
        Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM01400ServiceRef.SAM02200DTO = Me.EndSvc_R_Save(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Copies results, error, cancellation and user state into the Save-specific arguments
        ''' before raising the event.
        ''' </summary>
        Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM02200Front.SAM01400ServiceRef.ISAM02200Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM02200Front.SAM01400ServiceRef.ISAM02200Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_SaveCompleted(Me, New SAM02200Front.SAM01400ServiceRef.Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<summary>
        '''Async Service Call
        '''</summary>
        '''<param name="poEntity"></param>
        '''<param name="poCRUDMode"></param>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As SAM01400ServiceRef.SAM02200DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
            ' Convenience overload with no user state.
            Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub
        
        '''<summary>
        '''Async Service Call
        '''</summary>
        '''<param name="poEntity"></param>
        '''<param name="poCRUDMode"></param>
        '''<param name="userState">User-supplied state to be passed to the async callback.</param>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As SAM01400ServiceRef.SAM02200DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal userState As Object)
            ' The Save delegates are created lazily, like those for GetRecord.
            If (Me.onBeginSvc_R_SaveDelegate Is Nothing) Then
                Me.onBeginSvc_R_SaveDelegate = AddressOf Me.OnBeginSvc_R_Save
            End If
            If (Me.onEndSvc_R_SaveDelegate Is Nothing) Then
                Me.onEndSvc_R_SaveDelegate = AddressOf Me.OnEndSvc_R_Save
            End If
            If (Me.onSvc_R_SaveCompletedDelegate Is Nothing) Then
                Me.onSvc_R_SaveCompletedDelegate = AddressOf Me.OnSvc_R_SaveCompleted
            End If
            ' Packs entity and mode in the order OnBeginSvc_R_Save unpacks them.
            MyBase.InvokeAsync(Me.onBeginSvc_R_SaveDelegate, New Object() {poEntity, poCRUDMode}, Me.onEndSvc_R_SaveDelegate, Me.onSvc_R_SaveCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Has no return value, so success is signalled only by returning without an exception.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As SAM01400ServiceRef.SAM02200DTO) Implements SAM02200Front.SAM01400ServiceRef.ISAM02200Service.Svc_R_Delete
            MyBase.Channel.Svc_R_Delete(poEntity)
        End Sub
        
        ''' <summary>
        ''' Non-blocking start of Delete. EndSvc_R_Delete must still be called to observe any
        ''' failure.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Delete(ByVal poEntity As SAM01400ServiceRef.SAM02200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM02200Front.SAM01400ServiceRef.ISAM02200Service.BeginSvc_R_Delete
            Return MyBase.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns nothing and throws if the service reported an error.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements SAM02200Front.SAM01400ServiceRef.ISAM02200Service.EndSvc_R_Delete
            MyBase.Channel.EndSvc_R_Delete(result)
        End Sub
        
        ''' <summary>
        ''' Index 0 holds the entity because Svc_R_DeleteAsync packs only that value.
        ''' </summary>
        Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01400ServiceRef.SAM02200DTO = CType(inValues(0),SAM01400ServiceRef.SAM02200DTO)
            Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing because Delete has no output. The completion step below never reads
        ''' Results, so no array is needed.
        ''' </summary>
        Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
            Me.EndSvc_R_Delete(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Raises the event only when there are handlers.
        ''' </summary>
        Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM02200Front.SAM01400ServiceRef.ISAM02200Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM02200Front.SAM01400ServiceRef.ISAM02200Service).InvokeAsyncCompletedEventArgs)
                ' Uses the plain AsyncCompletedEventArgs, which carries only error, cancellation
                ' and user state; there is no result to expose.
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<summary>
        '''Async Service Call
        '''</summary>
        '''<param name="poEntity"></param>
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As SAM01400ServiceRef.SAM02200DTO)
            ' Starts the delete with Nothing as the user state.
            Me.Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub
        
        '''<summary>
        '''Async Service Call
        '''</summary>
        '''<param name="poEntity"></param>
        '''<param name="userState">User-supplied state to be passed to the async callback.</param>
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As SAM01400ServiceRef.SAM02200DTO, ByVal userState As Object)
            ' Assigns the Delete delegates on first use only.
            If (Me.onBeginSvc_R_DeleteDelegate Is Nothing) Then
                Me.onBeginSvc_R_DeleteDelegate = AddressOf Me.OnBeginSvc_R_Delete
            End If
            If (Me.onEndSvc_R_DeleteDelegate Is Nothing) Then
                Me.onEndSvc_R_DeleteDelegate = AddressOf Me.OnEndSvc_R_Delete
            End If
            If (Me.onSvc_R_DeleteCompletedDelegate Is Nothing) Then
                Me.onSvc_R_DeleteCompletedDelegate = AddressOf Me.OnSvc_R_DeleteCompleted
            End If
            ' The input array holds just the entity, matching OnBeginSvc_R_Delete.
            MyBase.InvokeAsync(Me.onBeginSvc_R_DeleteDelegate, New Object() {poEntity}, Me.onEndSvc_R_DeleteDelegate, Me.onSvc_R_DeleteCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocks while the SplitDTO is sent; the operation returns nothing.
        ''' </summary>
        Public Sub saveSplitData(ByVal poParam As SAM01400ServiceRef.SplitDTO) Implements SAM02200Front.SAM01400ServiceRef.ISAM02200Service.saveSplitData
            MyBase.Channel.saveSplitData(poParam)
        End Sub
        
        ''' <summary>
        ''' Non-blocking start of saveSplitData, to be finished with EndsaveSplitData.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginsaveSplitData(ByVal poParam As SAM01400ServiceRef.SplitDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM02200Front.SAM01400ServiceRef.ISAM02200Service.BeginsaveSplitData
            Return MyBase.Channel.BeginsaveSplitData(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call and throws if the service failed.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndsaveSplitData(ByVal result As System.IAsyncResult) Implements SAM02200Front.SAM01400ServiceRef.ISAM02200Service.EndsaveSplitData
            MyBase.Channel.EndsaveSplitData(result)
        End Sub
        
        ''' <summary>
        ''' Reads the SplitDTO from position 0 of the packed inputs.
        ''' </summary>
        Private Function OnBeginsaveSplitData(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As SAM01400ServiceRef.SplitDTO = CType(inValues(0),SAM01400ServiceRef.SplitDTO)
            Return Me.BeginsaveSplitData(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' With no output to wrap, this returns Nothing, just as the Delete handler does.
        ''' </summary>
        Private Function OnEndsaveSplitData(ByVal result As System.IAsyncResult) As Object()
            Me.EndsaveSplitData(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Checks for subscribers before converting the state object.
        ''' </summary>
        Private Sub OnsaveSplitDataCompleted(ByVal state As Object)
            If (Not (Me.saveSplitDataCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM02200Front.SAM01400ServiceRef.ISAM02200Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM02200Front.SAM01400ServiceRef.ISAM02200Service).InvokeAsyncCompletedEventArgs)
                ' Success or failure is reported only through Error and Cancelled on the plain
                ' event arguments.
                RaiseEvent saveSplitDataCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<summary>
        '''Async Service Call
        '''</summary>
        '''<param name="poParam"></param>
        Public Overloads Sub saveSplitDataAsync(ByVal poParam As SAM01400ServiceRef.SplitDTO)
            ' Overload that passes no user state.
            Me.saveSplitDataAsync(poParam, Nothing)
        End Sub
        
        '''<summary>
        '''Async Service Call
        '''</summary>
        '''<param name="poParam"></param>
        '''<param name="userState">User-supplied state to be passed to the async callback.</param>
        Public Overloads Sub saveSplitDataAsync(ByVal poParam As SAM01400ServiceRef.SplitDTO, ByVal userState As Object)
            ' Creates the saveSplitData delegates on the first call and keeps them for later
            ' calls.
            If (Me.onBeginsaveSplitDataDelegate Is Nothing) Then
                Me.onBeginsaveSplitDataDelegate = AddressOf Me.OnBeginsaveSplitData
            End If
            If (Me.onEndsaveSplitDataDelegate Is Nothing) Then
                Me.onEndsaveSplitDataDelegate = AddressOf Me.OnEndsaveSplitData
            End If
            If (Me.onsaveSplitDataCompletedDelegate Is Nothing) Then
                Me.onsaveSplitDataCompletedDelegate = AddressOf Me.OnsaveSplitDataCompleted
            End If
            ' Passes the single SplitDTO as the only packed input.
            MyBase.InvokeAsync(Me.onBeginsaveSplitDataDelegate, New Object() {poParam}, Me.onEndsaveSplitDataDelegate, Me.onsaveSplitDataCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocks while the SaveFileDTO is sent; the operation returns nothing.
        ''' </summary>
        Public Sub saveData(ByVal poParam As SAM01400ServiceRef.SaveFileDTO) Implements SAM02200Front.SAM01400ServiceRef.ISAM02200Service.saveData
            MyBase.Channel.saveData(poParam)
        End Sub
        
        ''' <summary>
        ''' Non-blocking start of saveData, to be finished with EndsaveData.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginsaveData(ByVal poParam As SAM01400ServiceRef.SaveFileDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM02200Front.SAM01400ServiceRef.ISAM02200Service.BeginsaveData
            Return MyBase.Channel.BeginsaveData(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes saveData and rethrows any service error.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndsaveData(ByVal result As System.IAsyncResult) Implements SAM02200Front.SAM01400ServiceRef.ISAM02200Service.EndsaveData
            MyBase.Channel.EndsaveData(result)
        End Sub
        
        ''' <summary>
        ''' Reads the SaveFileDTO from position 0, matching saveDataAsync.
        ''' </summary>
        Private Function OnBeginsaveData(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As SAM01400ServiceRef.SaveFileDTO = CType(inValues(0),SAM01400ServiceRef.SaveFileDTO)
            Return Me.BeginsaveData(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing because the operation has no output to carry.
        ''' </summary>
        Private Function OnEndsaveData(ByVal result As System.IAsyncResult) As Object()
            Me.EndsaveData(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Skips the argument conversion when saveDataCompleted has no handlers.
        ''' </summary>
        Private Sub OnsaveDataCompleted(ByVal state As Object)
            If (Not (Me.saveDataCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM02200Front.SAM01400ServiceRef.ISAM02200Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM02200Front.SAM01400ServiceRef.ISAM02200Service).InvokeAsyncCompletedEventArgs)
                ' The completion event exposes only error, cancellation and user state.
                RaiseEvent saveDataCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<summary>
        '''Async Service Call
        '''</summary>
        '''<param name="poParam"></param>
        Public Overloads Sub saveDataAsync(ByVal poParam As SAM01400ServiceRef.SaveFileDTO)
            ' Overload that passes no user state.
            Me.saveDataAsync(poParam, Nothing)
        End Sub
        
        '''<summary>
        '''Async Service Call
        '''</summary>
        '''<param name="poParam"></param>
        '''<param name="userState">User-supplied state to be passed to the async callback.</param>
        Public Overloads Sub saveDataAsync(ByVal poParam As SAM01400ServiceRef.SaveFileDTO, ByVal userState As Object)
            ' Creates the saveData delegates on first use.
            If (Me.onBeginsaveDataDelegate Is Nothing) Then
                Me.onBeginsaveDataDelegate = AddressOf Me.OnBeginsaveData
            End If
            If (Me.onEndsaveDataDelegate Is Nothing) Then
                Me.onEndsaveDataDelegate = AddressOf Me.OnEndsaveData
            End If
            If (Me.onsaveDataCompletedDelegate Is Nothing) Then
                Me.onsaveDataCompletedDelegate = AddressOf Me.OnsaveDataCompleted
            End If
            ' The packed input array holds only the SaveFileDTO.
            MyBase.InvokeAsync(Me.onBeginsaveDataDelegate, New Object() {poParam}, Me.onEndsaveDataDelegate, Me.onsaveDataCompletedDelegate, userState)
        End Sub
    End Class
End Namespace

Namespace SAM01400StreamingServiceRef
    
    ''' <summary>
    ''' Completion arguments for getTemplateList. They keep the raw results array and expose its
    ''' first element as a Message.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class getTemplateListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The results array as handed over by the caller. The constructor stores it without
        ''' copying or validating it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Error, cancellation and user state go to the base class, and only the results are kept
        ''' here.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<summary>
        '''Used to get the result of the specified service call made with the specified async method.
        '''</summary>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws if the call failed or was cancelled, so a caller reading Result never
                ' receives a value from an unsuccessful call.
                Me.RaiseExceptionIfNecessary
                ' The reply is expected at index 0 and is cast to Message, the untyped message
                ' type for streamed replies.
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as the getTemplateList arguments, used for getProgramList replies.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class getProgramListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the results array for a getProgramList call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Passes the status fields to the base class and keeps the results array.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<summary>
        '''Used to get the result of the specified service call made with the specified async method.
        '''</summary>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Guard against a failed or cancelled call; the base class throws rather than
                ' returning.
                Me.RaiseExceptionIfNecessary
                ' The first element is the Message reply.
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getRecordDocument, identical in structure to the two classes above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class getRecordDocumentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array for a getRecordDocument call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the results and forwards error, cancellation and state to
        ''' AsyncCompletedEventArgs.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<summary>
        '''Used to get the result of the specified service call made with the specified async method.
        '''</summary>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Reading Result after an error or cancellation throws here.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as the Message reply.
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
End Namespace
