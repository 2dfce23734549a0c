' Implements a proxy for the streaming contract on top of ClientBase, offering three calling
' styles. The blocking and Begin/End members forward directly to the base channel. The event-based
' style works through GetXAsync. It lazily creates three delegates (begin, end and completion) and
' hands them to InvokeAsync. ClientBase calls the begin delegate, then the end delegate, which
' packs the reply Message into a one-element array. It then posts the completion delegate to the
' synchronization context captured at the call. That delegate turns the result into typed event
' args and raises XCompleted. Subscribe to the event before calling GetXAsync, or the reply is
' dropped.
Option Strict On
Option Explicit On


Namespace SAM02300StreamingServiceRef
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SAM02300StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM02300Front.SAM02300StreamingServiceRef.ISAM02300StreamingService)
        Implements SAM02300Front.SAM02300StreamingServiceRef.ISAM02300StreamingService
        
        ''' <summary>
        ''' The begin, end and completion delegates for each operation are created on the first
        ''' async call and reused on later calls.
        ''' </summary>
        Private onBeginGetReportListDelegate As BeginOperationDelegate
        
        Private onEndGetReportListDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Runs through the synchronization context, so on a UI thread the completed event fires
        ''' back on that thread.
        ''' </summary>
        Private onGetReportListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetByteFileDelegate As BeginOperationDelegate
        
        Private onEndGetByteFileDelegate As EndOperationDelegate
        
        Private onGetByteFileCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the single endpoint in configuration whose contract matches; this fails if there is
        ''' none or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the configured endpoint with this name, which is needed when several endpoints
        ''' share the contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes the binding from the named endpoint, while the given address replaces the
        ''' configured one.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file, since the binding and address are supplied directly.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised only after GetReportListAsync completes; the reply message, error, cancel flag
        ''' and user state are passed through the event args.
        ''' </summary>
        Public Event GetReportListCompleted As System.EventHandler(Of GetReportListCompletedEventArgs)
        
        Public Event GetByteFileCompleted As System.EventHandler(Of GetByteFileCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks the calling thread until the whole reply message arrives.
        ''' </summary>
        Public Function GetReportList() As System.ServiceModel.Channels.Message Implements ISAM02300StreamingService.GetReportList
            Return MyBase.Channel.GetReportList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetReportList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM02300StreamingService.BeginGetReportList
            Return MyBase.Channel.BeginGetReportList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetReportList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements ISAM02300StreamingService.EndGetReportList
            Return MyBase.Channel.EndGetReportList(result)
        End Function
        
        ''' <summary>
        ''' Adapts the call to the BeginOperationDelegate shape; inValues is ignored because the
        ''' operation has no parameters, which is why InvokeAsync receives Nothing for it.
        ''' </summary>
        Private Function OnBeginGetReportList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return CType(Me,ISAM02300StreamingService).BeginGetReportList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The reply is stored at index 0 of the returned array, and that array is what the
        ''' completion callback receives as e.Results.
        ''' </summary>
        Private Function OnEndGetReportList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = CType(Me,ISAM02300StreamingService).EndGetReportList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' GetReportListCompletedEvent is the backing field VB creates for the event; if no handler
        ''' is attached, the reply is discarded without being read.
        ''' </summary>
        Private Sub OnGetReportListCompleted(ByVal state As Object)
            If (Not (Me.GetReportListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ISAM02300StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ISAM02300StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetReportListCompleted(Me, New GetReportListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' With no user state, the handler cannot tell overlapping calls apart.
        ''' </summary>
        Public Overloads Sub GetReportListAsync()
            Me.GetReportListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns immediately; a distinct userState lets one handler match concurrent replies to
        ''' the calls that started them.
        ''' </summary>
        Public Overloads Sub GetReportListAsync(ByVal userState As Object)
            If (Me.onBeginGetReportListDelegate Is Nothing) Then
                Me.onBeginGetReportListDelegate = AddressOf Me.OnBeginGetReportList
            End If
            If (Me.onEndGetReportListDelegate Is Nothing) Then
                Me.onEndGetReportListDelegate = AddressOf Me.OnEndGetReportList
            End If
            If (Me.onGetReportListCompletedDelegate Is Nothing) Then
                Me.onGetReportListCompletedDelegate = AddressOf Me.OnGetReportListCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetReportListDelegate, Nothing, Me.onEndGetReportListDelegate, Me.onGetReportListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocks until the reply arrives, like GetReportList.
        ''' </summary>
        Public Function GetByteFile() As System.ServiceModel.Channels.Message Implements ISAM02300StreamingService.GetByteFile
            Return MyBase.Channel.GetByteFile
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetByteFile(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM02300StreamingService.BeginGetByteFile
            Return MyBase.Channel.BeginGetByteFile(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetByteFile(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements ISAM02300StreamingService.EndGetByteFile
            Return MyBase.Channel.EndGetByteFile(result)
        End Function
        
        ''' <summary>
        ''' Passes only the callback and state, because GetByteFile takes no inputs.
        ''' </summary>
        Private Function OnBeginGetByteFile(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return CType(Me,ISAM02300StreamingService).BeginGetByteFile(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Gives the same one-element result layout as OnEndGetReportList, so e.Results(0) holds
        ''' the Message.
        ''' </summary>
        Private Function OnEndGetByteFile(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = CType(Me,ISAM02300StreamingService).EndGetByteFile(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' e.Error and e.Cancelled are forwarded unchanged, so a handler should check them before
        ''' using the result.
        ''' </summary>
        Private Sub OnGetByteFileCompleted(ByVal state As Object)
            If (Not (Me.GetByteFileCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ISAM02300StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ISAM02300StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetByteFileCompleted(Me, New GetByteFileCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetByteFileAsync()
            Me.GetByteFileAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the delegates exactly as GetReportListAsync does, and completion later runs on
        ''' the synchronization context current when this is called.
        ''' </summary>
        Public Overloads Sub GetByteFileAsync(ByVal userState As Object)
            If (Me.onBeginGetByteFileDelegate Is Nothing) Then
                Me.onBeginGetByteFileDelegate = AddressOf Me.OnBeginGetByteFile
            End If
            If (Me.onEndGetByteFileDelegate Is Nothing) Then
                Me.onEndGetByteFileDelegate = AddressOf Me.OnEndGetByteFile
            End If
            If (Me.onGetByteFileCompletedDelegate Is Nothing) Then
                Me.onGetByteFileCompletedDelegate = AddressOf Me.OnGetByteFileCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetByteFileDelegate, Nothing, Me.onEndGetByteFileDelegate, Me.onGetByteFileCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
