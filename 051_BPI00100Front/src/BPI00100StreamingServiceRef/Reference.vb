' Provides the client side of a service with three parameterless operations, each returning a raw
' WCF Message. The interface declares each operation in a synchronous form and a Begin/End form.
' BPI00100StreamingServiceClient forwards those forms to the channel supplied by ClientBase and
' adds an event-based form on top. In that form, each XxxAsync call hands private begin/end
' adapters to InvokeAsync. The end adapter wraps the Message in a one-element array, and the
' completion callback builds a CompletedEventArgs whose Result reads that element back. The body
' of a Message is left unparsed, so the receiver decides how to read it and can read it only once.
Namespace BPI00100StreamingServiceRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPI00100StreamingServiceRef.IBPI00100StreamingService")>  _
    Public Interface IBPI00100StreamingService
        
        ''' <summary>
        ''' Action and ReplyAction are the same bare name, not a namespaced URI, so the service must
        ''' dispatch on exactly this string. Changing it on one side alone breaks the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetCmbEFormType", ReplyAction:="GetCmbEFormType"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPI00100StreamingService/GetCmbEFormTypeR_ServiceExceptionsFault",  _
            Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetCmbEFormType() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Shares the Action of GetCmbEFormType, so with AsyncPattern:=True this pair is the same
        ''' operation. The End method below is matched to it by name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetCmbEFormType", ReplyAction:="GetCmbEFormType")>  _
        Function BeginGetCmbEFormType(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' A Message can be read only once, so code that hands this result on must not consume it
        ''' first.
        ''' </summary>
        Function EndGetCmbEFormType(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(Action:="GetCmbProperty", ReplyAction:="GetCmbProperty"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPI00100StreamingService/GetCmbPropertyR_ServiceExceptionsFault",  _
            Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetCmbProperty() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetCmbProperty", ReplyAction:="GetCmbProperty")>  _
        Function BeginGetCmbProperty(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetCmbProperty(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(Action:="GenerateInquiry", ReplyAction:="GenerateInquiry"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPI00100StreamingService/GenerateInquiryR_ServiceExceptionsFault",  _
            Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GenerateInquiry() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GenerateInquiry", ReplyAction:="GenerateInquiry")>  _
        Function BeginGenerateInquiry(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGenerateInquiry(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
    End Interface
    
    ''' <summary>
    ''' Carries the outcome of GetCmbPropertyAsync to GetCmbPropertyCompleted handlers. Error,
    ''' cancellation and user state are stored by the AsyncCompletedEventArgs base.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetCmbPropertyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is the one produced by OnEndGetCmbProperty and passed through InvokeAsync.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws before the array is touched if the call failed or was cancelled. Error is
                ' rethrown wrapped in a TargetInvocationException, and cancellation raises
                ' InvalidOperationException, so handlers should check Error and Cancelled before
                ' reading Result.
                Me.RaiseExceptionIfNecessary
                ' Index 0 matches the one-element array built by the end adapter.
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as GetCmbPropertyCompletedEventArgs, but for GenerateInquiryCompleted; its array
    ''' comes from OnEndGenerateInquiry.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GenerateInquiryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' As for GetCmbProperty, a failed or cancelled call throws here instead of
                ' returning a Message.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Each operation is reachable three ways: synchronous, Begin/End, and XxxAsync with a
    ''' Completed event. The first two go straight to MyBase.Channel. The third runs through
    ''' InvokeAsync, which raises the event on the synchronization context captured when XxxAsync
    ''' was called, such as a form's UI thread.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class BPI00100StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of BPI00100Front.BPI00100StreamingServiceRef.IBPI00100StreamingService)
        Implements BPI00100Front.BPI00100StreamingServiceRef.IBPI00100StreamingService
        
        ''' <summary>
        ''' The three delegates for each operation start as Nothing, are created on the first
        ''' XxxAsync call and are reused by later calls on the same client.
        ''' </summary>
        Private onBeginGetCmbEFormTypeDelegate As BeginOperationDelegate
        
        Private onEndGetCmbEFormTypeDelegate As EndOperationDelegate
        
        Private onGetCmbEFormTypeCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetCmbPropertyDelegate As BeginOperationDelegate
        
        Private onEndGetCmbPropertyDelegate As EndOperationDelegate
        
        Private onGetCmbPropertyCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGenerateInquiryDelegate As BeginOperationDelegate
        
        Private onEndGenerateInquiryDelegate As EndOperationDelegate
        
        Private onGenerateInquiryCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' With no arguments, ClientBase reads the endpoint for the contract's ConfigurationName
        ''' from configuration, which requires exactly one such endpoint to be configured.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' endpointConfigurationName selects a named endpoint element. The overloads that also take
        ''' remoteAddress keep that element's binding but replace its address.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code, from a binding and an address, with no configuration
        ''' lookup.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Each event fires once per completed XxxAsync call, whether the call succeeded, failed or
        ''' was cancelled; the event args tell which.
        ''' </summary>
        Public Event GetCmbEFormTypeCompleted As System.EventHandler(Of GetCmbEFormTypeCompletedEventArgs)
        
        Public Event GetCmbPropertyCompleted As System.EventHandler(Of GetCmbPropertyCompletedEventArgs)
        
        Public Event GenerateInquiryCompleted As System.EventHandler(Of GenerateInquiryCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks until the reply Message arrives, and rethrows any error raised by the channel
        ''' call.
        ''' </summary>
        Public Function GetCmbEFormType() As System.ServiceModel.Channels.Message Implements IBPI00100StreamingService.GetCmbEFormType
            Return MyBase.Channel.GetCmbEFormType
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCmbEFormType(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPI00100StreamingService.BeginGetCmbEFormType
            Return MyBase.Channel.BeginGetCmbEFormType(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCmbEFormType(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements IBPI00100StreamingService.EndGetCmbEFormType
            Return MyBase.Channel.EndGetCmbEFormType(result)
        End Function
        
        ''' <summary>
        ''' Adapter with the signature InvokeAsync expects. inValues is ignored because the
        ''' operation takes no inputs, and GetCmbEFormTypeAsync passes Nothing for it.
        ''' </summary>
        Private Function OnBeginGetCmbEFormType(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetCmbEFormType(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the single Message into an array because InvokeAsync carries results as Object();
        ''' the event args read it back at index 0.
        ''' </summary>
        Private Function OnEndGetCmbEFormType(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetCmbEFormType(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs as the posted completion callback, with an InvokeAsyncCompletedEventArgs as state.
        ''' GetCmbEFormTypeCompletedEvent is the event's backing field, so when nobody has
        ''' subscribed the result is dropped and the Message is never read.
        ''' </summary>
        Private Sub OnGetCmbEFormTypeCompleted(ByVal state As Object)
            If (Not (Me.GetCmbEFormTypeCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCmbEFormTypeCompleted(Me, New GetCmbEFormTypeCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as the user state, so handlers cannot tell overlapping calls apart by
        ''' UserState.
        ''' </summary>
        Public Overloads Sub GetCmbEFormTypeAsync()
            Me.GetCmbEFormTypeAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' For example, GetCmbEFormTypeAsync("a") followed by GetCmbEFormTypeAsync("b") raises
        ''' GetCmbEFormTypeCompleted twice, with e.UserState "a" or "b" marking which reply each one
        ''' is.
        ''' </summary>
        Public Overloads Sub GetCmbEFormTypeAsync(ByVal userState As Object)
            ' Creates the begin, end and completed delegates only once, then reuses them from
            ' their fields.
            If (Me.onBeginGetCmbEFormTypeDelegate Is Nothing) Then
                Me.onBeginGetCmbEFormTypeDelegate = AddressOf Me.OnBeginGetCmbEFormType
            End If
            If (Me.onEndGetCmbEFormTypeDelegate Is Nothing) Then
                Me.onEndGetCmbEFormTypeDelegate = AddressOf Me.OnEndGetCmbEFormType
            End If
            If (Me.onGetCmbEFormTypeCompletedDelegate Is Nothing) Then
                Me.onGetCmbEFormTypeCompletedDelegate = AddressOf Me.OnGetCmbEFormTypeCompleted
            End If
            ' Nothing is passed as the input array because the operation has no parameters.
            ' InvokeAsync calls the begin adapter now, then posts the completed delegate once the
            ' end adapter returns or throws.
            MyBase.InvokeAsync(Me.onBeginGetCmbEFormTypeDelegate, Nothing, Me.onEndGetCmbEFormTypeDelegate, Me.onGetCmbEFormTypeCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Same synchronous pass-through as GetCmbEFormType, for the second operation.
        ''' </summary>
        Public Function GetCmbProperty() As System.ServiceModel.Channels.Message Implements IBPI00100StreamingService.GetCmbProperty
            Return MyBase.Channel.GetCmbProperty
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCmbProperty(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPI00100StreamingService.BeginGetCmbProperty
            Return MyBase.Channel.BeginGetCmbProperty(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCmbProperty(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements IBPI00100StreamingService.EndGetCmbProperty
            Return MyBase.Channel.EndGetCmbProperty(result)
        End Function
        
        ''' <summary>
        ''' Like OnBeginGetCmbEFormType, this ignores inValues and only forwards the callback and
        ''' state.
        ''' </summary>
        Private Function OnBeginGetCmbProperty(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetCmbProperty(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the one-element array that GetCmbPropertyCompletedEventArgs.Result reads at index
        ''' 0.
        ''' </summary>
        Private Function OnEndGetCmbProperty(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetCmbProperty(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' With no GetCmbPropertyCompleted subscriber, this does nothing and the Message is
        ''' discarded.
        ''' </summary>
        Private Sub OnGetCmbPropertyCompleted(ByVal state As Object)
            If (Not (Me.GetCmbPropertyCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCmbPropertyCompleted(Me, New GetCmbPropertyCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetCmbPropertyAsync()
            Me.GetCmbPropertyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy delegate setup as GetCmbEFormTypeAsync, using this operation's
        ''' three fields.
        ''' </summary>
        Public Overloads Sub GetCmbPropertyAsync(ByVal userState As Object)
            If (Me.onBeginGetCmbPropertyDelegate Is Nothing) Then
                Me.onBeginGetCmbPropertyDelegate = AddressOf Me.OnBeginGetCmbProperty
            End If
            If (Me.onEndGetCmbPropertyDelegate Is Nothing) Then
                Me.onEndGetCmbPropertyDelegate = AddressOf Me.OnEndGetCmbProperty
            End If
            If (Me.onGetCmbPropertyCompletedDelegate Is Nothing) Then
                Me.onGetCmbPropertyCompletedDelegate = AddressOf Me.OnGetCmbPropertyCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetCmbPropertyDelegate, Nothing, Me.onEndGetCmbPropertyDelegate, Me.onGetCmbPropertyCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocks for the inquiry reply. The caller receives the raw Message and must read its body
        ''' itself.
        ''' </summary>
        Public Function GenerateInquiry() As System.ServiceModel.Channels.Message Implements IBPI00100StreamingService.GenerateInquiry
            Return MyBase.Channel.GenerateInquiry
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGenerateInquiry(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPI00100StreamingService.BeginGenerateInquiry
            Return MyBase.Channel.BeginGenerateInquiry(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGenerateInquiry(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements IBPI00100StreamingService.EndGenerateInquiry
            Return MyBase.Channel.EndGenerateInquiry(result)
        End Function
        
        ''' <summary>
        ''' Ignores inValues, which GenerateInquiryAsync always passes as Nothing.
        ''' </summary>
        Private Function OnBeginGenerateInquiry(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGenerateInquiry(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the reply in the single-element array that GenerateInquiryCompletedEventArgs
        ''' indexes.
        ''' </summary>
        Private Function OnEndGenerateInquiry(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGenerateInquiry(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raised on the context captured by GenerateInquiryAsync, and only when at least one
        ''' handler is attached.
        ''' </summary>
        Private Sub OnGenerateInquiryCompleted(ByVal state As Object)
            If (Not (Me.GenerateInquiryCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent GenerateInquiryCompleted(Me, New GenerateInquiryCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GenerateInquiryAsync()
            Me.GenerateInquiryAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds this operation's three delegates on the first call only; later calls reuse them.
        ''' </summary>
        Public Overloads Sub GenerateInquiryAsync(ByVal userState As Object)
            If (Me.onBeginGenerateInquiryDelegate Is Nothing) Then
                Me.onBeginGenerateInquiryDelegate = AddressOf Me.OnBeginGenerateInquiry
            End If
            If (Me.onEndGenerateInquiryDelegate Is Nothing) Then
                Me.onEndGenerateInquiryDelegate = AddressOf Me.OnEndGenerateInquiry
            End If
            If (Me.onGenerateInquiryCompletedDelegate Is Nothing) Then
                Me.onGenerateInquiryCompletedDelegate = AddressOf Me.OnGenerateInquiryCompleted
            End If
            ' The userState given here comes back unchanged as e.UserState in
            ' GenerateInquiryCompleted.
            MyBase.InvokeAsync(Me.onBeginGenerateInquiryDelegate, Nothing, Me.onEndGenerateInquiryDelegate, Me.onGenerateInquiryCompletedDelegate, userState)
        End Sub
    End Class
    
End Namespace
