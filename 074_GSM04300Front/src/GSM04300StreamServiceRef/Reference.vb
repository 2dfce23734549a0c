' Calls the three parameterless operations of the IGSM04300StreamingService contract
' (GetHeaderDataList, GetJrnCat and GetDataReport), each returning a raw WCF Message rather than a
' typed object. GSM04300StreamingServiceClient offers each operation as a blocking call, as a
' Begin/End pair passed straight to the channel, and as an event-based Async method. The Async
' path runs through ClientBase.InvokeAsync: the cached OnBegin delegate starts the call, and the
' OnEnd delegate packs the Message into a one-element array. The OnCompleted callback then wraps
' that array in the matching CompletedEventArgs class and raises the event. Handlers read the
' Message from Result, which rethrows any failure or cancellation first.
Option Strict On
Option Explicit On


Namespace GSM04300StreamServiceRef
    
    ''' <summary>
    ''' Carries the outcome of GetHeaderDataListAsync to GetHeaderDataListCompleted handlers. The
    ''' error, cancellation flag and user state go to the AsyncCompletedEventArgs base, and the
    ''' payload stays in results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetHeaderDataListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array built by OnEndGetHeaderDataList, with the Message in slot 0. For a
        ''' failed or cancelled call it is never indexed, because Result throws before reaching it.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws a TargetInvocationException wrapping Error if the call failed, or an
                ' InvalidOperationException if it was cancelled. The index on the next line is
                ' therefore reached only for a completed call.
                Me.RaiseExceptionIfNecessary
                ' Every read returns the same Message object. A WCF Message body can be consumed
                ' only once, so several handlers sharing these args cannot each read it.
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as GetHeaderDataListCompletedEventArgs, for GetJrnCatAsync. Result likewise
    ''' checks for an error or cancellation before casting slot 0 to Message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetJrnCatCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as GetHeaderDataListCompletedEventArgs, for GetDataReportAsync. Result rethrows a
    ''' failure or cancellation before casting slot 0 to Message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetDataReportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Channel creation, opening and closing come from ClientBase, so all three operations share
    ''' one channel. Closing or aborting the client ends that channel for every operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GSM04300StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of GSM04300Front.GSM04300StreamServiceRef.IGSM04300StreamingService)
        Implements GSM04300Front.GSM04300StreamServiceRef.IGSM04300StreamingService
        
        ''' <summary>
        ''' The nine delegate fields are filled on the first Async call of each operation and reused
        ''' afterwards. Later calls therefore hand InvokeAsync the same delegate objects instead of
        ''' allocating new ones.
        ''' </summary>
        Private onBeginGetHeaderDataListDelegate As BeginOperationDelegate
        
        Private onEndGetHeaderDataListDelegate As EndOperationDelegate
        
        Private onGetHeaderDataListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetJrnCatDelegate As BeginOperationDelegate
        
        Private onEndGetJrnCatDelegate As EndOperationDelegate
        
        Private onGetJrnCatCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetDataReportDelegate As BeginOperationDelegate
        
        Private onEndGetDataReportDelegate As EndOperationDelegate
        
        Private onGetDataReportCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Takes the binding and address from the configuration endpoint declared for this contract
        ''' in the application's config file.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects the configuration endpoint element whose name matches endpointConfigurationName.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the binding of the named configuration endpoint but replaces its address with the
        ''' given remoteAddress string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client wholly in code, with no lookup in the configuration file.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised by OnGetHeaderDataListCompleted through the synchronization context captured when
        ''' GetHeaderDataListAsync was called; in a forms application, for example, that is the UI
        ''' thread.
        ''' </summary>
        Public Event GetHeaderDataListCompleted As System.EventHandler(Of GSM04300Front.GSM04300StreamServiceRef.GetHeaderDataListCompletedEventArgs)
        
        Public Event GetJrnCatCompleted As System.EventHandler(Of GSM04300Front.GSM04300StreamServiceRef.GetJrnCatCompletedEventArgs)
        
        Public Event GetDataReportCompleted As System.EventHandler(Of GSM04300Front.GSM04300StreamServiceRef.GetDataReportCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks until the reply arrives. Faults and communication errors surface here as
        ''' exceptions, whereas the Async path moves them into the event args.
        ''' </summary>
        Public Function GetHeaderDataList() As System.ServiceModel.Channels.Message Implements GSM04300Front.GSM04300StreamServiceRef.IGSM04300StreamingService.GetHeaderDataList
            Return MyBase.Channel.GetHeaderDataList
        End Function
        
        ''' <summary>
        ''' Returns without waiting. The caller must later pass the returned IAsyncResult to
        ''' EndGetHeaderDataList to obtain the Message or the error.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetHeaderDataList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM04300Front.GSM04300StreamServiceRef.IGSM04300StreamingService.BeginGetHeaderDataList
            Return MyBase.Channel.BeginGetHeaderDataList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Expects the IAsyncResult that BeginGetHeaderDataList returned, and rethrows any failure
        ''' of the call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetHeaderDataList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM04300Front.GSM04300StreamServiceRef.IGSM04300StreamingService.EndGetHeaderDataList
            Return MyBase.Channel.EndGetHeaderDataList(result)
        End Function
        
        ''' <summary>
        ''' Matches the BeginOperationDelegate signature that InvokeAsync needs. inValues is the
        ''' Nothing passed by GetHeaderDataListAsync, because the operation takes no arguments.
        ''' </summary>
        Private Function OnBeginGetHeaderDataList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetHeaderDataList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single Message in an Object array because InvokeAsync carries results as
        ''' Object(). If EndGetHeaderDataList throws, InvokeAsync catches the exception and delivers
        ''' it as the event's Error.
        ''' </summary>
        Private Function OnEndGetHeaderDataList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetHeaderDataList(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetHeaderDataListCompleted(ByVal state As Object)
            ' With no handler attached, the completion is dropped, including any returned Message
            ' and any error.
            If (Not (Me.GetHeaderDataListCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes its own completion args as the state object, so this cast
                ' holds for every call started through GetHeaderDataListAsync.
                Dim e As System.ServiceModel.ClientBase(Of IGSM04300StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IGSM04300StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetHeaderDataListCompleted(Me, New GetHeaderDataListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Equivalent to passing Nothing as userState. Callers that start several calls at once can
        ''' pass distinct userState values to tell the completions apart.
        ''' </summary>
        Public Sub GetHeaderDataListAsync()
            Me.GetHeaderDataListAsync(Nothing)
        End Sub
        
        Public Sub GetHeaderDataListAsync(ByVal userState As Object)
            If (Me.onBeginGetHeaderDataListDelegate Is Nothing) Then
                Me.onBeginGetHeaderDataListDelegate = AddressOf Me.OnBeginGetHeaderDataList
            End If
            If (Me.onEndGetHeaderDataListDelegate Is Nothing) Then
                Me.onEndGetHeaderDataListDelegate = AddressOf Me.OnEndGetHeaderDataList
            End If
            If (Me.onGetHeaderDataListCompletedDelegate Is Nothing) Then
                Me.onGetHeaderDataListCompletedDelegate = AddressOf Me.OnGetHeaderDataListCompleted
            End If
            ' Returns at once. InvokeAsync calls the begin delegate with Nothing as input values,
            ' then the end delegate, then posts the completion delegate with results, error,
            ' cancellation flag and userState.
            MyBase.InvokeAsync(Me.onBeginGetHeaderDataListDelegate, Nothing, Me.onEndGetHeaderDataListDelegate, Me.onGetHeaderDataListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking form of GetJrnCat; errors are thrown here rather than reported through
        ''' GetJrnCatCompleted.
        ''' </summary>
        Public Function GetJrnCat() As System.ServiceModel.Channels.Message Implements GSM04300Front.GSM04300StreamServiceRef.IGSM04300StreamingService.GetJrnCat
            Return MyBase.Channel.GetJrnCat
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetJrnCat(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM04300Front.GSM04300StreamServiceRef.IGSM04300StreamingService.BeginGetJrnCat
            Return MyBase.Channel.BeginGetJrnCat(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetJrnCat(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM04300Front.GSM04300StreamServiceRef.IGSM04300StreamingService.EndGetJrnCat
            Return MyBase.Channel.EndGetJrnCat(result)
        End Function
        
        Private Function OnBeginGetJrnCat(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetJrnCat(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the Message into slot 0 of the array, which GetJrnCatCompletedEventArgs.Result
        ''' later reads. Exceptions from EndGetJrnCat reach the event as Error.
        ''' </summary>
        Private Function OnEndGetJrnCat(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetJrnCat(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetJrnCatCompleted(ByVal state As Object)
            ' Without a GetJrnCatCompleted handler, the result and any error are discarded.
            If (Not (Me.GetJrnCatCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IGSM04300StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IGSM04300StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetJrnCatCompleted(Me, New GetJrnCatCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub GetJrnCatAsync()
            Me.GetJrnCatAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same order as GetHeaderDataListAsync: it fills the three cached delegates on
        ''' first use, then hands them to InvokeAsync with no input values.
        ''' </summary>
        Public Sub GetJrnCatAsync(ByVal userState As Object)
            If (Me.onBeginGetJrnCatDelegate Is Nothing) Then
                Me.onBeginGetJrnCatDelegate = AddressOf Me.OnBeginGetJrnCat
            End If
            If (Me.onEndGetJrnCatDelegate Is Nothing) Then
                Me.onEndGetJrnCatDelegate = AddressOf Me.OnEndGetJrnCat
            End If
            If (Me.onGetJrnCatCompletedDelegate Is Nothing) Then
                Me.onGetJrnCatCompletedDelegate = AddressOf Me.OnGetJrnCatCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetJrnCatDelegate, Nothing, Me.onEndGetJrnCatDelegate, Me.onGetJrnCatCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking form of GetDataReport; the reply Message is returned directly and failures are
        ''' thrown to the caller.
        ''' </summary>
        Public Function GetDataReport() As System.ServiceModel.Channels.Message Implements GSM04300Front.GSM04300StreamServiceRef.IGSM04300StreamingService.GetDataReport
            Return MyBase.Channel.GetDataReport
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetDataReport(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements GSM04300Front.GSM04300StreamServiceRef.IGSM04300StreamingService.BeginGetDataReport
            Return MyBase.Channel.BeginGetDataReport(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetDataReport(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements GSM04300Front.GSM04300StreamServiceRef.IGSM04300StreamingService.EndGetDataReport
            Return MyBase.Channel.EndGetDataReport(result)
        End Function
        
        Private Function OnBeginGetDataReport(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetDataReport(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the reply in a one-element array so that GetDataReportCompletedEventArgs.Result
        ''' can read it from index 0.
        ''' </summary>
        Private Function OnEndGetDataReport(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetDataReport(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetDataReportCompleted(ByVal state As Object)
            ' Without a GetDataReportCompleted handler, the completion, including any Message and
            ' error, is ignored.
            If (Not (Me.GetDataReportCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IGSM04300StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IGSM04300StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetDataReportCompleted(Me, New GetDataReportCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub GetDataReportAsync()
            Me.GetDataReportAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Repeated calls reuse the delegates cached on the first call, and each call returns
        ''' before the reply arrives.
        ''' </summary>
        Public Sub GetDataReportAsync(ByVal userState As Object)
            If (Me.onBeginGetDataReportDelegate Is Nothing) Then
                Me.onBeginGetDataReportDelegate = AddressOf Me.OnBeginGetDataReport
            End If
            If (Me.onEndGetDataReportDelegate Is Nothing) Then
                Me.onEndGetDataReportDelegate = AddressOf Me.OnEndGetDataReport
            End If
            If (Me.onGetDataReportCompletedDelegate Is Nothing) Then
                Me.onGetDataReportCompletedDelegate = AddressOf Me.OnGetDataReportCompleted
            End If
            ' Nothing is passed as input values because GetDataReport has no parameters. The
            ' userState comes back unchanged in the event args.
            MyBase.InvokeAsync(Me.onBeginGetDataReportDelegate, Nothing, Me.onEndGetDataReportDelegate, Me.onGetDataReportCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
