' Client proxies for two WCF service contracts: one for record get, save and delete plus an SMTP
' id check, and one whose single operation returns a raw Message. Each operation can be called
' three ways. The blocking call and the Begin/End pair forward straight to ClientBase.Channel. The
' event-based Async method goes through ClientBase.InvokeAsync using three delegates per
' operation: one unpacks the argument array and starts the Begin call, one calls End and wraps the
' return value in an array, and one turns the completion state into that operation's event args
' and raises its Completed event. Those delegates are kept in instance fields, which are the only
' state the methods share.
Imports R_FrontEnd
Imports GSM00100Front
Imports GSM00100Common
Imports System.ServiceModel
Imports SAM02400Common
Imports R_Common


Namespace SAM02400ServiceRef
    ''' <summary>
    ''' Channel creation, opening and closing come from ClientBase; this class adds only the
    ''' per-operation forwarding and the event-based async plumbing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0")> _
    Public Class SAM02400ServiceClient
        Inherits ClientBase(Of ISAM02400Service)
        Implements ISAM02400Service

        ''' <summary>
        ''' Each operation has three cached delegate fields. They stay Nothing until that
        ''' operation's first Async call, and later calls reuse them.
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
        Private onBeginCheckSMTPIdDelegate As BeginOperationDelegate
        Private onEndCheckSMTPIdDelegate As EndOperationDelegate
        Private onCheckSMTPIdCompletedDelegate As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' The parameterless constructor uses the default client endpoint configured for
        ''' ISAM02400Service. The overloads below take an endpoint configuration name, optionally
        ''' override its address, or skip configuration by taking an explicit binding and address.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Raised once per Svc_R_GetRecordAsync call, on the synchronization context captured when
        ''' the call started. Its Error property is set instead of a result when the call fails.
        ''' </summary>
        Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of Svc_R_GetRecordCompletedEventArgs)

        Public Event Svc_R_SaveCompleted As System.EventHandler(Of Svc_R_SaveCompletedEventArgs)

        Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)

        Public Event CheckSMTPIdCompleted As System.EventHandler(Of CheckSMTPIdCompletedEventArgs)

        ''' <summary>
        ''' Blocks until the service replies. Faults and communication errors surface here as
        ''' exceptions.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As SAM02400DTO) As SAM02400DTO Implements ISAM02400Service.Svc_R_GetRecord
            Return MyBase.Channel.Svc_R_GetRecord(poEntity)
        End Function

        ''' <summary>
        ''' Begin/End pair: the caller must pass the IAsyncResult from this method to
        ''' EndSvc_R_GetRecord to get the returned DTO or its exception.
        ''' </summary>
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As SAM02400DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM02400Service.BeginSvc_R_GetRecord
            Return MyBase.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM02400DTO Implements ISAM02400Service.EndSvc_R_GetRecord
            Return MyBase.Channel.EndSvc_R_GetRecord(result)
        End Function

        ''' <summary>
        ''' InvokeAsync calls this with the array built in Svc_R_GetRecordAsync, so index 0 must
        ''' hold the DTO placed there.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM02400DTO = CType(inValues(0), SAM02400DTO)
            Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' The one-element array becomes InvokeAsyncCompletedEventArgs.Results. An exception thrown
        ''' by End is instead reported through the completion's Error.
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM02400DTO = Me.EndSvc_R_GetRecord(result)
            Return New Object() {retVal}
        End Function

        Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
            ' The check reads the event's hidden backing field, which is Nothing when no handler
            ' is attached. In that case the result is dropped without building event args.
            If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state, InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Passes a Nothing user state, so handlers cannot tell concurrent calls of this operation
        ''' apart by UserState.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM02400DTO)
            Me.Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub

        ''' <summary>
        ''' Returns at once. The result arrives only through Svc_R_GetRecordCompleted, and userState
        ''' comes back unchanged in the event's UserState.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM02400DTO, ByVal userState As Object)
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
            End If
            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
            End If
            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
            End If
            ' InvokeAsync runs the begin delegate with the argument array and calls the end
            ' delegate when the reply arrives. It then posts the completed delegate back to the
            ' caller's synchronization context, so with a UI context the event fires on the UI
            ' thread.
            MyBase.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' The CRUD mode travels with the DTO, so one service operation serves more than one kind
        ''' of save.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As SAM02400DTO, ByVal poCRUDMode As eCRUDMode) As SAM02400DTO Implements ISAM02400Service.Svc_R_Save
            Return MyBase.Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function

        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginSvc_R_Save(ByVal poEntity As SAM02400DTO, ByVal poCRUDMode As eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM02400Service.BeginSvc_R_Save
            Return MyBase.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM02400DTO Implements ISAM02400Service.EndSvc_R_Save
            Return MyBase.Channel.EndSvc_R_Save(result)
        End Function

        ''' <summary>
        ''' Example: Svc_R_SaveAsync(dto, mode) builds {dto, mode}, so index 0 is cast back to
        ''' SAM02400DTO and index 1 to eCRUDMode. Reordering that array without changing these casts
        ''' raises an InvalidCastException.
        ''' </summary>
        Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM02400DTO = CType(inValues(0), SAM02400DTO)
            Dim poCRUDMode As eCRUDMode = CType(inValues(1), eCRUDMode)
            Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM02400DTO = Me.EndSvc_R_Save(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Same pattern as the get completion. Results from OnEndSvc_R_Save are handed to
        ''' Svc_R_SaveCompletedEventArgs along with the error, cancel flag and user state.
        ''' </summary>
        Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state, InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As SAM02400DTO, ByVal poCRUDMode As eCRUDMode)
            Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub

        ''' <summary>
        ''' Sets up the save delegates on first use and then starts the call through InvokeAsync.
        ''' The argument order in the array below must match the reads in OnBeginSvc_R_Save.
        ''' </summary>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As SAM02400DTO, ByVal poCRUDMode As eCRUDMode, ByVal userState As Object)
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
        ''' Returns nothing. Success is known only by the absence of an exception.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As SAM02400DTO) Implements ISAM02400Service.Svc_R_Delete
            MyBase.Channel.Svc_R_Delete(poEntity)
        End Sub

        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginSvc_R_Delete(ByVal poEntity As SAM02400DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM02400Service.BeginSvc_R_Delete
            Return MyBase.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must still be called after BeginSvc_R_Delete, since this is where a service fault for
        ''' the delete is rethrown.
        ''' </summary>
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements ISAM02400Service.EndSvc_R_Delete
            MyBase.Channel.EndSvc_R_Delete(result)
        End Sub

        Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM02400DTO = CType(inValues(0), SAM02400DTO)
            Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' Nothing is a valid result here because the delete completion builds plain
        ''' AsyncCompletedEventArgs, which never reads Results.
        ''' </summary>
        Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
            Me.EndSvc_R_Delete(result)
            Return Nothing
        End Function

        Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state, InvokeAsyncCompletedEventArgs)
                ' Handlers get only Error, Cancelled and UserState, so a null Error is the sign
                ' that the delete went through.
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As SAM02400DTO)
            Me.Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub

        ''' <summary>
        ''' Same lazy delegate setup as the other Async methods. The one-element array carries the
        ''' DTO that OnBeginSvc_R_Delete reads back at index 0.
        ''' </summary>
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As SAM02400DTO, ByVal userState As Object)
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
        ''' Sends the id string as is and returns the service's string reply unchanged; this client
        ''' adds no checking or parsing of either.
        ''' </summary>
        Public Function CheckSMTPId(ByVal pcSMTPId As String) As String Implements ISAM02400Service.CheckSMTPId
            Return MyBase.Channel.CheckSMTPId(pcSMTPId)
        End Function

        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginCheckSMTPId(ByVal pcSMTPId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM02400Service.BeginCheckSMTPId
            Return MyBase.Channel.BeginCheckSMTPId(pcSMTPId, callback, asyncState)
        End Function

        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndCheckSMTPId(ByVal result As System.IAsyncResult) As String Implements ISAM02400Service.EndCheckSMTPId
            Return MyBase.Channel.EndCheckSMTPId(result)
        End Function

        ''' <summary>
        ''' The array built in CheckSMTPIdAsync holds the id at index 0. A Nothing id passes through
        ''' the cast as Nothing.
        ''' </summary>
        Private Function OnBeginCheckSMTPId(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim pcSMTPId As String = CType(inValues(0), String)
            Return Me.BeginCheckSMTPId(pcSMTPId, callback, asyncState)
        End Function

        Private Function OnEndCheckSMTPId(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndCheckSMTPId(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' The string reply travels in Results and is exposed through
        ''' CheckSMTPIdCompletedEventArgs; handlers should check Error before reading it.
        ''' </summary>
        Private Sub OnCheckSMTPIdCompleted(ByVal state As Object)
            If (Not (Me.CheckSMTPIdCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state, InvokeAsyncCompletedEventArgs)
                RaiseEvent CheckSMTPIdCompleted(Me, New CheckSMTPIdCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        Public Overloads Sub CheckSMTPIdAsync(ByVal pcSMTPId As String)
            Me.CheckSMTPIdAsync(pcSMTPId, Nothing)
        End Sub

        Public Overloads Sub CheckSMTPIdAsync(ByVal pcSMTPId As String, ByVal userState As Object)
            If (Me.onBeginCheckSMTPIdDelegate Is Nothing) Then
                Me.onBeginCheckSMTPIdDelegate = AddressOf Me.OnBeginCheckSMTPId
            End If
            If (Me.onEndCheckSMTPIdDelegate Is Nothing) Then
                Me.onEndCheckSMTPIdDelegate = AddressOf Me.OnEndCheckSMTPId
            End If
            If (Me.onCheckSMTPIdCompletedDelegate Is Nothing) Then
                Me.onCheckSMTPIdCompletedDelegate = AddressOf Me.OnCheckSMTPIdCompleted
            End If
            ' Wraps the single id in an argument array; the reply or failure is reported later
            ' through CheckSMTPIdCompleted.
            MyBase.InvokeAsync(Me.onBeginCheckSMTPIdDelegate, New Object() {pcSMTPId}, Me.onEndCheckSMTPIdDelegate, Me.onCheckSMTPIdCompletedDelegate, userState)
        End Sub
    End Class
End Namespace

Namespace SAM02400StreamingServiceRef
    ''' <summary>
    ''' Completion data for GetTypeListAsync; it keeps the results array from InvokeAsync and
    ''' exposes its first entry as a Message.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0")> _
    Public Class GetTypeListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds whatever OnEndGetTypeList returned, a one-element array on success. It is not read
        ''' when the call failed.
        ''' </summary>
        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws if the call failed or was cancelled, so the cast below runs only when
                ' results holds the reply.
                MyBase.RaiseExceptionIfNecessary()
                ' Index 0 matches the single slot filled by OnEndGetTypeList.
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Client for the streaming contract. It uses the same three-way call pattern as
    ''' SAM02400ServiceClient but with one operation and no arguments.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0")> _
    Public Class SAM02400StreamingServiceClient
        Inherits ClientBase(Of ISAM02400StreamingService)
        Implements ISAM02400StreamingService

        Private onBeginGetTypeListDelegate As BeginOperationDelegate
        Private onEndGetTypeListDelegate As EndOperationDelegate
        Private onGetTypeListCompletedDelegate As System.Threading.SendOrPostCallback

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        Public Event GetTypeListCompleted As System.EventHandler(Of GetTypeListCompletedEventArgs)

        ''' <summary>
        ''' Returns the raw reply Message without deserializing it. A Message body can be read only
        ''' once, so the caller must pick one way to consume it.
        ''' </summary>
        Public Function GetTypeList() As System.ServiceModel.Channels.Message Implements ISAM02400StreamingService.GetTypeList
            Return MyBase.Channel.GetTypeList()
        End Function

        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginGetTypeList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM02400StreamingService.BeginGetTypeList
            Return MyBase.Channel.BeginGetTypeList(callback, asyncState)
        End Function

        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndGetTypeList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements ISAM02400StreamingService.EndGetTypeList
            Return MyBase.Channel.EndGetTypeList(result)
        End Function

        ''' <summary>
        ''' inValues is ignored because the operation takes no arguments, which is why
        ''' GetTypeListAsync can pass Nothing for it.
        ''' </summary>
        Private Function OnBeginGetTypeList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetTypeList(callback, asyncState)
        End Function

        Private Function OnEndGetTypeList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetTypeList(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Skips building event args when nobody subscribed. Otherwise it wraps the results in
        ''' GetTypeListCompletedEventArgs so handlers read the Message through its Result property.
        ''' </summary>
        Private Sub OnGetTypeListCompleted(ByVal state As Object)
            If (Not (Me.GetTypeListCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state, InvokeAsyncCompletedEventArgs)
                RaiseEvent GetTypeListCompleted(Me, New GetTypeListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        Public Overloads Sub GetTypeListAsync()
            Me.GetTypeListAsync(Nothing)
        End Sub

        ''' <summary>
        ''' The delegates are created once per client instance. The later InvokeAsync call passes
        ''' Nothing as the argument array, which OnBeginGetTypeList never reads.
        ''' </summary>
        Public Overloads Sub GetTypeListAsync(ByVal userState As Object)
            If (Me.onBeginGetTypeListDelegate Is Nothing) Then
                Me.onBeginGetTypeListDelegate = AddressOf Me.OnBeginGetTypeList
            End If
            If (Me.onEndGetTypeListDelegate Is Nothing) Then
                Me.onEndGetTypeListDelegate = AddressOf Me.OnEndGetTypeList
            End If
            If (Me.onGetTypeListCompletedDelegate Is Nothing) Then
                Me.onGetTypeListCompletedDelegate = AddressOf Me.OnGetTypeListCompleted
            End If
            ' The completion is posted to the synchronization context of the thread that called
            ' this method.
            MyBase.InvokeAsync(Me.onBeginGetTypeListDelegate, Nothing, Me.onEndGetTypeListDelegate, Me.onGetTypeListCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
