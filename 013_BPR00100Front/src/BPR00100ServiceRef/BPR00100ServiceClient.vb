' Wraps the remote IBPR00100Service contract so the front end can call five operations:
' Svc_R_GetRecord, Svc_R_Save, Svc_R_Delete, getEmailIdAndFormat and getEmailFormat. Each
' operation is offered three ways: a blocking call, a Begin/End pair, and an event-based XxxAsync
' method. The blocking call and the Begin/End pair forward straight to the channel held by
' ClientBase. An XxxAsync call caches three delegates in this instance's fields and gives them to
' ClientBase.InvokeAsync. InvokeAsync then runs the OnBeginXxx adapter to unpack the argument
' array, the OnEndXxx adapter to pack the reply into an array, and finally the OnXxxCompleted
' callback, which raises the matching XxxCompleted event.
Imports System.ComponentModel
Imports System.ServiceModel

Namespace BPR00100ServiceRef
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class BPR00100ServiceClient
        Inherits System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100ServiceRef.IBPR00100Service)
        Implements BPR00100Front.BPR00100ServiceRef.IBPR00100Service
        
        ''' <summary>
        ''' The begin adapter for Svc_R_GetRecordAsync is created on the first such call and reused
        ''' afterwards, so repeated calls build no new delegates. Every operation has the same set
        ''' of three fields: one begin adapter, one end adapter and one completion callback.
        ''' </summary>
        Private onBeginSvc_R_GetRecordDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' The end adapter turns the reply from EndSvc_R_GetRecord into the object array that
        ''' InvokeAsync carries to the completion callback.
        ''' </summary>
        Private onEndSvc_R_GetRecordDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' ClientBase posts this callback with an InvokeAsyncCompletedEventArgs as its state.
        ''' Because it is posted through the synchronization context captured when InvokeAsync
        ''' started, UI handlers run on the calling thread.
        ''' </summary>
        Private onSvc_R_GetRecordCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Save's begin adapter receives two values in inValues, the entity and the CRUD mode, in
        ''' that order.
        ''' </summary>
        Private onBeginSvc_R_SaveDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_SaveDelegate As EndOperationDelegate
        
        Private onSvc_R_SaveCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delete has no return value, so its end adapter returns no results array.
        ''' </summary>
        Private onBeginSvc_R_DeleteDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_DeleteDelegate As EndOperationDelegate
        
        Private onSvc_R_DeleteCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' These three fields serve getEmailIdAndFormatAsync and follow the same lazy pattern as
        ''' the other operations.
        ''' </summary>
        Private onBegingetEmailIdAndFormatDelegate As BeginOperationDelegate
        
        Private onEndgetEmailIdAndFormatDelegate As EndOperationDelegate
        
        Private ongetEmailIdAndFormatCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' These three fields serve getEmailFormatAsync, whose only argument is a String rather
        ''' than a DTO.
        ''' </summary>
        Private onBegingetEmailFormatDelegate As BeginOperationDelegate
        
        Private onEndgetEmailFormatDelegate As EndOperationDelegate
        
        Private ongetEmailFormatCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Takes its binding and address from the endpoint configured for this contract in the
        ''' application configuration.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the configured endpoint whose name matches endpointConfigurationName. This is
        ''' needed when the configuration holds more than one endpoint for the contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the binding of the named configured endpoint but sends calls to remoteAddress,
        ''' given here as a URI string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client purely in code, with no configuration lookup at all.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Each Completed event is raised only if a handler is attached when the call finishes. A
        ''' result that arrives with no handler attached is dropped silently.
        ''' </summary>
        Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of Svc_R_GetRecordCompletedEventArgs)
        
        Public Event Svc_R_SaveCompleted As System.EventHandler(Of Svc_R_SaveCompletedEventArgs)
        
        ''' <summary>
        ''' Delete returns nothing, so its completion carries only the error, cancellation flag and
        ''' user state, not a result.
        ''' </summary>
        Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event getEmailIdAndFormatCompleted As System.EventHandler(Of getEmailIdAndFormatCompletedEventArgs)
        
        Public Event getEmailFormatCompleted As System.EventHandler(Of getEmailFormatCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks the calling thread until the service replies. Fault and communication exceptions
        ''' reach the caller directly.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As BPR00100Front.BPR00100ServiceRef.BPR00100DTO) As BPR00100Front.BPR00100ServiceRef.BPR00100DTO Implements BPR00100Front.BPR00100ServiceRef.IBPR00100Service.Svc_R_GetRecord
            Return MyBase.Channel.Svc_R_GetRecord(poEntity)
        End Function
        
        ''' <summary>
        ''' Starts the call without blocking. The returned IAsyncResult must later be passed to
        ''' EndSvc_R_GetRecord to get the DTO or the exception.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As BPR00100Front.BPR00100ServiceRef.BPR00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPR00100Front.BPR00100ServiceRef.IBPR00100Service.BeginSvc_R_GetRecord
            Return MyBase.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits if the call has not finished yet, then returns the DTO. Any error from the call is
        ''' thrown here rather than at Begin.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As BPR00100Front.BPR00100ServiceRef.BPR00100DTO Implements BPR00100Front.BPR00100ServiceRef.IBPR00100Service.EndSvc_R_GetRecord
            Return MyBase.Channel.EndSvc_R_GetRecord(result)
        End Function
        
        ''' <summary>
        ''' Unpacks the argument array built in Svc_R_GetRecordAsync: index 0 is the entity. The
        ''' index must match the array built there.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As BPR00100Front.BPR00100ServiceRef.BPR00100DTO = CType(inValues(0),BPR00100Front.BPR00100ServiceRef.BPR00100DTO)
            Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the DTO as element 0 of a one-element array. The completed-event args read this
        ''' element back as the result.
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPR00100Front.BPR00100ServiceRef.BPR00100DTO = Me.EndSvc_R_GetRecord(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Reads the implicit backing field of the event so the event args are built only when
        ''' someone listens. An error is not thrown here; it travels in e.Error.
        ''' </summary>
        Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100ServiceRef.IBPR00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100ServiceRef.IBPR00100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as user state, so a handler cannot tell overlapping calls apart; use the
        ''' other overload for that.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As BPR00100Front.BPR00100ServiceRef.BPR00100DTO)
            Me.Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Checking each field for Nothing keeps the delegates to one set per client instance.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As BPR00100Front.BPR00100ServiceRef.BPR00100DTO, ByVal userState As Object)
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
            End If
            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
            End If
            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
            End If
            ' Returns at once. The event fires later, after the channel's begin/end work finishes
            ' or fails.
            MyBase.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Sends the entity together with the CRUD mode and returns the DTO the service sends back.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As BPR00100Front.BPR00100ServiceRef.BPR00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPR00100Front.BPR00100ServiceRef.BPR00100DTO Implements BPR00100Front.BPR00100ServiceRef.IBPR00100Service.Svc_R_Save
            Return MyBase.Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Save(ByVal poEntity As BPR00100Front.BPR00100ServiceRef.BPR00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPR00100Front.BPR00100ServiceRef.IBPR00100Service.BeginSvc_R_Save
            Return MyBase.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As BPR00100Front.BPR00100ServiceRef.BPR00100DTO Implements BPR00100Front.BPR00100ServiceRef.IBPR00100Service.EndSvc_R_Save
            Return MyBase.Channel.EndSvc_R_Save(result)
        End Function
        
        ''' <summary>
        ''' The array built in Svc_R_SaveAsync holds the entity at index 0 and the boxed enum mode
        ''' at index 1. Swapping the order there would make these casts fail.
        ''' </summary>
        Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As BPR00100Front.BPR00100ServiceRef.BPR00100DTO = CType(inValues(0),BPR00100Front.BPR00100ServiceRef.BPR00100DTO)
            Dim poCRUDMode As R_Common.eCRUDMode = CType(inValues(1),R_Common.eCRUDMode)
            Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The saved DTO goes into slot 0 for Svc_R_SaveCompletedEventArgs.
        ''' </summary>
        Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPR00100Front.BPR00100ServiceRef.BPR00100DTO = Me.EndSvc_R_Save(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raised only when a handler is attached, after InvokeAsync has run the end adapter or
        ''' caught its exception.
        ''' </summary>
        Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100ServiceRef.IBPR00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100ServiceRef.IBPR00100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As BPR00100Front.BPR00100ServiceRef.BPR00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
            Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub
        
        ''' <summary>
        ''' The mode is boxed into the object array and unboxed again in OnBeginSvc_R_Save.
        ''' </summary>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As BPR00100Front.BPR00100ServiceRef.BPR00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal userState As Object)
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
        ''' Blocks until the service finishes deleting; nothing is returned.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As BPR00100Front.BPR00100ServiceRef.BPR00100DTO) Implements BPR00100Front.BPR00100ServiceRef.IBPR00100Service.Svc_R_Delete
            MyBase.Channel.Svc_R_Delete(poEntity)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Delete(ByVal poEntity As BPR00100Front.BPR00100ServiceRef.BPR00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPR00100Front.BPR00100ServiceRef.IBPR00100Service.BeginSvc_R_Delete
            Return MyBase.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements BPR00100Front.BPR00100ServiceRef.IBPR00100Service.EndSvc_R_Delete
            MyBase.Channel.EndSvc_R_Delete(result)
        End Sub
        
        ''' <summary>
        ''' Index 0 holds the entity from the array built in Svc_R_DeleteAsync.
        ''' </summary>
        Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As BPR00100Front.BPR00100ServiceRef.BPR00100DTO = CType(inValues(0),BPR00100Front.BPR00100ServiceRef.BPR00100DTO)
            Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing because a void operation has no results to carry. The completion
        ''' callback never reads Results for Delete.
        ''' </summary>
        Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
            Me.EndSvc_R_Delete(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Passes only the error, cancellation flag and user state on, since Delete has no Results.
        ''' </summary>
        Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100ServiceRef.IBPR00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100ServiceRef.IBPR00100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As BPR00100Front.BPR00100ServiceRef.BPR00100DTO)
            Me.Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate setup as the other operations, here with a one-element argument
        ''' array.
        ''' </summary>
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As BPR00100Front.BPR00100ServiceRef.BPR00100DTO, ByVal userState As Object)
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
        ''' Sends a DTO as the parameter and returns a DTO filled in by the service.
        ''' </summary>
        Public Function getEmailIdAndFormat(ByVal poParam As BPR00100Front.BPR00100ServiceRef.BPR00100DTO) As BPR00100Front.BPR00100ServiceRef.BPR00100DTO Implements BPR00100Front.BPR00100ServiceRef.IBPR00100Service.getEmailIdAndFormat
            Return MyBase.Channel.getEmailIdAndFormat(poParam)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetEmailIdAndFormat(ByVal poParam As BPR00100Front.BPR00100ServiceRef.BPR00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPR00100Front.BPR00100ServiceRef.IBPR00100Service.BegingetEmailIdAndFormat
            Return MyBase.Channel.BegingetEmailIdAndFormat(poParam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetEmailIdAndFormat(ByVal result As System.IAsyncResult) As BPR00100Front.BPR00100ServiceRef.BPR00100DTO Implements BPR00100Front.BPR00100ServiceRef.IBPR00100Service.EndgetEmailIdAndFormat
            Return MyBase.Channel.EndgetEmailIdAndFormat(result)
        End Function
        
        ''' <summary>
        ''' Index 0 is the DTO parameter from getEmailIdAndFormatAsync.
        ''' </summary>
        Private Function OnBegingetEmailIdAndFormat(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As BPR00100Front.BPR00100ServiceRef.BPR00100DTO = CType(inValues(0),BPR00100Front.BPR00100ServiceRef.BPR00100DTO)
            Return Me.BegingetEmailIdAndFormat(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The reply DTO goes into slot 0 for getEmailIdAndFormatCompletedEventArgs.
        ''' </summary>
        Private Function OnEndgetEmailIdAndFormat(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPR00100Front.BPR00100ServiceRef.BPR00100DTO = Me.EndgetEmailIdAndFormat(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Does nothing when no handler is attached.
        ''' </summary>
        Private Sub OngetEmailIdAndFormatCompleted(ByVal state As Object)
            If (Not (Me.getEmailIdAndFormatCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100ServiceRef.IBPR00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100ServiceRef.IBPR00100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent getEmailIdAndFormatCompleted(Me, New getEmailIdAndFormatCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getEmailIdAndFormatAsync(ByVal poParam As BPR00100Front.BPR00100ServiceRef.BPR00100DTO)
            Me.getEmailIdAndFormatAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the three delegates, then starts the call through InvokeAsync.
        ''' </summary>
        Public Overloads Sub getEmailIdAndFormatAsync(ByVal poParam As BPR00100Front.BPR00100ServiceRef.BPR00100DTO, ByVal userState As Object)
            If (Me.onBegingetEmailIdAndFormatDelegate Is Nothing) Then
                Me.onBegingetEmailIdAndFormatDelegate = AddressOf Me.OnBegingetEmailIdAndFormat
            End If
            If (Me.onEndgetEmailIdAndFormatDelegate Is Nothing) Then
                Me.onEndgetEmailIdAndFormatDelegate = AddressOf Me.OnEndgetEmailIdAndFormat
            End If
            If (Me.ongetEmailIdAndFormatCompletedDelegate Is Nothing) Then
                Me.ongetEmailIdAndFormatCompletedDelegate = AddressOf Me.OngetEmailIdAndFormatCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetEmailIdAndFormatDelegate, New Object() {poParam}, Me.onEndgetEmailIdAndFormatDelegate, Me.ongetEmailIdAndFormatCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Unlike getEmailIdAndFormat, this takes a plain String parameter but still returns a DTO.
        ''' </summary>
        Public Function getEmailFormat(ByVal poParam As String) As BPR00100Front.BPR00100ServiceRef.BPR00100DTO Implements BPR00100Front.BPR00100ServiceRef.IBPR00100Service.getEmailFormat
            Return MyBase.Channel.getEmailFormat(poParam)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetEmailFormat(ByVal poParam As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPR00100Front.BPR00100ServiceRef.IBPR00100Service.BegingetEmailFormat
            Return MyBase.Channel.BegingetEmailFormat(poParam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetEmailFormat(ByVal result As System.IAsyncResult) As BPR00100Front.BPR00100ServiceRef.BPR00100DTO Implements BPR00100Front.BPR00100ServiceRef.IBPR00100Service.EndgetEmailFormat
            Return MyBase.Channel.EndgetEmailFormat(result)
        End Function
        
        ''' <summary>
        ''' The cast is to String, matching the single element put in the array by
        ''' getEmailFormatAsync. A Nothing parameter stays Nothing.
        ''' </summary>
        Private Function OnBegingetEmailFormat(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As String = CType(inValues(0),String)
            Return Me.BegingetEmailFormat(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Slot 0 of the returned array holds the reply DTO.
        ''' </summary>
        Private Function OnEndgetEmailFormat(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPR00100Front.BPR00100ServiceRef.BPR00100DTO = Me.EndgetEmailFormat(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raised only when a handler is attached; any error travels inside the event args.
        ''' </summary>
        Private Sub OngetEmailFormatCompleted(ByVal state As Object)
            If (Not (Me.getEmailFormatCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100ServiceRef.IBPR00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPR00100Front.BPR00100ServiceRef.IBPR00100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent getEmailFormatCompleted(Me, New getEmailFormatCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getEmailFormatAsync(ByVal poParam As String)
            Me.getEmailFormatAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate caching as the other operations; the array holds the String parameter
        ''' alone.
        ''' </summary>
        Public Overloads Sub getEmailFormatAsync(ByVal poParam As String, ByVal userState As Object)
            If (Me.onBegingetEmailFormatDelegate Is Nothing) Then
                Me.onBegingetEmailFormatDelegate = AddressOf Me.OnBegingetEmailFormat
            End If
            If (Me.onEndgetEmailFormatDelegate Is Nothing) Then
                Me.onEndgetEmailFormatDelegate = AddressOf Me.OnEndgetEmailFormat
            End If
            If (Me.ongetEmailFormatCompletedDelegate Is Nothing) Then
                Me.ongetEmailFormatCompletedDelegate = AddressOf Me.OngetEmailFormatCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetEmailFormatDelegate, New Object() {poParam}, Me.onEndgetEmailFormatDelegate, Me.ongetEmailFormatCompletedDelegate, userState)
        End Sub
        
    End Class
    
End Namespace
