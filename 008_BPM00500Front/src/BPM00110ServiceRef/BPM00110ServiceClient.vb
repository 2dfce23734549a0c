' Wraps a remote service contract with four operations (record fetch, save with a CRUD mode,
' delete, and user detail lookup), and exposes each one three ways: a blocking call, a Begin/End
' pair, and an event-based XxxAsync method. The blocking and Begin/End members forward straight to
' the channel that ClientBase creates. Each XxxAsync method hands ClientBase.InvokeAsync three
' private delegates. OnBeginXxx unpacks the argument array and calls BeginXxx, OnEndXxx calls
' EndXxx and boxes the reply into an object array, and OnXxxCompleted turns the base completion
' data into the operation's public event. The argument array built in XxxAsync and the indexes
' read back in OnBeginXxx must stay in the same order.
Option Strict On
Option Explicit On


Namespace BPM00110ServiceRef
    
    ''' <summary>
    ''' Inheriting ClientBase supplies Channel, InvokeAsync and the Open/Close/Abort lifetime, and
    ''' implementing the contract interface lets callers hold the client through the interface type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class BPM00110ServiceClient
        Inherits System.ServiceModel.ClientBase(Of BPM00500Front.BPM00110ServiceRef.IBPM00110Service)
        Implements BPM00500Front.BPM00110ServiceRef.IBPM00110Service
        
        ''' <summary>
        ''' Delegates for the asynchronous pipeline are cached per client instance, one
        ''' begin/end/completed set per operation. They start as Nothing, are filled on the first
        ''' XxxAsync call of that operation, and are reused by later calls.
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
        
        Private onBegingetUserDetailByIdDelegate As BeginOperationDelegate
        
        Private onEndgetUserDetailByIdDelegate As EndOperationDelegate
        
        Private ongetUserDetailByIdCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the configuration endpoint for this contract, so the application configuration must
        ''' offer exactly one matching endpoint or construction throws.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a named endpoint element from configuration, which is needed when several
        ''' endpoints exist for the same contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes the binding settings from the named endpoint but replaces its address with the
        ''' given URI string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code from an explicit binding and address, with no
        ''' configuration lookup.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        '''<summary>
        '''Occurs when the Svc_R_GetRecord operation completes.
        '''</summary>
        Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of BPM00500Front.BPM00110ServiceRef.Svc_R_GetRecordCompletedEventArgs)
        
        '''<summary>
        '''Occurs when the Svc_R_Save operation completes.
        '''</summary>
        Public Event Svc_R_SaveCompleted As System.EventHandler(Of BPM00500Front.BPM00110ServiceRef.Svc_R_SaveCompletedEventArgs)
        
        '''<summary>
        '''Occurs when the Svc_R_Delete operation completes.
        '''</summary>
        Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        '''<summary>
        '''Occurs when the getUserDetailById operation completes.
        '''</summary>
        Public Event getUserDetailByIdCompleted As System.EventHandler(Of BPM00500Front.BPM00110ServiceRef.getUserDetailByIdCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks the calling thread until the service replies, and a fault or communication error
        ''' surfaces as an exception from this call.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As BPM00500Front.BPM00110ServiceRef.BPM00110DTO) As BPM00500Front.BPM00110ServiceRef.BPM00110DTO Implements BPM00500Front.BPM00110ServiceRef.IBPM00110Service.Svc_R_GetRecord
            Return MyBase.Channel.Svc_R_GetRecord(poEntity)
        End Function
        
        ''' <summary>
        ''' Returns at once with an IAsyncResult, and callback runs when the reply arrives. That
        ''' same IAsyncResult must later be passed to EndSvc_R_GetRecord.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As BPM00500Front.BPM00110ServiceRef.BPM00110DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00500Front.BPM00110ServiceRef.IBPM00110Service.BeginSvc_R_GetRecord
            Return MyBase.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the reply for the IAsyncResult from the matching Begin call, or rethrows the
        ''' failure of that call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As BPM00500Front.BPM00110ServiceRef.BPM00110DTO Implements BPM00500Front.BPM00110ServiceRef.IBPM00110Service.EndSvc_R_GetRecord
            Return MyBase.Channel.EndSvc_R_GetRecord(result)
        End Function
        
        ''' <summary>
        ''' Begin stage for InvokeAsync: inValues is the array built in Svc_R_GetRecordAsync, so
        ''' element 0 is the entity. Any other type there makes CType throw InvalidCastException.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As BPM00500Front.BPM00110ServiceRef.BPM00110DTO = CType(inValues(0),BPM00500Front.BPM00110ServiceRef.BPM00110DTO)
            Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End stage for InvokeAsync: it wraps the single reply in a one-element array, which
        ''' becomes e.Results and later backs the Result of the completed event args.
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00500Front.BPM00110ServiceRef.BPM00110DTO = Me.EndSvc_R_GetRecord(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
            ' Skips all work when no handler is attached, so no event args are built. VB exposes
            ' the hidden backing field of the event as Svc_R_GetRecordCompletedEvent.
            If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
                ' InvokeAsync delivers its completion data as a plain Object, so it is cast back
                ' to the base class's completion args before Results, Error, Cancelled and
                ' UserState are copied into the public args.
                Dim e As System.ServiceModel.ClientBase(Of BPM00500Front.BPM00110ServiceRef.IBPM00110Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00500Front.BPM00110ServiceRef.IBPM00110Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_GetRecordCompleted(Me, New BPM00500Front.BPM00110ServiceRef.Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<summary>
        '''Begin an asynchronous call to Svc_R_GetRecord
        '''</summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As BPM00500Front.BPM00110ServiceRef.BPM00110DTO)
            ' Passes Nothing as user state, so handlers cannot tell concurrent calls apart by
            ' e.UserState.
            Me.Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub
        
        '''<summary>
        '''Begin an asynchronous call to Svc_R_GetRecord
        '''</summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As BPM00500Front.BPM00110ServiceRef.BPM00110DTO, ByVal userState As Object)
            ' Each delegate is created only while its field is still Nothing, and every later call
            ' reuses the stored instance.
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
            End If
            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
            End If
            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
            End If
            ' InvokeAsync runs the begin delegate with the argument array and the end delegate
            ' once the reply comes. It then posts the completed delegate through the
            ' synchronization context captured for this call, so a call started on a UI thread
            ' raises its event on that thread. An exception from the end stage arrives in e.Error
            ' instead of being thrown here.
            MyBase.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Sends the entity together with the CRUD mode, and the entity the service returns becomes
        ''' the method result.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As BPM00500Front.BPM00110ServiceRef.BPM00110DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPM00500Front.BPM00110ServiceRef.BPM00110DTO Implements BPM00500Front.BPM00110ServiceRef.IBPM00110Service.Svc_R_Save
            Return MyBase.Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Save(ByVal poEntity As BPM00500Front.BPM00110ServiceRef.BPM00110DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00500Front.BPM00110ServiceRef.IBPM00110Service.BeginSvc_R_Save
            Return MyBase.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As BPM00500Front.BPM00110ServiceRef.BPM00110DTO Implements BPM00500Front.BPM00110ServiceRef.IBPM00110Service.EndSvc_R_Save
            Return MyBase.Channel.EndSvc_R_Save(result)
        End Function
        
        ''' <summary>
        ''' Reads the save arguments by position: index 0 is the entity and index 1 the CRUD mode,
        ''' matching the array built in Svc_R_SaveAsync.
        ''' </summary>
        Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As BPM00500Front.BPM00110ServiceRef.BPM00110DTO = CType(inValues(0),BPM00500Front.BPM00110ServiceRef.BPM00110DTO)
            ' The mode arrives boxed inside the Object array and is unboxed back to the enum here,
            ' so a value of another type would throw InvalidCastException.
            Dim poCRUDMode As R_Common.eCRUDMode = CType(inValues(1),R_Common.eCRUDMode)
            Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00500Front.BPM00110ServiceRef.BPM00110DTO = Me.EndSvc_R_Save(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00500Front.BPM00110ServiceRef.IBPM00110Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00500Front.BPM00110ServiceRef.IBPM00110Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_SaveCompleted(Me, New BPM00500Front.BPM00110ServiceRef.Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<summary>
        '''Begin an asynchronous call to Svc_R_Save
        '''</summary>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As BPM00500Front.BPM00110ServiceRef.BPM00110DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
            Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub
        
        '''<summary>
        '''Begin an asynchronous call to Svc_R_Save
        '''</summary>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As BPM00500Front.BPM00110ServiceRef.BPM00110DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal userState As Object)
            If (Me.onBeginSvc_R_SaveDelegate Is Nothing) Then
                Me.onBeginSvc_R_SaveDelegate = AddressOf Me.OnBeginSvc_R_Save
            End If
            If (Me.onEndSvc_R_SaveDelegate Is Nothing) Then
                Me.onEndSvc_R_SaveDelegate = AddressOf Me.OnEndSvc_R_Save
            End If
            If (Me.onSvc_R_SaveCompletedDelegate Is Nothing) Then
                Me.onSvc_R_SaveCompletedDelegate = AddressOf Me.OnSvc_R_SaveCompleted
            End If
            ' The order of this array is the contract with OnBeginSvc_R_Save, and reordering it
            ' here alone would break the casts there.
            MyBase.InvokeAsync(Me.onBeginSvc_R_SaveDelegate, New Object() {poEntity, poCRUDMode}, Me.onEndSvc_R_SaveDelegate, Me.onSvc_R_SaveCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Delete returns no value, so the blocking call reports success only by returning without
        ''' an exception.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As BPM00500Front.BPM00110ServiceRef.BPM00110DTO) Implements BPM00500Front.BPM00110ServiceRef.IBPM00110Service.Svc_R_Delete
            MyBase.Channel.Svc_R_Delete(poEntity)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Delete(ByVal poEntity As BPM00500Front.BPM00110ServiceRef.BPM00110DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00500Front.BPM00110ServiceRef.IBPM00110Service.BeginSvc_R_Delete
            Return MyBase.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements BPM00500Front.BPM00110ServiceRef.IBPM00110Service.EndSvc_R_Delete
            MyBase.Channel.EndSvc_R_Delete(result)
        End Sub
        
        Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As BPM00500Front.BPM00110ServiceRef.BPM00110DTO = CType(inValues(0),BPM00500Front.BPM00110ServiceRef.BPM00110DTO)
            Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' With no reply to carry, the end stage returns Nothing instead of an array.
        ''' </summary>
        Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
            Me.EndSvc_R_Delete(result)
            Return Nothing
        End Function
        
        Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00500Front.BPM00110ServiceRef.IBPM00110Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00500Front.BPM00110ServiceRef.IBPM00110Service).InvokeAsyncCompletedEventArgs)
                ' Uses the plain AsyncCompletedEventArgs because there is no result to expose, so
                ' the Nothing from OnEndSvc_R_Delete is never read.
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<summary>
        '''Begin an asynchronous call to Svc_R_Delete
        '''</summary>
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As BPM00500Front.BPM00110ServiceRef.BPM00110DTO)
            Me.Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub
        
        '''<summary>
        '''Begin an asynchronous call to Svc_R_Delete
        '''</summary>
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As BPM00500Front.BPM00110ServiceRef.BPM00110DTO, ByVal userState As Object)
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
        ''' Sends a DTO as the query parameter and returns the DTO the service fills with user
        ''' details.
        ''' </summary>
        Public Function getUserDetailById(ByVal poParam As BPM00500Front.BPM00110ServiceRef.BPM00110DTO) As BPM00500Front.BPM00110ServiceRef.BPM00110DTO Implements BPM00500Front.BPM00110ServiceRef.IBPM00110Service.getUserDetailById
            Return MyBase.Channel.getUserDetailById(poParam)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetUserDetailById(ByVal poParam As BPM00500Front.BPM00110ServiceRef.BPM00110DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00500Front.BPM00110ServiceRef.IBPM00110Service.BegingetUserDetailById
            Return MyBase.Channel.BegingetUserDetailById(poParam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetUserDetailById(ByVal result As System.IAsyncResult) As BPM00500Front.BPM00110ServiceRef.BPM00110DTO Implements BPM00500Front.BPM00110ServiceRef.IBPM00110Service.EndgetUserDetailById
            Return MyBase.Channel.EndgetUserDetailById(result)
        End Function
        
        Private Function OnBegingetUserDetailById(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Element 0 is the query DTO placed there by getUserDetailByIdAsync.
            Dim poParam As BPM00500Front.BPM00110ServiceRef.BPM00110DTO = CType(inValues(0),BPM00500Front.BPM00110ServiceRef.BPM00110DTO)
            Return Me.BegingetUserDetailById(poParam, callback, asyncState)
        End Function
        
        Private Function OnEndgetUserDetailById(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00500Front.BPM00110ServiceRef.BPM00110DTO = Me.EndgetUserDetailById(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetUserDetailByIdCompleted(ByVal state As Object)
            If (Not (Me.getUserDetailByIdCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00500Front.BPM00110ServiceRef.IBPM00110Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00500Front.BPM00110ServiceRef.IBPM00110Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent getUserDetailByIdCompleted(Me, New BPM00500Front.BPM00110ServiceRef.getUserDetailByIdCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<summary>
        '''Begin an asynchronous call to getUserDetailById
        '''</summary>
        Public Overloads Sub getUserDetailByIdAsync(ByVal poParam As BPM00500Front.BPM00110ServiceRef.BPM00110DTO)
            Me.getUserDetailByIdAsync(poParam, Nothing)
        End Sub
        
        '''<summary>
        '''Begin an asynchronous call to getUserDetailById
        '''</summary>
        Public Overloads Sub getUserDetailByIdAsync(ByVal poParam As BPM00500Front.BPM00110ServiceRef.BPM00110DTO, ByVal userState As Object)
            If (Me.onBegingetUserDetailByIdDelegate Is Nothing) Then
                Me.onBegingetUserDetailByIdDelegate = AddressOf Me.OnBegingetUserDetailById
            End If
            If (Me.onEndgetUserDetailByIdDelegate Is Nothing) Then
                Me.onEndgetUserDetailByIdDelegate = AddressOf Me.OnEndgetUserDetailById
            End If
            If (Me.ongetUserDetailByIdCompletedDelegate Is Nothing) Then
                Me.ongetUserDetailByIdCompletedDelegate = AddressOf Me.OngetUserDetailByIdCompleted
            End If
            ' The userState given here reaches handlers as e.UserState, which lets them match
            ' replies to requests when several lookups are pending at once.
            MyBase.InvokeAsync(Me.onBegingetUserDetailByIdDelegate, New Object() {poParam}, Me.onEndgetUserDetailByIdDelegate, Me.ongetUserDetailByIdCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
