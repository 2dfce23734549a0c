' Client proxy that lets the front end call the IGSM00500StreamingService contract over WCF. Each
' operation can be called three ways: as a blocking call, as a Begin/End pair, or as an XxxAsync
' method that reports back through a matching Completed event. The blocking and Begin/End members
' forward straight to the base class Channel. The XxxAsync methods pass three cached delegates to
' ClientBase.InvokeAsync, which runs Begin, then End, and then posts a callback that raises the
' event. Ten operations take no arguments and return a raw Message, leaving the payload for the
' caller to parse; Dummy sends two DTO lists and returns nothing.
Option Strict On
Option Explicit On

Imports System
Imports GSM00500Front.GSM00500StreamingServiceRef
Imports SELLAREL_LookUp
Imports GSM00500Common
Imports System.ServiceModel


Namespace GSM00500StreamingServiceRef
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members, so breakpoints belong in
    ''' calling code. ClientBase supplies channel creation, opening and InvokeAsync. Implementing
    ''' the same contract interface lets this proxy stand wherever IGSM00500StreamingService is
    ''' expected, with every member forwarding to the underlying channel.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GSM00500StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService)
        Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService
        
        ''' <summary>
        ''' Each operation owns three lazily filled fields: the Begin adapter, the End adapter and
        ''' the completion callback. They stay Nothing until the first XxxAsync call for that
        ''' operation. After that they are reused, so later calls pass the same delegate instances
        ''' to InvokeAsync instead of allocating new ones.
        ''' </summary>
        Private onBegingetListOfDepartmentsDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' Points at the adapter that turns the finished call into the Object() array that
        ''' InvokeAsync stores as Results.
        ''' </summary>
        Private onEndgetListOfDepartmentsDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Typed as SendOrPostCallback because InvokeAsync posts completion through the
        ''' synchronization context captured when the call began. When the call starts on a UI
        ''' thread, the event handler therefore runs on that UI thread.
        ''' </summary>
        Private ongetListOfDepartmentsCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetCmbCenterCodeDelegate As BeginOperationDelegate
        
        Private onEndgetCmbCenterCodeDelegate As EndOperationDelegate
        
        Private ongetCmbCenterCodeCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetCmbUserIdDelegate As BeginOperationDelegate
        
        Private onEndgetCmbUserIdDelegate As EndOperationDelegate
        
        Private ongetCmbUserIdCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetListOfUserDepartmentDelegate As BeginOperationDelegate
        
        Private onEndgetListOfUserDepartmentDelegate As EndOperationDelegate
        
        Private ongetListOfUserDepartmentCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetListOfUserDelegate As BeginOperationDelegate
        
        Private onEndgetListOfUserDelegate As EndOperationDelegate
        
        Private ongetListOfUserCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetListUserCopyDepartmentDelegate As BeginOperationDelegate
        
        Private onEndgetListUserCopyDepartmentDelegate As EndOperationDelegate
        
        Private ongetListUserCopyDepartmentCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetListOfUserMultipleDelegate As BeginOperationDelegate
        
        Private onEndgetListOfUserMultipleDelegate As EndOperationDelegate
        
        Private ongetListOfUserMultipleCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetCmbFromDeptDelegate As BeginOperationDelegate
        
        Private onEndgetCmbFromDeptDelegate As EndOperationDelegate
        
        Private ongetCmbFromDeptCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetDeptDBDelegate As BeginOperationDelegate
        
        Private onEndgetDeptDBDelegate As EndOperationDelegate
        
        Private ongetDeptDBCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Dummy's Begin adapter is the only one that reads its inValues array; the other
        ''' operations are given Nothing there.
        ''' </summary>
        Private onBeginDummyDelegate As BeginOperationDelegate
        
        Private onEndDummyDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Dummy's completion callback raises a plain AsyncCompletedEventArgs, since the operation
        ''' has no result to carry.
        ''' </summary>
        Private onDummyCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetComboPropertyListDelegate As BeginOperationDelegate
        
        Private onEndgetComboPropertyListDelegate As EndOperationDelegate
        
        Private ongetComboPropertyListCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ClientBase reads the endpoint for this contract from the application configuration. The
        ''' channel itself is created on the first use of Channel, not here.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks one named endpoint element from configuration, which is needed when the
        ''' configuration defines more than one endpoint for this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes the binding and behaviours from the named configuration endpoint but replaces its
        ''' address with the given URI string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but an EndpointAddress can also carry identity and address
        ''' headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code with no configuration lookup. The binding must still
        ''' be compatible with the service endpoint, or the first call fails.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Each Completed event is raised once per XxxAsync call after the End step, whether the
        ''' call succeeded or failed, so handlers should check Error before touching the result. If
        ''' no handler is attached, the completion is dropped.
        ''' </summary>
        Public Event getListOfDepartmentsCompleted As System.EventHandler(Of getListOfDepartmentsCompletedEventArgs)
        
        Public Event getCmbCenterCodeCompleted As System.EventHandler(Of getCmbCenterCodeCompletedEventArgs)
        
        Public Event getCmbUserIdCompleted As System.EventHandler(Of getCmbUserIdCompletedEventArgs)
        
        Public Event getListOfUserDepartmentCompleted As System.EventHandler(Of getListOfUserDepartmentCompletedEventArgs)
        
        Public Event getListOfUserCompleted As System.EventHandler(Of getListOfUserCompletedEventArgs)
        
        Public Event getListUserCopyDepartmentCompleted As System.EventHandler(Of getListUserCopyDepartmentCompletedEventArgs)
        
        Public Event getListOfUserMultipleCompleted As System.EventHandler(Of getListOfUserMultipleCompletedEventArgs)
        
        Public Event getCmbFromDeptCompleted As System.EventHandler(Of getCmbFromDeptCompletedEventArgs)
        
        Public Event getDeptDBCompleted As System.EventHandler(Of getDeptDBCompletedEventArgs)
        
        ''' <summary>
        ''' Uses the framework AsyncCompletedEventArgs rather than an operation-specific type
        ''' because Dummy returns no value.
        ''' </summary>
        Public Event DummyCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event getComboPropertyListCompleted As System.EventHandler(Of getComboPropertyListCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks until the service answers and returns the reply as an unread Message. A Message
        ''' body can be read only once, so the caller must read it a single time and close it
        ''' afterwards.
        ''' </summary>
        Public Function getListOfDepartments() As System.ServiceModel.Channels.Message Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.getListOfDepartments
            Return MyBase.Channel.getListOfDepartments
        End Function
        
        ''' <summary>
        ''' Low-level half of the Begin/End pattern; EditorBrowsable Advanced hides it from default
        ''' IntelliSense so callers reach for getListOfDepartmentsAsync instead. Anyone calling it
        ''' directly must pair every Begin with exactly one EndgetListOfDepartments on the returned
        ''' IAsyncResult.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetListOfDepartments(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.BegingetListOfDepartments
            Return MyBase.Channel.BegingetListOfDepartments(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call started by BegingetListOfDepartments. It blocks if the reply has not
        ''' arrived yet, and errors from the remote call are thrown here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetListOfDepartments(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.EndgetListOfDepartments
            Return MyBase.Channel.EndgetListOfDepartments(result)
        End Function
        
        ''' <summary>
        ''' Adapter with the BeginOperationDelegate signature that InvokeAsync expects. inValues is
        ''' Nothing for this parameterless operation and is ignored.
        ''' </summary>
        Private Function OnBegingetListOfDepartments(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetListOfDepartments(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single Message in a one-element array. InvokeAsync exposes that array as
        ''' Results and it is passed on to the event args, so the Message sits at index 0. If End
        ''' throws, InvokeAsync records the exception as Error and this array is never built.
        ''' </summary>
        Private Function OnEndgetListOfDepartments(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetListOfDepartments(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs on the context captured at call time. Reading the hidden backing field
        ''' getListOfDepartmentsCompletedEvent skips all work when no handler is attached. Otherwise
        ''' the state object from InvokeAsync is repacked into the operation's typed args.
        ''' </summary>
        Private Sub OngetListOfDepartmentsCompleted(ByVal state As Object)
            If (Not (Me.getListOfDepartmentsCompletedEvent) Is Nothing) Then
                ' An explicit CType is required because Option Strict On forbids implicit
                ' narrowing from Object.
                Dim e As System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getListOfDepartmentsCompleted(Me, New getListOfDepartmentsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Convenience overload. Handlers then receive Nothing as UserState and cannot tell
        ''' overlapping calls apart.
        ''' </summary>
        Public Overloads Sub getListOfDepartmentsAsync()
            Me.getListOfDepartmentsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Attach a handler to getListOfDepartmentsCompleted first, then call this; it returns at
        ''' once and the handler fires later. For example, two calls with userState "A" and "B"
        ''' raise the event twice, each with its own UserState. The events arrive in the order the
        ''' replies complete, not the order of the calls.
        ''' </summary>
        Public Overloads Sub getListOfDepartmentsAsync(ByVal userState As Object)
            ' The adapters and callback are bound only on the first call and kept in their fields
            ' afterwards.
            If (Me.onBegingetListOfDepartmentsDelegate Is Nothing) Then
                Me.onBegingetListOfDepartmentsDelegate = AddressOf Me.OnBegingetListOfDepartments
            End If
            If (Me.onEndgetListOfDepartmentsDelegate Is Nothing) Then
                Me.onEndgetListOfDepartmentsDelegate = AddressOf Me.OnEndgetListOfDepartments
            End If
            If (Me.ongetListOfDepartmentsCompletedDelegate Is Nothing) Then
                Me.ongetListOfDepartmentsCompletedDelegate = AddressOf Me.OngetListOfDepartmentsCompleted
            End If
            ' inValues is Nothing because the operation has no parameters. The caller's userState
            ' passes through untouched and comes back in the event args.
            MyBase.InvokeAsync(Me.onBegingetListOfDepartmentsDelegate, Nothing, Me.onEndgetListOfDepartmentsDelegate, Me.ongetListOfDepartmentsCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking fetch of the getCmbCenterCode reply as a raw Message. The content format is set
        ''' by the service, not by this proxy.
        ''' </summary>
        Public Function getCmbCenterCode() As System.ServiceModel.Channels.Message Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.getCmbCenterCode
            Return MyBase.Channel.getCmbCenterCode
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback may run on a worker thread,
        ''' unlike the Completed event, which is posted to the captured context.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetCmbCenterCode(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.BegingetCmbCenterCode
            Return MyBase.Channel.BegingetCmbCenterCode(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BegingetCmbCenterCode on this same client. It
        ''' blocks until the reply is in.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetCmbCenterCode(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.EndgetCmbCenterCode
            Return MyBase.Channel.EndgetCmbCenterCode(result)
        End Function
        
        Private Function OnBegingetCmbCenterCode(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetCmbCenterCode(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Uses the same result shape as every other Message operation here: one element, at index
        ''' 0.
        ''' </summary>
        Private Function OnEndgetCmbCenterCode(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetCmbCenterCode(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' The handler check comes before the cast, so with no subscribers the state object is
        ''' never touched.
        ''' </summary>
        Private Sub OngetCmbCenterCodeCompleted(ByVal state As Object)
            If (Not (Me.getCmbCenterCodeCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getCmbCenterCodeCompleted(Me, New getCmbCenterCodeCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getCmbCenterCodeAsync()
            Me.getCmbCenterCodeAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Same three-delegate setup as the other operations; only the Begin, End and Completed
        ''' methods bound here differ.
        ''' </summary>
        Public Overloads Sub getCmbCenterCodeAsync(ByVal userState As Object)
            If (Me.onBegingetCmbCenterCodeDelegate Is Nothing) Then
                Me.onBegingetCmbCenterCodeDelegate = AddressOf Me.OnBegingetCmbCenterCode
            End If
            If (Me.onEndgetCmbCenterCodeDelegate Is Nothing) Then
                Me.onEndgetCmbCenterCodeDelegate = AddressOf Me.OnEndgetCmbCenterCode
            End If
            If (Me.ongetCmbCenterCodeCompletedDelegate Is Nothing) Then
                Me.ongetCmbCenterCodeCompletedDelegate = AddressOf Me.OngetCmbCenterCodeCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetCmbCenterCodeDelegate, Nothing, Me.onEndgetCmbCenterCodeDelegate, Me.ongetCmbCenterCodeCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards to the channel. If Open was not called, the first use of Channel opens the
        ''' client implicitly.
        ''' </summary>
        Public Function getCmbUserId() As System.ServiceModel.Channels.Message Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.getCmbUserId
            Return MyBase.Channel.getCmbUserId
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetCmbUserId(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.BegingetCmbUserId
            Return MyBase.Channel.BegingetCmbUserId(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetCmbUserId(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.EndgetCmbUserId
            Return MyBase.Channel.EndgetCmbUserId(result)
        End Function
        
        Private Function OnBegingetCmbUserId(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetCmbUserId(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' InvokeAsync calls this once the Begin call finishes. Any exception thrown here is caught
        ''' and delivered as the event's Error rather than propagated to the caller.
        ''' </summary>
        Private Function OnEndgetCmbUserId(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetCmbUserId(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' e.UserState is the object passed to getCmbUserIdAsync, handed back unchanged so a
        ''' handler can match the reply to its request.
        ''' </summary>
        Private Sub OngetCmbUserIdCompleted(ByVal state As Object)
            If (Not (Me.getCmbUserIdCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getCmbUserIdCompleted(Me, New getCmbUserIdCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getCmbUserIdAsync()
            Me.getCmbUserIdAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' For example, getCmbUserIdAsync(42) leads to one getCmbUserIdCompleted event with
        ''' UserState 42. On success, Results holds one Message; on failure, Error holds the
        ''' exception.
        ''' </summary>
        Public Overloads Sub getCmbUserIdAsync(ByVal userState As Object)
            If (Me.onBegingetCmbUserIdDelegate Is Nothing) Then
                Me.onBegingetCmbUserIdDelegate = AddressOf Me.OnBegingetCmbUserId
            End If
            If (Me.onEndgetCmbUserIdDelegate Is Nothing) Then
                Me.onEndgetCmbUserIdDelegate = AddressOf Me.OnEndgetCmbUserId
            End If
            If (Me.ongetCmbUserIdCompletedDelegate Is Nothing) Then
                Me.ongetCmbUserIdCompletedDelegate = AddressOf Me.OngetCmbUserIdCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetCmbUserIdDelegate, Nothing, Me.onEndgetCmbUserIdDelegate, Me.ongetCmbUserIdCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call. Disposing the client while it waits aborts the channel, and the call then
        ''' ends in an exception.
        ''' </summary>
        Public Function getListOfUserDepartment() As System.ServiceModel.Channels.Message Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.getListOfUserDepartment
            Return MyBase.Channel.getListOfUserDepartment
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetListOfUserDepartment(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.BegingetListOfUserDepartment
            Return MyBase.Channel.BegingetListOfUserDepartment(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetListOfUserDepartment(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.EndgetListOfUserDepartment
            Return MyBase.Channel.EndgetListOfUserDepartment(result)
        End Function
        
        ''' <summary>
        ''' The callback and asyncState come from InvokeAsync, not from the caller of
        ''' getListOfUserDepartmentAsync.
        ''' </summary>
        Private Function OnBegingetListOfUserDepartment(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetListOfUserDepartment(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Calling EndgetListOfUserDepartment here, inside the completion path, means the caller
        ''' never touches IAsyncResult.
        ''' </summary>
        Private Function OnEndgetListOfUserDepartment(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetListOfUserDepartment(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' When a handler is attached, a new args object is built for every completion, so handlers
        ''' may keep it.
        ''' </summary>
        Private Sub OngetListOfUserDepartmentCompleted(ByVal state As Object)
            If (Not (Me.getListOfUserDepartmentCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getListOfUserDepartmentCompleted(Me, New getListOfUserDepartmentCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getListOfUserDepartmentAsync()
            Me.getListOfUserDepartmentAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Each call starts an independent request. Nothing here prevents or queues overlapping
        ''' calls on the same client.
        ''' </summary>
        Public Overloads Sub getListOfUserDepartmentAsync(ByVal userState As Object)
            If (Me.onBegingetListOfUserDepartmentDelegate Is Nothing) Then
                Me.onBegingetListOfUserDepartmentDelegate = AddressOf Me.OnBegingetListOfUserDepartment
            End If
            If (Me.onEndgetListOfUserDepartmentDelegate Is Nothing) Then
                Me.onEndgetListOfUserDepartmentDelegate = AddressOf Me.OnEndgetListOfUserDepartment
            End If
            If (Me.ongetListOfUserDepartmentCompletedDelegate Is Nothing) Then
                Me.ongetListOfUserDepartmentCompletedDelegate = AddressOf Me.OngetListOfUserDepartmentCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetListOfUserDepartmentDelegate, Nothing, Me.onEndgetListOfUserDepartmentDelegate, Me.ongetListOfUserDepartmentCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Returns the raw reply Message for getListOfUser. Any deserialization into DTOs happens
        ''' in the code that receives it.
        ''' </summary>
        Public Function getListOfUser() As System.ServiceModel.Channels.Message Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.getListOfUser
            Return MyBase.Channel.getListOfUser
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetListOfUser(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.BegingetListOfUser
            Return MyBase.Channel.BegingetListOfUser(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetListOfUser(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.EndgetListOfUser
            Return MyBase.Channel.EndgetListOfUser(result)
        End Function
        
        ''' <summary>
        ''' Ignores inValues, which InvokeAsync passes through as Nothing for this operation.
        ''' </summary>
        Private Function OnBegingetListOfUser(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetListOfUser(callback, asyncState)
        End Function
        
        Private Function OnEndgetListOfUser(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetListOfUser(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' If no handler is attached when the reply arrives, the result Message is simply not
        ''' delivered.
        ''' </summary>
        Private Sub OngetListOfUserCompleted(ByVal state As Object)
            If (Not (Me.getListOfUserCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getListOfUserCompleted(Me, New getListOfUserCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getListOfUserAsync()
            Me.getListOfUserAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The three fields are filled on first use and are never cleared, so their adapters live
        ''' as long as the client.
        ''' </summary>
        Public Overloads Sub getListOfUserAsync(ByVal userState As Object)
            If (Me.onBegingetListOfUserDelegate Is Nothing) Then
                Me.onBegingetListOfUserDelegate = AddressOf Me.OnBegingetListOfUser
            End If
            If (Me.onEndgetListOfUserDelegate Is Nothing) Then
                Me.onEndgetListOfUserDelegate = AddressOf Me.OnEndgetListOfUser
            End If
            If (Me.ongetListOfUserCompletedDelegate Is Nothing) Then
                Me.ongetListOfUserCompletedDelegate = AddressOf Me.OngetListOfUserCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetListOfUserDelegate, Nothing, Me.onEndgetListOfUserDelegate, Me.ongetListOfUserCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for getListUserCopyDepartment. Like its siblings it sends no arguments, so
        ''' any selection must be carried by the service context or binding.
        ''' </summary>
        Public Function getListUserCopyDepartment() As System.ServiceModel.Channels.Message Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.getListUserCopyDepartment
            Return MyBase.Channel.getListUserCopyDepartment
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetListUserCopyDepartment(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.BegingetListUserCopyDepartment
            Return MyBase.Channel.BegingetListUserCopyDepartment(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetListUserCopyDepartment(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.EndgetListUserCopyDepartment
            Return MyBase.Channel.EndgetListUserCopyDepartment(result)
        End Function
        
        Private Function OnBegingetListUserCopyDepartment(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetListUserCopyDepartment(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Converts the typed End result to the untyped array format that InvokeAsync works with.
        ''' </summary>
        Private Function OnEndgetListUserCopyDepartment(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetListUserCopyDepartment(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Builds the getListUserCopyDepartment-specific args, whose constructor receives Results,
        ''' Error, Cancelled and UserState in that order.
        ''' </summary>
        Private Sub OngetListUserCopyDepartmentCompleted(ByVal state As Object)
            If (Not (Me.getListUserCopyDepartmentCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getListUserCopyDepartmentCompleted(Me, New getListUserCopyDepartmentCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getListUserCopyDepartmentAsync()
            Me.getListUserCopyDepartmentAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState may be any object, including Nothing; it is not sent to the service.
        ''' </summary>
        Public Overloads Sub getListUserCopyDepartmentAsync(ByVal userState As Object)
            If (Me.onBegingetListUserCopyDepartmentDelegate Is Nothing) Then
                Me.onBegingetListUserCopyDepartmentDelegate = AddressOf Me.OnBegingetListUserCopyDepartment
            End If
            If (Me.onEndgetListUserCopyDepartmentDelegate Is Nothing) Then
                Me.onEndgetListUserCopyDepartmentDelegate = AddressOf Me.OnEndgetListUserCopyDepartment
            End If
            If (Me.ongetListUserCopyDepartmentCompletedDelegate Is Nothing) Then
                Me.ongetListUserCopyDepartmentCompletedDelegate = AddressOf Me.OngetListUserCopyDepartmentCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetListUserCopyDepartmentDelegate, Nothing, Me.onEndgetListUserCopyDepartmentDelegate, Me.ongetListUserCopyDepartmentCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards to the channel and returns the unread reply Message.
        ''' </summary>
        Public Function getListOfUserMultiple() As System.ServiceModel.Channels.Message Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.getListOfUserMultiple
            Return MyBase.Channel.getListOfUserMultiple
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetListOfUserMultiple(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.BegingetListOfUserMultiple
            Return MyBase.Channel.BegingetListOfUserMultiple(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetListOfUserMultiple(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.EndgetListOfUserMultiple
            Return MyBase.Channel.EndgetListOfUserMultiple(result)
        End Function
        
        Private Function OnBegingetListOfUserMultiple(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetListOfUserMultiple(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Same one-element wrapping as the other Message operations, so Results(0) is the Message.
        ''' </summary>
        Private Function OnEndgetListOfUserMultiple(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetListOfUserMultiple(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Executes through the SendOrPostCallback field, not directly from the network thread.
        ''' </summary>
        Private Sub OngetListOfUserMultipleCompleted(ByVal state As Object)
            If (Not (Me.getListOfUserMultipleCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getListOfUserMultipleCompleted(Me, New getListOfUserMultipleCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getListOfUserMultipleAsync()
            Me.getListOfUserMultipleAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns immediately; completion is reported only through getListOfUserMultipleCompleted.
        ''' </summary>
        Public Overloads Sub getListOfUserMultipleAsync(ByVal userState As Object)
            If (Me.onBegingetListOfUserMultipleDelegate Is Nothing) Then
                Me.onBegingetListOfUserMultipleDelegate = AddressOf Me.OnBegingetListOfUserMultiple
            End If
            If (Me.onEndgetListOfUserMultipleDelegate Is Nothing) Then
                Me.onEndgetListOfUserMultipleDelegate = AddressOf Me.OnEndgetListOfUserMultiple
            End If
            If (Me.ongetListOfUserMultipleCompletedDelegate Is Nothing) Then
                Me.ongetListOfUserMultipleCompletedDelegate = AddressOf Me.OngetListOfUserMultipleCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetListOfUserMultipleDelegate, Nothing, Me.onEndgetListOfUserMultipleDelegate, Me.ongetListOfUserMultipleCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for getCmbFromDept returning an unread Message.
        ''' </summary>
        Public Function getCmbFromDept() As System.ServiceModel.Channels.Message Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.getCmbFromDept
            Return MyBase.Channel.getCmbFromDept
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetCmbFromDept(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.BegingetCmbFromDept
            Return MyBase.Channel.BegingetCmbFromDept(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetCmbFromDept(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.EndgetCmbFromDept
            Return MyBase.Channel.EndgetCmbFromDept(result)
        End Function
        
        ''' <summary>
        ''' The callback argument belongs to InvokeAsync, which uses it to run OnEndgetCmbFromDept
        ''' when the reply is in.
        ''' </summary>
        Private Function OnBegingetCmbFromDept(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetCmbFromDept(callback, asyncState)
        End Function
        
        Private Function OnEndgetCmbFromDept(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetCmbFromDept(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises the typed event with the sender set to this client instance.
        ''' </summary>
        Private Sub OngetCmbFromDeptCompleted(ByVal state As Object)
            If (Not (Me.getCmbFromDeptCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getCmbFromDeptCompleted(Me, New getCmbFromDeptCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getCmbFromDeptAsync()
            Me.getCmbFromDeptAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Binds the getCmbFromDept adapters on first use, then starts the call with no input
        ''' values.
        ''' </summary>
        Public Overloads Sub getCmbFromDeptAsync(ByVal userState As Object)
            If (Me.onBegingetCmbFromDeptDelegate Is Nothing) Then
                Me.onBegingetCmbFromDeptDelegate = AddressOf Me.OnBegingetCmbFromDept
            End If
            If (Me.onEndgetCmbFromDeptDelegate Is Nothing) Then
                Me.onEndgetCmbFromDeptDelegate = AddressOf Me.OnEndgetCmbFromDept
            End If
            If (Me.ongetCmbFromDeptCompletedDelegate Is Nothing) Then
                Me.ongetCmbFromDeptCompletedDelegate = AddressOf Me.OngetCmbFromDeptCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetCmbFromDeptDelegate, Nothing, Me.onEndgetCmbFromDeptDelegate, Me.ongetCmbFromDeptCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for getDeptDB. Any fault from the service is thrown here to the caller.
        ''' </summary>
        Public Function getDeptDB() As System.ServiceModel.Channels.Message Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.getDeptDB
            Return MyBase.Channel.getDeptDB
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetDeptDB(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.BegingetDeptDB
            Return MyBase.Channel.BegingetDeptDB(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetDeptDB(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.EndgetDeptDB
            Return MyBase.Channel.EndgetDeptDB(result)
        End Function
        
        ''' <summary>
        ''' Parameterless adapter, like all the others except OnBeginDummy.
        ''' </summary>
        Private Function OnBegingetDeptDB(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetDeptDB(callback, asyncState)
        End Function
        
        Private Function OnEndgetDeptDB(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetDeptDB(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Repacks InvokeAsync's result into getDeptDBCompletedEventArgs only when someone is
        ''' listening.
        ''' </summary>
        Private Sub OngetDeptDBCompleted(ByVal state As Object)
            If (Not (Me.getDeptDBCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getDeptDBCompleted(Me, New getDeptDBCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getDeptDBAsync()
            Me.getDeptDBAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' No Message is returned here; the reply arrives later in the event args.
        ''' </summary>
        Public Overloads Sub getDeptDBAsync(ByVal userState As Object)
            If (Me.onBegingetDeptDBDelegate Is Nothing) Then
                Me.onBegingetDeptDBDelegate = AddressOf Me.OnBegingetDeptDB
            End If
            If (Me.onEndgetDeptDBDelegate Is Nothing) Then
                Me.onEndgetDeptDBDelegate = AddressOf Me.OnEndgetDeptDB
            End If
            If (Me.ongetDeptDBCompletedDelegate Is Nothing) Then
                Me.ongetDeptDBCompletedDelegate = AddressOf Me.OngetDeptDBCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetDeptDBDelegate, Nothing, Me.onEndgetDeptDBDelegate, Me.ongetDeptDBCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Sends two DTO lists to the service and waits for it to finish. No value comes back, so
        ''' only an exception signals failure. The lists are serialized during the call, so changes
        ''' made to them after it returns do not reach the service.
        ''' </summary>
        Public Sub Dummy(ByVal poPar1 As System.Collections.Generic.List(Of GSM00500TreeDTO), ByVal poPar2 As System.Collections.Generic.List(Of GSM00511DTO)) Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.Dummy
            MyBase.Channel.Dummy(poPar1, poPar2)
        End Sub
        
        ''' <summary>
        ''' This Begin overload takes the two lists ahead of the usual callback and state arguments.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDummy(ByVal poPar1 As System.Collections.Generic.List(Of GSM00500TreeDTO), ByVal poPar2 As System.Collections.Generic.List(Of GSM00511DTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.BeginDummy
            Return MyBase.Channel.BeginDummy(poPar1, poPar2, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' A Sub because there is no result. Completing the call only rethrows any error that
        ''' occurred.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndDummy(ByVal result As System.IAsyncResult) Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.EndDummy
            MyBase.Channel.EndDummy(result)
        End Sub
        
        ''' <summary>
        ''' inValues is the array built in DummyAsync, so index 0 must be poPar1 and index 1 poPar2.
        ''' Because the two list types differ, swapping them there would make these casts throw
        ''' InvalidCastException; a Nothing entry casts without error.
        ''' </summary>
        Private Function OnBeginDummy(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poPar1 As System.Collections.Generic.List(Of GSM00500TreeDTO) = CType(inValues(0),System.Collections.Generic.List(Of GSM00500TreeDTO))
            Dim poPar2 As System.Collections.Generic.List(Of GSM00511DTO) = CType(inValues(1),System.Collections.Generic.List(Of GSM00511DTO))
            Return Me.BeginDummy(poPar1, poPar2, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing because there is no result. OnDummyCompleted never reads Results for
        ''' this operation.
        ''' </summary>
        Private Function OnEndDummy(ByVal result As System.IAsyncResult) As Object()
            Me.EndDummy(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Forwards only Error, Cancelled and UserState, which is all AsyncCompletedEventArgs
        ''' carries.
        ''' </summary>
        Private Sub OnDummyCompleted(ByVal state As Object)
            If (Not (Me.DummyCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent DummyCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState, so DummyCompleted handlers get no way to match replies to
        ''' calls.
        ''' </summary>
        Public Overloads Sub DummyAsync(ByVal poPar1 As System.Collections.Generic.List(Of GSM00500TreeDTO), ByVal poPar2 As System.Collections.Generic.List(Of GSM00511DTO))
            Me.DummyAsync(poPar1, poPar2, Nothing)
        End Sub
        
        Public Overloads Sub DummyAsync(ByVal poPar1 As System.Collections.Generic.List(Of GSM00500TreeDTO), ByVal poPar2 As System.Collections.Generic.List(Of GSM00511DTO), ByVal userState As Object)
            If (Me.onBeginDummyDelegate Is Nothing) Then
                Me.onBeginDummyDelegate = AddressOf Me.OnBeginDummy
            End If
            If (Me.onEndDummyDelegate Is Nothing) Then
                Me.onEndDummyDelegate = AddressOf Me.OnEndDummy
            End If
            If (Me.onDummyCompletedDelegate Is Nothing) Then
                Me.onDummyCompletedDelegate = AddressOf Me.OnDummyCompleted
            End If
            ' The lists are packed into inValues in this order and unpacked by index in
            ' OnBeginDummy, so the two places must stay in step.
            MyBase.InvokeAsync(Me.onBeginDummyDelegate, New Object() {poPar1, poPar2}, Me.onEndDummyDelegate, Me.onDummyCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for getComboPropertyList returning the reply as an unread Message.
        ''' </summary>
        Public Function getComboPropertyList() As System.ServiceModel.Channels.Message Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.getComboPropertyList
            Return MyBase.Channel.getComboPropertyList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetComboPropertyList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.BegingetComboPropertyList
            Return MyBase.Channel.BegingetComboPropertyList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetComboPropertyList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService.EndgetComboPropertyList
            Return MyBase.Channel.EndgetComboPropertyList(result)
        End Function
        
        ''' <summary>
        ''' Like the other parameterless adapters, it forwards only the callback and state to the
        ''' public Begin method.
        ''' </summary>
        Private Function OnBegingetComboPropertyList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetComboPropertyList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Puts the Message at index 0 of Results for the event args.
        ''' </summary>
        Private Function OnEndgetComboPropertyList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetComboPropertyList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Skips all work when getComboPropertyListCompleted has no subscribers.
        ''' </summary>
        Private Sub OngetComboPropertyListCompleted(ByVal state As Object)
            If (Not (Me.getComboPropertyListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getComboPropertyListCompleted(Me, New getComboPropertyListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getComboPropertyListAsync()
            Me.getComboPropertyListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate setup as every other operation. The final InvokeAsync passes no input
        ''' values and forwards the caller's userState to the completion event.
        ''' </summary>
        Public Overloads Sub getComboPropertyListAsync(ByVal userState As Object)
            If (Me.onBegingetComboPropertyListDelegate Is Nothing) Then
                Me.onBegingetComboPropertyListDelegate = AddressOf Me.OnBegingetComboPropertyList
            End If
            If (Me.onEndgetComboPropertyListDelegate Is Nothing) Then
                Me.onEndgetComboPropertyListDelegate = AddressOf Me.OnEndgetComboPropertyList
            End If
            If (Me.ongetComboPropertyListCompletedDelegate Is Nothing) Then
                Me.ongetComboPropertyListCompletedDelegate = AddressOf Me.OngetComboPropertyListCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetComboPropertyListDelegate, Nothing, Me.onEndgetComboPropertyListDelegate, Me.ongetComboPropertyListCompletedDelegate, userState)
        End Sub
        
    End Class
End Namespace
