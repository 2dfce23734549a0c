' Client side of a streaming service with four operations: property and transaction-type lookups,
' an inquiry run and a tenant list. Each takes no arguments and returns a raw WCF Message. The
' interface pairs each blocking operation with a Begin/End form that shares its Action, and the
' client class, built on ClientBase, forwards every call to its channel. For the event-based
' style, each XxxAsync method caches three delegates and hands them to InvokeAsync. InvokeAsync
' calls the OnBegin and OnEnd methods and then OnXxxCompleted, which raises the matching Completed
' event carrying the result, error and user state.
Option Strict On
Option Explicit On


Namespace BPI00200StreamingServiceRef
    
    ''' <summary>
    ''' A client endpoint in configuration must name this exact contract string, or ClientBase
    ''' cannot find an endpoint for it.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPI00200StreamingServiceRef.IBPI00200StreamingService"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Interface IBPI00200StreamingService
        
        ''' <summary>
        ''' Action and ReplyAction are bare operation names, not namespaced URIs, so the service
        ''' must dispatch on these exact strings. Because the result is a Message and not a typed
        ''' value, the caller deserialises the body. A Message body can be read only once, so buffer
        ''' a copy first if it must be read twice.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetCmbProperty", ReplyAction:="GetCmbProperty"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPI00200StreamingService/GetCmbPropertyR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetCmbProperty() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' AsyncPattern with the same Action makes this the asynchronous form of GetCmbProperty,
        ''' not a second operation. Each Begin must be matched by one End call with its
        ''' IAsyncResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetCmbProperty", ReplyAction:="GetCmbProperty")>  _
        Function BeginGetCmbProperty(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' End waits for the reply if it has not arrived yet, and rethrows any failure of the call,
        ''' including a fault.
        ''' </summary>
        Function EndGetCmbProperty(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' The FaultContract lets a service-side R_ServiceExceptions arrive as a typed fault
        ''' instead of a generic one; the same holds for the other blocking operations.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPI00200StreamingService/GenerateInquiryR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="GenerateInquiry", ReplyAction:="GenerateInquiry")>  _
        Function GenerateInquiry() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Pairs with GenerateInquiry under the same Action; the callback runs when the reply or a
        ''' failure arrives.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GenerateInquiry", ReplyAction:="GenerateInquiry")>  _
        Function BeginGenerateInquiry(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' The Message returned here is the whole reply, and the caller must read its body.
        ''' </summary>
        Function EndGenerateInquiry(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Same shape as the other lookups: no request arguments, and a Message reply whose body
        ''' the caller interprets.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPI00200StreamingService/GetCmbTransactionTypeR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="GetCmbTransactionType", ReplyAction:="GetCmbTransactionType")>  _
        Function GetCmbTransactionType() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Must be finished by EndGetCmbTransactionType with this IAsyncResult, even when the
        ''' result is not needed.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetCmbTransactionType", ReplyAction:="GetCmbTransactionType")>  _
        Function BeginGetCmbTransactionType(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Rethrows a fault or communication error that happened during the asynchronous call.
        ''' </summary>
        Function EndGetCmbTransactionType(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' The lower-case name is also the Action string, which is matched exactly. Renaming it to
        ''' follow the other operations' casing would change the Action and stop requests from
        ''' matching the service.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPI00200StreamingService/getTenantListR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="getTenantList", ReplyAction:="getTenantList")>  _
        Function getTenantList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Begin and End keep the lower-case operation name after their prefixes, so they line up
        ''' with the Action pair.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getTenantList", ReplyAction:="getTenantList")>  _
        Function BegingetTenantList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Completes BegingetTenantList and returns the tenant list reply as an unread Message.
        ''' </summary>
        Function EndgetTenantList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
    End Interface
    
    ''' <summary>
    ''' ClientBase owns one channel per instance; the channel opens on first use and should be
    ''' closed, or aborted after a failure, when done. DebuggerStepThrough makes the debugger step
    ''' over these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class BPI00200StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of BPI00200Front.BPI00200StreamingServiceRef.IBPI00200StreamingService)
        Implements BPI00200Front.BPI00200StreamingServiceRef.IBPI00200StreamingService
        
        ''' <summary>
        ''' The twelve delegate fields, three per operation, are filled on the first XxxAsync call
        ''' for that operation and reused afterwards. Begin starts the call, End turns the reply
        ''' into a result array, and the completion callback raises the event.
        ''' </summary>
        Private onBeginGetCmbPropertyDelegate As BeginOperationDelegate
        
        Private onEndGetCmbPropertyDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' A SendOrPostCallback because InvokeAsync posts completion through the synchronization
        ''' context captured when the call started. In a UI application, Completed handlers
        ''' therefore run on the thread that made the call.
        ''' </summary>
        Private onGetCmbPropertyCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGenerateInquiryDelegate As BeginOperationDelegate
        
        Private onEndGenerateInquiryDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Created once, like its Begin and End partners, and shared by every GenerateInquiryAsync
        ''' call on this instance.
        ''' </summary>
        Private onGenerateInquiryCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetCmbTransactionTypeDelegate As BeginOperationDelegate
        
        Private onEndGetCmbTransactionTypeDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Remains Nothing until GetCmbTransactionTypeAsync first runs.
        ''' </summary>
        Private onGetCmbTransactionTypeCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetTenantListDelegate As BeginOperationDelegate
        
        Private onEndgetTenantListDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' The last of the cached delegates; it is set on the first getTenantListAsync call.
        ''' </summary>
        Private ongetTenantListCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the single endpoint configured for this contract; ClientBase throws if there is
        ''' none or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks a configured endpoint by its name, for when several exist for this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes binding and behaviours from the named endpoint but sends to the given address
        ''' instead.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but the address may carry identity or headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client without configuration, from a binding and an address given in code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' The four Completed events are raised only by the XxxAsync path, never by the blocking or
        ''' Begin/End calls.
        ''' </summary>
        Public Event GetCmbPropertyCompleted As System.EventHandler(Of GetCmbPropertyCompletedEventArgs)
        
        Public Event GenerateInquiryCompleted As System.EventHandler(Of GenerateInquiryCompletedEventArgs)
        
        Public Event GetCmbTransactionTypeCompleted As System.EventHandler(Of GetCmbTransactionTypeCompletedEventArgs)
        
        Public Event getTenantListCompleted As System.EventHandler(Of getTenantListCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks until the reply arrives. The first call on a fresh client also opens the channel.
        ''' </summary>
        Public Function GetCmbProperty() As System.ServiceModel.Channels.Message Implements BPI00200Front.BPI00200StreamingServiceRef.IBPI00200StreamingService.GetCmbProperty
            Return MyBase.Channel.GetCmbProperty
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCmbProperty(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPI00200Front.BPI00200StreamingServiceRef.IBPI00200StreamingService.BeginGetCmbProperty
            ' The caller owns the IAsyncResult and must pass it to EndGetCmbProperty.
            Return MyBase.Channel.BeginGetCmbProperty(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCmbProperty(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPI00200Front.BPI00200StreamingServiceRef.IBPI00200StreamingService.EndGetCmbProperty
            Return MyBase.Channel.EndGetCmbProperty(result)
        End Function
        
        ''' <summary>
        ''' inValues is ignored because the operation takes no arguments; GetCmbPropertyAsync passes
        ''' Nothing for it.
        ''' </summary>
        Private Function OnBeginGetCmbProperty(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetCmbProperty(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single Message in a one-element array. InvokeAsync keeps this array as Results
        ''' in its completion arguments, which are passed on to the event arguments below.
        ''' </summary>
        Private Function OnEndGetCmbProperty(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetCmbProperty(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' When End throws, InvokeAsync catches the exception and reports it here as e.Error, so
        ''' handlers should check Error before using the result.
        ''' </summary>
        Private Sub OnGetCmbPropertyCompleted(ByVal state As Object)
            ' With no handler attached, the completed call is dropped and its Message is never
            ' read.
            If (Not (Me.GetCmbPropertyCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPI00200Front.BPI00200StreamingServiceRef.IBPI00200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPI00200Front.BPI00200StreamingServiceRef.IBPI00200StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCmbPropertyCompleted(Me, New GetCmbPropertyCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the call with no user state.
        ''' </summary>
        Public Sub GetCmbPropertyAsync()
            Me.GetCmbPropertyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState travels unchanged to the Completed event, letting a handler tell apart several
        ''' calls started on the same client.
        ''' </summary>
        Public Sub GetCmbPropertyAsync(ByVal userState As Object)
            If (Me.onBeginGetCmbPropertyDelegate Is Nothing) Then
                Me.onBeginGetCmbPropertyDelegate = AddressOf Me.OnBeginGetCmbProperty
            End If
            If (Me.onEndGetCmbPropertyDelegate Is Nothing) Then
                Me.onEndGetCmbPropertyDelegate = AddressOf Me.OnEndGetCmbProperty
            End If
            If (Me.onGetCmbPropertyCompletedDelegate Is Nothing) Then
                Me.onGetCmbPropertyCompletedDelegate = AddressOf Me.OnGetCmbPropertyCompleted
            End If
            ' Nothing is passed for inValues because there is nothing to send, and InvokeAsync
            ' returns at once without waiting for the reply.
            MyBase.InvokeAsync(Me.onBeginGetCmbPropertyDelegate, Nothing, Me.onEndGetCmbPropertyDelegate, Me.onGetCmbPropertyCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking form of the inquiry; it returns the reply Message and raises no event.
        ''' </summary>
        Public Function GenerateInquiry() As System.ServiceModel.Channels.Message Implements BPI00200Front.BPI00200StreamingServiceRef.IBPI00200StreamingService.GenerateInquiry
            Return MyBase.Channel.GenerateInquiry
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGenerateInquiry(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPI00200Front.BPI00200StreamingServiceRef.IBPI00200StreamingService.BeginGenerateInquiry
            Return MyBase.Channel.BeginGenerateInquiry(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGenerateInquiry(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPI00200Front.BPI00200StreamingServiceRef.IBPI00200StreamingService.EndGenerateInquiry
            Return MyBase.Channel.EndGenerateInquiry(result)
        End Function
        
        Private Function OnBeginGenerateInquiry(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' As with the property lookup, the empty inValues array is not used.
            Return Me.BeginGenerateInquiry(callback, asyncState)
        End Function
        
        Private Function OnEndGenerateInquiry(ByVal result As System.IAsyncResult) As Object()
            ' The result array always holds exactly one element, the reply Message.
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGenerateInquiry(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGenerateInquiryCompleted(ByVal state As Object)
            ' The event is raised only if a handler is attached. Error, Cancelled and UserState
            ' are copied from InvokeAsync's arguments together with the results.
            If (Not (Me.GenerateInquiryCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPI00200Front.BPI00200StreamingServiceRef.IBPI00200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPI00200Front.BPI00200StreamingServiceRef.IBPI00200StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GenerateInquiryCompleted(Me, New GenerateInquiryCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub GenerateInquiryAsync()
            Me.GenerateInquiryAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Calls started before a handler is attached to GenerateInquiryCompleted lose their
        ''' result, because the check runs only at completion.
        ''' </summary>
        Public Sub GenerateInquiryAsync(ByVal userState As Object)
            If (Me.onBeginGenerateInquiryDelegate Is Nothing) Then
                Me.onBeginGenerateInquiryDelegate = AddressOf Me.OnBeginGenerateInquiry
            End If
            If (Me.onEndGenerateInquiryDelegate Is Nothing) Then
                Me.onEndGenerateInquiryDelegate = AddressOf Me.OnEndGenerateInquiry
            End If
            If (Me.onGenerateInquiryCompletedDelegate Is Nothing) Then
                Me.onGenerateInquiryCompletedDelegate = AddressOf Me.OnGenerateInquiryCompleted
            End If
            ' Returns at once, and the inquiry result comes back only through
            ' GenerateInquiryCompleted.
            MyBase.InvokeAsync(Me.onBeginGenerateInquiryDelegate, Nothing, Me.onEndGenerateInquiryDelegate, Me.onGenerateInquiryCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards directly to the channel, so faults surface here as exceptions.
        ''' </summary>
        Public Function GetCmbTransactionType() As System.ServiceModel.Channels.Message Implements BPI00200Front.BPI00200StreamingServiceRef.IBPI00200StreamingService.GetCmbTransactionType
            Return MyBase.Channel.GetCmbTransactionType
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCmbTransactionType(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPI00200Front.BPI00200StreamingServiceRef.IBPI00200StreamingService.BeginGetCmbTransactionType
            Return MyBase.Channel.BeginGetCmbTransactionType(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCmbTransactionType(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPI00200Front.BPI00200StreamingServiceRef.IBPI00200StreamingService.EndGetCmbTransactionType
            Return MyBase.Channel.EndGetCmbTransactionType(result)
        End Function
        
        Private Function OnBeginGetCmbTransactionType(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback and asyncState supplied by InvokeAsync are handed on unchanged.
            Return Me.BeginGetCmbTransactionType(callback, asyncState)
        End Function
        
        Private Function OnEndGetCmbTransactionType(ByVal result As System.IAsyncResult) As Object()
            ' Any fault from the transaction-type call is thrown here and then captured by
            ' InvokeAsync.
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetCmbTransactionType(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetCmbTransactionTypeCompleted(ByVal state As Object)
            If (Not (Me.GetCmbTransactionTypeCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPI00200Front.BPI00200StreamingServiceRef.IBPI00200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPI00200Front.BPI00200StreamingServiceRef.IBPI00200StreamingService).InvokeAsyncCompletedEventArgs)
                ' The event arguments take the same four values as for the other operations.
                RaiseEvent GetCmbTransactionTypeCompleted(Me, New GetCmbTransactionTypeCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub GetCmbTransactionTypeAsync()
            Me.GetCmbTransactionTypeAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The cached delegates are reused on later calls, and only the userState differs per call.
        ''' </summary>
        Public Sub GetCmbTransactionTypeAsync(ByVal userState As Object)
            If (Me.onBeginGetCmbTransactionTypeDelegate Is Nothing) Then
                Me.onBeginGetCmbTransactionTypeDelegate = AddressOf Me.OnBeginGetCmbTransactionType
            End If
            If (Me.onEndGetCmbTransactionTypeDelegate Is Nothing) Then
                Me.onEndGetCmbTransactionTypeDelegate = AddressOf Me.OnEndGetCmbTransactionType
            End If
            If (Me.onGetCmbTransactionTypeCompletedDelegate Is Nothing) Then
                Me.onGetCmbTransactionTypeCompletedDelegate = AddressOf Me.OnGetCmbTransactionTypeCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetCmbTransactionTypeDelegate, Nothing, Me.onEndGetCmbTransactionTypeDelegate, Me.onGetCmbTransactionTypeCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocks for the tenant list reply and returns it as an unread Message.
        ''' </summary>
        Public Function getTenantList() As System.ServiceModel.Channels.Message Implements BPI00200Front.BPI00200StreamingServiceRef.IBPI00200StreamingService.getTenantList
            Return MyBase.Channel.getTenantList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetTenantList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPI00200Front.BPI00200StreamingServiceRef.IBPI00200StreamingService.BegingetTenantList
            Return MyBase.Channel.BegingetTenantList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetTenantList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPI00200Front.BPI00200StreamingServiceRef.IBPI00200StreamingService.EndgetTenantList
            Return MyBase.Channel.EndgetTenantList(result)
        End Function
        
        Private Function OnBegingetTenantList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Receives no inValues because getTenantListAsync passes Nothing.
            Return Me.BegingetTenantList(callback, asyncState)
        End Function
        
        Private Function OnEndgetTenantList(ByVal result As System.IAsyncResult) As Object()
            ' Wraps the tenant list Message so that it reaches the event arguments as the only
            ' result.
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetTenantList(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetTenantListCompleted(ByVal state As Object)
            ' Checks the hidden getTenantListCompletedEvent field that Visual Basic creates for
            ' the event, since RaiseEvent needs no handler but building the arguments would be
            ' wasted.
            If (Not (Me.getTenantListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPI00200Front.BPI00200StreamingServiceRef.IBPI00200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPI00200Front.BPI00200StreamingServiceRef.IBPI00200StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getTenantListCompleted(Me, New getTenantListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub getTenantListAsync()
            Me.getTenantListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Calling this repeatedly starts separate overlapping requests; they complete
        ''' independently, each with its own userState.
        ''' </summary>
        Public Sub getTenantListAsync(ByVal userState As Object)
            If (Me.onBegingetTenantListDelegate Is Nothing) Then
                Me.onBegingetTenantListDelegate = AddressOf Me.OnBegingetTenantList
            End If
            If (Me.onEndgetTenantListDelegate Is Nothing) Then
                Me.onEndgetTenantListDelegate = AddressOf Me.OnEndgetTenantList
            End If
            If (Me.ongetTenantListCompletedDelegate Is Nothing) Then
                Me.ongetTenantListCompletedDelegate = AddressOf Me.OngetTenantListCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetTenantListDelegate, Nothing, Me.onEndgetTenantListDelegate, Me.ongetTenantListCompletedDelegate, userState)
        End Sub
    End Class
    
End Namespace
