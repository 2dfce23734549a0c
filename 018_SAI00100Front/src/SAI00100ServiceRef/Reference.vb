' Client proxy for a remote WCF service with two operations, one that returns an Integer count and
' one that deletes, each taking a company id, time range, user id and program. Each operation can
' be called three ways: a blocking call on the channel, a Begin/End pair, and an event-based Async
' method. The Async methods pass their arguments as an Object array to ClientBase.InvokeAsync
' along with three delegates. The begin delegate unpacks the array and calls Begin. The end
' delegate calls End and boxes any return value, and the completion callback raises the matching
' Completed event with the outcome wrapped in event args.
Option Strict On
Option Explicit On


Namespace SAI00100ServiceRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetCountHistoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array produced by OnEndGetCountHistory; only element 0, the boxed count, is
        ''' ever read.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                ' Throws the stored error, wrapped, or a cancellation exception before results is
                ' touched, so a failed call never reaches results(0), which would not hold a count
                ' in that case.
                Me.RaiseExceptionIfNecessary
                ' Unboxes the Integer that OnEndGetCountHistory placed at index 0.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class SAI00100ServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAI00100Front.SAI00100ServiceRef.ISAI00100Service)
        Implements SAI00100Front.SAI00100ServiceRef.ISAI00100Service
        
        ''' <summary>
        ''' These six delegate fields are created on the first Async call of their operation and
        ''' reused for every later call on the same client instance.
        ''' </summary>
        Private onBeginGetCountHistoryDelegate As BeginOperationDelegate
        
        Private onEndGetCountHistoryDelegate As EndOperationDelegate
        
        Private onGetCountHistoryCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginDeleteHistoryDelegate As BeginOperationDelegate
        
        Private onEndDeleteHistoryDelegate As EndOperationDelegate
        
        Private onDeleteHistoryCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each constructor only forwards endpoint configuration, binding or address to ClientBase,
        ''' which builds the channel used by every operation below.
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
        
        Public Event GetCountHistoryCompleted As System.EventHandler(Of GetCountHistoryCompletedEventArgs)
        
        Public Event DeleteHistoryCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Function GetCountHistory(ByVal pcCompanyId As String, ByVal pcTimeRange As String, ByVal pcUserId As String, ByVal pcProgram As String) As Integer Implements SAI00100Front.SAI00100ServiceRef.ISAI00100Service.GetCountHistory
            ' Blocks until the service replies; a fault or communication error surfaces here as an
            ' exception rather than as a return value.
            Return MyBase.Channel.GetCountHistory(pcCompanyId, pcTimeRange, pcUserId, pcProgram)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCountHistory(ByVal pcCompanyId As String, ByVal pcTimeRange As String, ByVal pcUserId As String, ByVal pcProgram As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAI00100Front.SAI00100ServiceRef.ISAI00100Service.BeginGetCountHistory
            Return MyBase.Channel.BeginGetCountHistory(pcCompanyId, pcTimeRange, pcUserId, pcProgram, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCountHistory(ByVal result As System.IAsyncResult) As Integer Implements SAI00100Front.SAI00100ServiceRef.ISAI00100Service.EndGetCountHistory
            Return MyBase.Channel.EndGetCountHistory(result)
        End Function
        
        Private Function OnBeginGetCountHistory(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The indices must match the order in which GetCountHistoryAsync builds its array,
            ' company, time range, user, program; swapping them would send a value as the wrong
            ' parameter without any type error, since all four are strings.
            Dim pcCompanyId As String = CType(inValues(0),String)
            Dim pcTimeRange As String = CType(inValues(1),String)
            Dim pcUserId As String = CType(inValues(2),String)
            Dim pcProgram As String = CType(inValues(3),String)
            Return Me.BeginGetCountHistory(pcCompanyId, pcTimeRange, pcUserId, pcProgram, callback, asyncState)
        End Function
        
        Private Function OnEndGetCountHistory(ByVal result As System.IAsyncResult) As Object()
            ' The count is boxed into a one-element array because InvokeAsync passes this array on
            ' unchanged as e.Results to OnGetCountHistoryCompleted.
            Dim retVal As Integer = Me.EndGetCountHistory(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetCountHistoryCompleted(ByVal state As Object)
            ' GetCountHistoryCompletedEvent is the backing delegate field of the event, so the
            ' event args are built only when a handler is attached.
            If (Not (Me.GetCountHistoryCompletedEvent) Is Nothing) Then
                ' state is the completion args ClientBase built after the end delegate ran,
                ' carrying the results array, any error, the cancel flag and the caller's
                ' userState.
                Dim e As System.ServiceModel.ClientBase(Of SAI00100Front.SAI00100ServiceRef.ISAI00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAI00100Front.SAI00100ServiceRef.ISAI00100Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCountHistoryCompleted(Me, New GetCountHistoryCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetCountHistoryAsync(ByVal pcCompanyId As String, ByVal pcTimeRange As String, ByVal pcUserId As String, ByVal pcProgram As String)
            ' Uses Nothing as userState, so handlers cannot tell this call apart from other
            ' concurrent calls through e.UserState.
            Me.GetCountHistoryAsync(pcCompanyId, pcTimeRange, pcUserId, pcProgram, Nothing)
        End Sub
        
        Public Overloads Sub GetCountHistoryAsync(ByVal pcCompanyId As String, ByVal pcTimeRange As String, ByVal pcUserId As String, ByVal pcProgram As String, ByVal userState As Object)
            ' Lazy creation without locking; two threads racing here would at worst each assign an
            ' equivalent delegate.
            If (Me.onBeginGetCountHistoryDelegate Is Nothing) Then
                Me.onBeginGetCountHistoryDelegate = AddressOf Me.OnBeginGetCountHistory
            End If
            If (Me.onEndGetCountHistoryDelegate Is Nothing) Then
                Me.onEndGetCountHistoryDelegate = AddressOf Me.OnEndGetCountHistory
            End If
            If (Me.onGetCountHistoryCompletedDelegate Is Nothing) Then
                Me.onGetCountHistoryCompletedDelegate = AddressOf Me.OnGetCountHistoryCompleted
            End If
            ' InvokeAsync runs the begin delegate with the argument array, calls the end delegate
            ' when the reply arrives, then posts the completion callback to the synchronization
            ' context captured at this call, so the event fires on the caller's context, such as a
            ' UI thread.
            MyBase.InvokeAsync(Me.onBeginGetCountHistoryDelegate, New Object() {pcCompanyId, pcTimeRange, pcUserId, pcProgram}, Me.onEndGetCountHistoryDelegate, Me.onGetCountHistoryCompletedDelegate, userState)
        End Sub
        
        Public Sub DeleteHistory(ByVal pcCompanyId As String, ByVal pcTimeRange As String, ByVal pcUserId As String, ByVal pcProgram As String) Implements SAI00100Front.SAI00100ServiceRef.ISAI00100Service.DeleteHistory
            ' Blocking call with no return value; success is known only by the absence of an
            ' exception.
            MyBase.Channel.DeleteHistory(pcCompanyId, pcTimeRange, pcUserId, pcProgram)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDeleteHistory(ByVal pcCompanyId As String, ByVal pcTimeRange As String, ByVal pcUserId As String, ByVal pcProgram As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAI00100Front.SAI00100ServiceRef.ISAI00100Service.BeginDeleteHistory
            Return MyBase.Channel.BeginDeleteHistory(pcCompanyId, pcTimeRange, pcUserId, pcProgram, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndDeleteHistory(ByVal result As System.IAsyncResult) Implements SAI00100Front.SAI00100ServiceRef.ISAI00100Service.EndDeleteHistory
            MyBase.Channel.EndDeleteHistory(result)
        End Sub
        
        Private Function OnBeginDeleteHistory(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same order contract as DeleteHistoryAsync's array: company, time range, user,
            ' program.
            Dim pcCompanyId As String = CType(inValues(0),String)
            Dim pcTimeRange As String = CType(inValues(1),String)
            Dim pcUserId As String = CType(inValues(2),String)
            Dim pcProgram As String = CType(inValues(3),String)
            Return Me.BeginDeleteHistory(pcCompanyId, pcTimeRange, pcUserId, pcProgram, callback, asyncState)
        End Function
        
        Private Function OnEndDeleteHistory(ByVal result As System.IAsyncResult) As Object()
            Me.EndDeleteHistory(result)
            ' Nothing is returned because the operation has no result, and
            ' OnDeleteHistoryCompleted never reads e.Results.
            Return Nothing
        End Function
        
        Private Sub OnDeleteHistoryCompleted(ByVal state As Object)
            If (Not (Me.DeleteHistoryCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAI00100Front.SAI00100ServiceRef.ISAI00100Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAI00100Front.SAI00100ServiceRef.ISAI00100Service).InvokeAsyncCompletedEventArgs)
                ' A plain AsyncCompletedEventArgs is enough since only error, cancellation and
                ' userState need to reach the handler.
                RaiseEvent DeleteHistoryCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub DeleteHistoryAsync(ByVal pcCompanyId As String, ByVal pcTimeRange As String, ByVal pcUserId As String, ByVal pcProgram As String)
            Me.DeleteHistoryAsync(pcCompanyId, pcTimeRange, pcUserId, pcProgram, Nothing)
        End Sub
        
        Public Overloads Sub DeleteHistoryAsync(ByVal pcCompanyId As String, ByVal pcTimeRange As String, ByVal pcUserId As String, ByVal pcProgram As String, ByVal userState As Object)
            ' Same lazy, reused delegate caching as GetCountHistoryAsync, using the Delete
            ' delegate fields.
            If (Me.onBeginDeleteHistoryDelegate Is Nothing) Then
                Me.onBeginDeleteHistoryDelegate = AddressOf Me.OnBeginDeleteHistory
            End If
            If (Me.onEndDeleteHistoryDelegate Is Nothing) Then
                Me.onEndDeleteHistoryDelegate = AddressOf Me.OnEndDeleteHistory
            End If
            If (Me.onDeleteHistoryCompletedDelegate Is Nothing) Then
                Me.onDeleteHistoryCompletedDelegate = AddressOf Me.OnDeleteHistoryCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginDeleteHistoryDelegate, New Object() {pcCompanyId, pcTimeRange, pcUserId, pcProgram}, Me.onEndDeleteHistoryDelegate, Me.onDeleteHistoryCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
