' Client proxy for the IGSM00100 service contract, exposing five operations (record fetch, save,
' delete, delete check and a test e-mail send) in three calling styles. The synchronous and
' Begin/End methods forward straight to the base class Channel. Each XxxAsync method lazily caches
' three delegates and hands them to ClientBase.InvokeAsync with the arguments packed into an
' object array. The OnBeginXxx delegate unpacks that array by position and starts the call. The
' OnEndXxx delegate finishes it and wraps any return value in a new array, and the OnXxxCompleted
' callback turns the base completion args into the public XxxCompleted event.
Imports System
Imports System.Diagnostics
Imports GSM00100Common

Namespace GSM00100ServiceRef
    
    ''' <summary>
    ''' Each operation gets the same trio of private Begin, End and Completed helpers. Those helpers
    ''' share only the per-operation delegate fields below and the base class channel.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GSM00100ServiceClient
        Inherits System.ServiceModel.ClientBase(Of GSM00100Front.GSM00100ServiceRef.IGSM00100Service)
        Implements GSM00100Front.GSM00100ServiceRef.IGSM00100Service
        
        ''' <summary>
        ''' The nine fields from here to the end of the list are cached once per client instance.
        ''' They start as Nothing and are filled on the first call of the matching XxxAsync method,
        ''' then reused for every later call.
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
        
        Private onBeginCheckDeleteDelegate As BeginOperationDelegate
        
        Private onEndCheckDeleteDelegate As EndOperationDelegate
        
        Private onCheckDeleteCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginTestSendEmailDelegate As BeginOperationDelegate
        
        Private onEndTestSendEmailDelegate As EndOperationDelegate
        
        Private onTestSendEmailCompletedDelegate As System.Threading.SendOrPostCallback
        
        '''<remarks/>
        Public Sub New()
            ' Uses the base class default, which takes the endpoint for this contract from the
            ' application configuration.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal endpointConfigurationName As String)
            ' The name must match an endpoint element in configuration; the binding and address
            ' come from that element.
            MyBase.New(endpointConfigurationName)
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            ' Takes the binding from the named configuration element but replaces its address with
            ' the given string.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' Builds the client entirely in code from the binding and address, so no endpoint
            ' configuration is read.
            MyBase.New(binding, remoteAddress)
        End Sub
        
        '''<remarks/>
        Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of Svc_R_GetRecordCompletedEventArgs)
        
        '''<remarks/>
        Public Event Svc_R_SaveCompleted As System.EventHandler(Of Svc_R_SaveCompletedEventArgs)
        
        '''<remarks/>
        Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        '''<remarks/>
        Public Event CheckDeleteCompleted As System.EventHandler(Of CheckDeleteCompletedEventArgs)
        
        '''<remarks/>
        Public Event TestSendEmailCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        '''<remarks/>
        Public Function Svc_R_GetRecord(ByVal poEntity As GSM00100DTO) As GSM00100DTO Implements IGSM00100Service.Svc_R_GetRecord
            ' Blocks the calling thread until the service replies. Communication failures and
            ' service faults surface here as exceptions rather than through an event.
            Return MyBase.Channel.Svc_R_GetRecord(poEntity)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As GSM00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM00100Service.BeginSvc_R_GetRecord
            ' Starts the call without blocking; the caller must later pass the returned
            ' IAsyncResult to EndSvc_R_GetRecord to get the record.
            Return MyBase.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GSM00100DTO Implements IGSM00100Service.EndSvc_R_GetRecord
            ' Blocks until the started call finishes, then returns the record or rethrows any
            ' error raised while the call ran.
            Return MyBase.Channel.EndSvc_R_GetRecord(result)
        End Function
        
        ''' <summary>
        ''' inValues comes from the array built in Svc_R_GetRecordAsync, so index 0 must hold the
        ''' DTO placed there.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As GSM00100DTO = CType(inValues(0),GSM00100DTO)
            Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wrapping the single result lets the completion callback read it as Results(0).
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GSM00100DTO = Me.EndSvc_R_GetRecord(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs on the synchronization context that InvokeAsync captured, so a UI caller receives
        ''' the event on its own thread.
        ''' </summary>
        Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
            ' With no handler attached, the completed result and any error are dropped without
            ' notice.
            If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00100Front.GSM00100ServiceRef.IGSM00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00100Front.GSM00100ServiceRef.IGSM00100Service).InvokeAsyncCompletedEventArgs)
                ' Any failure travels in e.Error instead of being thrown, so handlers must check
                ' it before reading the result.
                RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As GSM00100DTO)
            ' Passing Nothing as userState means concurrent calls cannot be told apart in the
            ' completion event.
            Me.Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As GSM00100DTO, ByVal userState As Object)
            ' Lazy creation here is why the delegate fields may still be Nothing until the first
            ' asynchronous call.
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
            End If
            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
            End If
            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
            End If
            ' The one-element array is the contract with OnBeginSvc_R_GetRecord, which reads the
            ' entity back from index 0.
            MyBase.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function Svc_R_Save(ByVal poEntity As GSM00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GSM00100DTO Implements IGSM00100Service.Svc_R_Save
            ' The CRUD mode travels alongside the entity so the service can tell how to apply the
            ' save; the returned DTO is the service's copy of the saved record.
            Return MyBase.Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Save(ByVal poEntity As GSM00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM00100Service.BeginSvc_R_Save
            Return MyBase.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GSM00100DTO Implements IGSM00100Service.EndSvc_R_Save
            Return MyBase.Channel.EndSvc_R_Save(result)
        End Function
        
        Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As GSM00100DTO = CType(inValues(0),GSM00100DTO)
            ' The mode was boxed when placed in the array, so this CType unboxes it back to the
            ' enum.
            Dim poCRUDMode As R_Common.eCRUDMode = CType(inValues(1),R_Common.eCRUDMode)
            Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GSM00100DTO = Me.EndSvc_R_Save(result)
            ' The saved entity becomes Results(0) for the completion args built in
            ' OnSvc_R_SaveCompleted.
            Return New Object() {retVal}
        End Function
        
        Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00100Front.GSM00100ServiceRef.IGSM00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00100Front.GSM00100ServiceRef.IGSM00100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As GSM00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
            ' Delegates to the three-argument overload with no user state.
            Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As GSM00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal userState As Object)
            If (Me.onBeginSvc_R_SaveDelegate Is Nothing) Then
                Me.onBeginSvc_R_SaveDelegate = AddressOf Me.OnBeginSvc_R_Save
            End If
            If (Me.onEndSvc_R_SaveDelegate Is Nothing) Then
                Me.onEndSvc_R_SaveDelegate = AddressOf Me.OnEndSvc_R_Save
            End If
            If (Me.onSvc_R_SaveCompletedDelegate Is Nothing) Then
                Me.onSvc_R_SaveCompletedDelegate = AddressOf Me.OnSvc_R_SaveCompleted
            End If
            ' Order matters: the entity must sit at index 0 and the mode at index 1, matching the
            ' reads in OnBeginSvc_R_Save.
            MyBase.InvokeAsync(Me.onBeginSvc_R_SaveDelegate, New Object() {poEntity, poCRUDMode}, Me.onEndSvc_R_SaveDelegate, Me.onSvc_R_SaveCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Sub Svc_R_Delete(ByVal poEntity As GSM00100DTO) Implements IGSM00100Service.Svc_R_Delete
            ' Returns nothing; success is signalled only by the absence of an exception.
            MyBase.Channel.Svc_R_Delete(poEntity)
        End Sub
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Delete(ByVal poEntity As GSM00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM00100Service.BeginSvc_R_Delete
            Return MyBase.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements IGSM00100Service.EndSvc_R_Delete
            MyBase.Channel.EndSvc_R_Delete(result)
        End Sub
        
        Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As GSM00100DTO = CType(inValues(0),GSM00100DTO)
            Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Calling EndSvc_R_Delete is still required, because it completes the call and rethrows
        ''' any failure into the completion path.
        ''' </summary>
        Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
            Me.EndSvc_R_Delete(result)
            ' Nothing is returned because the operation has no result, and OnSvc_R_DeleteCompleted
            ' never reads e.Results.
            Return Nothing
        End Function
        
        Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00100Front.GSM00100ServiceRef.IGSM00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00100Front.GSM00100ServiceRef.IGSM00100Service).InvokeAsyncCompletedEventArgs)
                ' Uses the plain base args type since there is no result to expose, only error,
                ' cancellation and user state.
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As GSM00100DTO)
            Me.Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As GSM00100DTO, ByVal userState As Object)
            If (Me.onBeginSvc_R_DeleteDelegate Is Nothing) Then
                Me.onBeginSvc_R_DeleteDelegate = AddressOf Me.OnBeginSvc_R_Delete
            End If
            If (Me.onEndSvc_R_DeleteDelegate Is Nothing) Then
                Me.onEndSvc_R_DeleteDelegate = AddressOf Me.OnEndSvc_R_Delete
            End If
            If (Me.onSvc_R_DeleteCompletedDelegate Is Nothing) Then
                Me.onSvc_R_DeleteCompletedDelegate = AddressOf Me.OnSvc_R_DeleteCompleted
            End If
            ' Same pattern as the other asynchronous methods, with the entity at index 0 for
            ' OnBeginSvc_R_Delete.
            MyBase.InvokeAsync(Me.onBeginSvc_R_DeleteDelegate, New Object() {poEntity}, Me.onEndSvc_R_DeleteDelegate, Me.onSvc_R_DeleteCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function CheckDelete(ByVal poParam As GSM00100DTO) As Boolean Implements IGSM00100Service.CheckDelete
            ' Returns the service's Boolean verdict for the given DTO; the proxy adds no logic of
            ' its own.
            Return MyBase.Channel.CheckDelete(poParam)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCheckDelete(ByVal poParam As GSM00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM00100Service.BeginCheckDelete
            Return MyBase.Channel.BeginCheckDelete(poParam, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCheckDelete(ByVal result As System.IAsyncResult) As Boolean Implements IGSM00100Service.EndCheckDelete
            Return MyBase.Channel.EndCheckDelete(result)
        End Function
        
        Private Function OnBeginCheckDelete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' poParam is read from index 0 of the array built in CheckDeleteAsync.
            Dim poParam As GSM00100DTO = CType(inValues(0),GSM00100DTO)
            Return Me.BeginCheckDelete(poParam, callback, asyncState)
        End Function
        
        Private Function OnEndCheckDelete(ByVal result As System.IAsyncResult) As Object()
            ' The Boolean is boxed into the array, so a consumer reading Results(0) must cast it
            ' back.
            Dim retVal As Boolean = Me.EndCheckDelete(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnCheckDeleteCompleted(ByVal state As Object)
            If (Not (Me.CheckDeleteCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00100Front.GSM00100ServiceRef.IGSM00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00100Front.GSM00100ServiceRef.IGSM00100Service).InvokeAsyncCompletedEventArgs)
                ' CheckDeleteCompletedEventArgs receives the raw Results array together with the
                ' error, cancellation flag and user state.
                RaiseEvent CheckDeleteCompleted(Me, New CheckDeleteCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckDeleteAsync(ByVal poParam As GSM00100DTO)
            Me.CheckDeleteAsync(poParam, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckDeleteAsync(ByVal poParam As GSM00100DTO, ByVal userState As Object)
            If (Me.onBeginCheckDeleteDelegate Is Nothing) Then
                Me.onBeginCheckDeleteDelegate = AddressOf Me.OnBeginCheckDelete
            End If
            If (Me.onEndCheckDeleteDelegate Is Nothing) Then
                Me.onEndCheckDeleteDelegate = AddressOf Me.OnEndCheckDelete
            End If
            If (Me.onCheckDeleteCompletedDelegate Is Nothing) Then
                Me.onCheckDeleteCompletedDelegate = AddressOf Me.OnCheckDeleteCompleted
            End If
            ' Caches the delegates on first use, then starts the check with the parameter at index
            ' 0.
            MyBase.InvokeAsync(Me.onBeginCheckDeleteDelegate, New Object() {poParam}, Me.onEndCheckDeleteDelegate, Me.onCheckDeleteCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Sub TestSendEmail(ByVal poParam As EmailDTO) Implements IGSM00100Service.TestSendEmail
            ' Takes an EmailDTO rather than the record DTO; like Svc_R_Delete it returns nothing
            ' and reports failure only by exception.
            MyBase.Channel.TestSendEmail(poParam)
        End Sub
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginTestSendEmail(ByVal poParam As EmailDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM00100Service.BeginTestSendEmail
            Return MyBase.Channel.BeginTestSendEmail(poParam, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndTestSendEmail(ByVal result As System.IAsyncResult) Implements IGSM00100Service.EndTestSendEmail
            MyBase.Channel.EndTestSendEmail(result)
        End Sub
        
        Private Function OnBeginTestSendEmail(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As EmailDTO = CType(inValues(0),EmailDTO)
            ' The EmailDTO is unpacked from index 0 and passed on with the base class callback and
            ' state untouched.
            Return Me.BeginTestSendEmail(poParam, callback, asyncState)
        End Function
        
        Private Function OnEndTestSendEmail(ByVal result As System.IAsyncResult) As Object()
            Me.EndTestSendEmail(result)
            ' As with the delete operation, no results array is produced because the completion
            ' event carries no value.
            Return Nothing
        End Function
        
        Private Sub OnTestSendEmailCompleted(ByVal state As Object)
            If (Not (Me.TestSendEmailCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00100Front.GSM00100ServiceRef.IGSM00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00100Front.GSM00100ServiceRef.IGSM00100Service).InvokeAsyncCompletedEventArgs)
                ' The plain AsyncCompletedEventArgs is enough here because only error,
                ' cancellation and user state are reported.
                RaiseEvent TestSendEmailCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TestSendEmailAsync(ByVal poParam As EmailDTO)
            Me.TestSendEmailAsync(poParam, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TestSendEmailAsync(ByVal poParam As EmailDTO, ByVal userState As Object)
            If (Me.onBeginTestSendEmailDelegate Is Nothing) Then
                Me.onBeginTestSendEmailDelegate = AddressOf Me.OnBeginTestSendEmail
            End If
            If (Me.onEndTestSendEmailDelegate Is Nothing) Then
                Me.onEndTestSendEmailDelegate = AddressOf Me.OnEndTestSendEmail
            End If
            If (Me.onTestSendEmailCompletedDelegate Is Nothing) Then
                Me.onTestSendEmailCompletedDelegate = AddressOf Me.OnTestSendEmailCompleted
            End If
            ' Starts the send on the base class asynchronous machinery; completion arrives through
            ' TestSendEmailCompleted.
            MyBase.InvokeAsync(Me.onBeginTestSendEmailDelegate, New Object() {poParam}, Me.onEndTestSendEmailDelegate, Me.onTestSendEmailCompletedDelegate, userState)
        End Sub
        
    End Class
    
End Namespace
