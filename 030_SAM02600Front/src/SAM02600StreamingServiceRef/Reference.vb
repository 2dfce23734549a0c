' Client for a streaming service whose single operation, GetData, takes no parameters and returns
' a raw WCF Message. The blocking and Begin/End members forward to the ClientBase channel.
' GetDataAsync caches three delegates and passes them to InvokeAsync, which starts the call
' through OnBeginGetData and completes it through OnEndGetData. InvokeAsync then posts
' OnGetDataCompleted, which raises GetDataCompleted with a GetDataCompletedEventArgs wrapping the
' reply.
Option Strict On
Option Explicit On


Namespace SAM02600StreamingServiceRef
    
    ''' <summary>
    ''' Event data for GetDataCompleted; it holds the results array from InvokeAsync and exposes its
    ''' first element as the reply Message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' OnEndGetData fills this array with the Message at index 0; it is Nothing when the call
        ''' failed or was cancelled, which is why Result checks before indexing.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws a TargetInvocationException wrapping Error, or an
                ' InvalidOperationException if the call was cancelled, so a failed call never
                ' reaches the results(0) cast below.
                Me.RaiseExceptionIfNecessary
                ' Returns the same Message instance on every read, and a WCF Message body can be
                ' consumed only once, so read it in one place.
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class SAM02600StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM02600Front.SAM02600StreamingServiceRef.ISAM02600StreamingService)
        Implements SAM02600Front.SAM02600StreamingServiceRef.ISAM02600StreamingService
        
        ''' <summary>
        ''' Cached adapters for InvokeAsync, created on the first GetDataAsync call and reused on
        ''' later calls.
        ''' </summary>
        Private onBeginGetDataDelegate As BeginOperationDelegate
        
        Private onEndGetDataDelegate As EndOperationDelegate
        
        Private onGetDataCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Offers the same constructor choices as the record service client: the default configured
        ''' endpoint, a named endpoint, an overridden address, or binding and address given in code.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        '''<remarks/>
        Public Event GetDataCompleted As System.EventHandler(Of SAM02600Front.SAM02600StreamingServiceRef.GetDataCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks until the reply arrives and returns the Message for the caller to read.
        ''' </summary>
        Public Function GetData() As System.ServiceModel.Channels.Message Implements SAM02600Front.SAM02600StreamingServiceRef.ISAM02600StreamingService.GetData
            Return MyBase.Channel.GetData
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM02600Front.SAM02600StreamingServiceRef.ISAM02600StreamingService.BeginGetData
            Return MyBase.Channel.BeginGetData(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetData(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM02600Front.SAM02600StreamingServiceRef.ISAM02600StreamingService.EndGetData
            Return MyBase.Channel.EndGetData(result)
        End Function
        
        ''' <summary>
        ''' Ignores inValues because GetData takes no arguments; GetDataAsync passes Nothing for it.
        ''' </summary>
        Private Function OnBeginGetData(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetData(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Puts the Message at index 0, the slot that GetDataCompletedEventArgs.Result reads.
        ''' </summary>
        Private Function OnEndGetData(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetData(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs on the synchronization context captured when GetDataAsync was called; without a
        ''' subscriber, the reply Message is discarded unread.
        ''' </summary>
        Private Sub OnGetDataCompleted(ByVal state As Object)
            If (Not (Me.GetDataCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM02600Front.SAM02600StreamingServiceRef.ISAM02600StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM02600Front.SAM02600StreamingServiceRef.ISAM02600StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetDataCompleted(Me, New GetDataCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetDataAsync()
            Me.GetDataAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns immediately; userState comes back as e.UserState so
        ''' overlapping requests can be matched to their replies.
        ''' </summary>
        Public Overloads Sub GetDataAsync(ByVal userState As Object)
            If (Me.onBeginGetDataDelegate Is Nothing) Then
                Me.onBeginGetDataDelegate = AddressOf Me.OnBeginGetData
            End If
            If (Me.onEndGetDataDelegate Is Nothing) Then
                Me.onEndGetDataDelegate = AddressOf Me.OnEndGetData
            End If
            If (Me.onGetDataCompletedDelegate Is Nothing) Then
                Me.onGetDataCompletedDelegate = AddressOf Me.OnGetDataCompleted
            End If
            ' Passes Nothing as the argument array because the operation has no parameters and
            ' OnBeginGetData never indexes it.
            MyBase.InvokeAsync(Me.onBeginGetDataDelegate, Nothing, Me.onEndGetDataDelegate, Me.onGetDataCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
