Option Strict On
Option Explicit On

Imports System.ServiceModel

Namespace SAM01600StreamingServiceRef
    
    ''' <summary>
    ''' Data contract holding one database name. Its Name and Namespace must match the service's,
    ''' and the single member is required when deserializing.
    ''' </summary>
    <System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DatabaseDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01600Back"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Class DatabaseDTO
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Skipped by runtime serialization. Unknown members travel through ExtensionData instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Holds the value that _DatabaseName reads and writes. The setter does no checks, so
        ''' Nothing or an empty string is stored as given.
        ''' </summary>
        Private _DatabaseNameField As String
        
        ''' <summary>
        ''' When this object is deserialized, the serializer puts elements the contract does not
        ''' know into this object. When it is serialized again, it writes them back out, so a round
        ''' trip keeps members the service added.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name given, the wire element takes the property's own name, _DatabaseName,
        ''' leading underscore included. Renaming this property changes the element name, and
        ''' replies from the service would then lack the required member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DatabaseName() As String
            Get
                Return Me._DatabaseNameField
            End Get
            Set
                Me._DatabaseNameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as DatabaseDTO, holding one server name.
    ''' </summary>
    <System.Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ServerDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01600Back")>  _
    Public Class ServerDTO
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' As in DatabaseDTO, this holds unknown members across a round trip rather than being
        ''' serialized itself.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Backing store for _ServerName. It is set without validation, so it may hold Nothing.
        ''' </summary>
        Private _ServerNameField As String
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name on the wire is _ServerName, taken from the property. It has to stay
        ''' equal to the service's member name, or deserialization fails because the member is
        ''' marked required.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _ServerName() As String
            Get
                Return Me._ServerNameField
            End Get
            Set
                Me._ServerNameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of one GetDatabaseNameAsync call to GetDatabaseNameCompleted handlers:
    ''' the reply, plus the error, cancel flag and userState it was built with.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetDatabaseNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array that OnEndGetDatabaseName returned, passed in unchanged by
        ''' OnGetDatabaseNameCompleted. Its index 0 holds the reply Message.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Error, Cancelled and UserState on the base class are backed by exception, cancelled and
        ''' userState. Only the results array is kept here.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary throws when the call failed or was cancelled, so check Error
        ''' first. Index 0 is where OnEndGetDatabaseName placed the reply.
        ''' </summary>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' This check runs before the array is indexed, so a failed or cancelled call
                ' raises its error here instead of reading results.
                Me.RaiseExceptionIfNecessary
                ' The stored element is typed Object. This cast restores the Message that
                ' EndGetDatabaseName returned.
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Mirrors GetDatabaseNameCompletedEventArgs for GetServerNameAsync. Its array comes from
    ''' OnEndGetServerName.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetServerNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' As with the database variant, the error state goes to the base class and the results
        ''' array is kept for Result.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same as GetDatabaseNameCompletedEventArgs.Result: this throws on error or cancel, and
        ''' reads the reply that OnEndGetServerName placed at index 0.
        ''' </summary>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' WCF proxy for the streaming service. Each operation comes in three forms: a blocking call, a
    ''' Begin/End pair, and an Async method that raises a Completed event. All three reach the
    ''' service through ClientBase's Channel.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class SAM01600StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM01600Front.SAM01600StreamingServiceRef.ISAM01600StreamingService)
        Implements SAM01600Front.SAM01600StreamingServiceRef.ISAM01600StreamingService
        
        ''' <summary>
        ''' Each operation keeps its own begin, end and completion delegates, created on first use
        ''' by its Async method and then reused.
        ''' </summary>
        Private onBeginGetDatabaseNameDelegate As BeginOperationDelegate
        
        Private onEndGetDatabaseNameDelegate As EndOperationDelegate
        
        Private onGetDatabaseNameCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetServerNameDelegate As BeginOperationDelegate
        
        Private onEndGetServerNameDelegate As EndOperationDelegate
        
        Private onGetServerNameCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginDummyDelegate As BeginOperationDelegate
        
        Private onEndDummyDelegate As EndOperationDelegate
        
        Private onDummyCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Takes its binding and address from the client endpoint in the application's
        ''' configuration.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the named configuration endpoint, but its address is replaced by remoteAddress.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file; both binding and address are given in code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised by OnGetDatabaseNameCompleted once per GetDatabaseNameAsync call, and only while
        ''' a handler is attached.
        ''' </summary>
        Public Event GetDatabaseNameCompleted As System.EventHandler(Of GetDatabaseNameCompletedEventArgs)
        
        Public Event GetServerNameCompleted As System.EventHandler(Of GetServerNameCompletedEventArgs)
        
        ''' <summary>
        ''' Uses the plain AsyncCompletedEventArgs because Dummy returns nothing, so there is no
        ''' Result to expose.
        ''' </summary>
        Public Event DummyCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' Returns the raw reply Message rather than typed data, so the caller must read the body
        ''' itself. A Message body can be read only once; a second read throws.
        ''' </summary>
        Public Function GetDatabaseName() As System.ServiceModel.Channels.Message Implements SAM01600Front.SAM01600StreamingServiceRef.ISAM01600StreamingService.GetDatabaseName
            ' Blocks the calling thread until the reply arrives. Failures in the call are thrown
            ' here rather than returned.
            Return MyBase.Channel.GetDatabaseName
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetDatabaseName(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01600Front.SAM01600StreamingServiceRef.ISAM01600StreamingService.BeginGetDatabaseName
            ' Returns at once. The callback receives the IAsyncResult that has to be handed to
            ' EndGetDatabaseName to get the reply.
            Return MyBase.Channel.BeginGetDatabaseName(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetDatabaseName(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM01600Front.SAM01600StreamingServiceRef.ISAM01600StreamingService.EndGetDatabaseName
            ' Takes the IAsyncResult from the matching BeginGetDatabaseName. Any failure of the
            ' call is thrown from here.
            Return MyBase.Channel.EndGetDatabaseName(result)
        End Function
        
        ''' <summary>
        ''' inValues is ignored because the operation takes no arguments, which is why
        ''' GetDatabaseNameAsync passes Nothing for it.
        ''' </summary>
        Private Function OnBeginGetDatabaseName(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetDatabaseName(callback, asyncState)
        End Function
        
        Private Function OnEndGetDatabaseName(ByVal result As System.IAsyncResult) As Object()
            ' Wraps the single reply so it lands at index 0 of Results, where the completed
            ' event's Result reads it.
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetDatabaseName(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetDatabaseNameCompleted(ByVal state As Object)
            ' When no handler is attached, the reply Message and any error are dropped, and the
            ' Message is never read.
            If (Not (Me.GetDatabaseNameCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its completion details in as state. The cast recovers the
                ' results, error, cancel flag and userState from them.
                Dim e As System.ServiceModel.ClientBase(Of SAM01600Front.SAM01600StreamingServiceRef.ISAM01600StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01600Front.SAM01600StreamingServiceRef.ISAM01600StreamingService).InvokeAsyncCompletedEventArgs)
                ' e.Results is passed on unchanged. When e.Error is set, Result throws instead of
                ' returning it.
                RaiseEvent GetDatabaseNameCompleted(Me, New GetDatabaseNameCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the call with no userState, so UserState in the completed event is Nothing.
        ''' </summary>
        Public Overloads Sub GetDatabaseNameAsync()
            Me.GetDatabaseNameAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back as UserState in GetDatabaseNameCompletedEventArgs. Callers can use
        ''' it to tell overlapping calls apart, since they all raise the same event.
        ''' </summary>
        Public Overloads Sub GetDatabaseNameAsync(ByVal userState As Object)
            ' Each of the three delegates is created once, on the first call. Later calls reuse
            ' the stored delegate instead of building a new one.
            If (Me.onBeginGetDatabaseNameDelegate Is Nothing) Then
                Me.onBeginGetDatabaseNameDelegate = AddressOf Me.OnBeginGetDatabaseName
            End If
            If (Me.onEndGetDatabaseNameDelegate Is Nothing) Then
                Me.onEndGetDatabaseNameDelegate = AddressOf Me.OnEndGetDatabaseName
            End If
            If (Me.onGetDatabaseNameCompletedDelegate Is Nothing) Then
                Me.onGetDatabaseNameCompletedDelegate = AddressOf Me.OnGetDatabaseNameCompleted
            End If
            ' The completion runs on the synchronization context captured here, so a UI-thread
            ' caller gets its handler on the UI thread.
            MyBase.InvokeAsync(Me.onBeginGetDatabaseNameDelegate, Nothing, Me.onEndGetDatabaseNameDelegate, Me.onGetDatabaseNameCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Like GetDatabaseName, this returns an untyped Message whose body can be read only once.
        ''' </summary>
        Public Function GetServerName() As System.ServiceModel.Channels.Message Implements SAM01600Front.SAM01600StreamingServiceRef.ISAM01600StreamingService.GetServerName
            ' Blocks until the reply arrives and throws on failure, just as GetDatabaseName does.
            Return MyBase.Channel.GetServerName
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetServerName(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01600Front.SAM01600StreamingServiceRef.ISAM01600StreamingService.BeginGetServerName
            ' Pair this with EndGetServerName, passing it the IAsyncResult returned here.
            Return MyBase.Channel.BeginGetServerName(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetServerName(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM01600Front.SAM01600StreamingServiceRef.ISAM01600StreamingService.EndGetServerName
            Return MyBase.Channel.EndGetServerName(result)
        End Function
        
        ''' <summary>
        ''' No arguments are taken, so inValues is ignored and GetServerNameAsync passes Nothing.
        ''' </summary>
        Private Function OnBeginGetServerName(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetServerName(callback, asyncState)
        End Function
        
        Private Function OnEndGetServerName(ByVal result As System.IAsyncResult) As Object()
            ' Index 0 here is what GetServerNameCompletedEventArgs.Result reads.
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetServerName(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetServerNameCompleted(ByVal state As Object)
            ' When no handler is attached, the reply and any error are dropped.
            If (Not (Me.GetServerNameCompletedEvent) Is Nothing) Then
                ' Recovers the InvokeAsync completion details from state, the same way
                ' OnGetDatabaseNameCompleted does.
                Dim e As System.ServiceModel.ClientBase(Of SAM01600Front.SAM01600StreamingServiceRef.ISAM01600StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01600Front.SAM01600StreamingServiceRef.ISAM01600StreamingService).InvokeAsyncCompletedEventArgs)
                ' e.Results is passed on unchanged, so GetServerNameCompletedEventArgs.Result can
                ' read index 0 or rethrow e.Error.
                RaiseEvent GetServerNameCompleted(Me, New GetServerNameCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetServerNameAsync()
            Me.GetServerNameAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back as UserState in GetServerNameCompletedEventArgs. The three
        ''' delegates below are created on the first call and then reused.
        ''' </summary>
        Public Overloads Sub GetServerNameAsync(ByVal userState As Object)
            If (Me.onBeginGetServerNameDelegate Is Nothing) Then
                Me.onBeginGetServerNameDelegate = AddressOf Me.OnBeginGetServerName
            End If
            If (Me.onEndGetServerNameDelegate Is Nothing) Then
                Me.onEndGetServerNameDelegate = AddressOf Me.OnEndGetServerName
            End If
            If (Me.onGetServerNameCompletedDelegate Is Nothing) Then
                Me.onGetServerNameCompletedDelegate = AddressOf Me.OnGetServerNameCompleted
            End If
            ' Passes Nothing as inValues because OnBeginGetServerName takes no arguments from it.
            MyBase.InvokeAsync(Me.onBeginGetServerNameDelegate, Nothing, Me.onEndGetServerNameDelegate, Me.onGetServerNameCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' This is the only operation here whose signature uses DatabaseDTO and ServerDTO.
        ''' </summary>
        Public Sub Dummy(ByVal poPar2 As System.Collections.Generic.List(Of SAM01600Front.SAM01600StreamingServiceRef.DatabaseDTO), ByVal poPar3 As System.Collections.Generic.List(Of SAM01600Front.SAM01600StreamingServiceRef.ServerDTO)) Implements SAM01600Front.SAM01600StreamingServiceRef.ISAM01600StreamingService.Dummy
            ' Sends both lists to the service and blocks until the call returns. No value comes
            ' back, but a failure is still thrown.
            MyBase.Channel.Dummy(poPar2, poPar3)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDummy(ByVal poPar2 As System.Collections.Generic.List(Of SAM01600Front.SAM01600StreamingServiceRef.DatabaseDTO), ByVal poPar3 As System.Collections.Generic.List(Of SAM01600Front.SAM01600StreamingServiceRef.ServerDTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01600Front.SAM01600StreamingServiceRef.ISAM01600StreamingService.BeginDummy
            ' The lists are handed straight to the channel, and the callback is invoked when the
            ' call finishes.
            Return MyBase.Channel.BeginDummy(poPar2, poPar3, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndDummy(ByVal result As System.IAsyncResult) Implements SAM01600Front.SAM01600StreamingServiceRef.ISAM01600StreamingService.EndDummy
            ' Returns no data. It still has to be called with the IAsyncResult from BeginDummy so
            ' that any failure of the call is thrown.
            MyBase.Channel.EndDummy(result)
        End Sub
        
        Private Function OnBeginDummy(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Indexes 0 and 1 follow the order of the array built in DummyAsync. Swapping either
            ' side makes these casts throw InvalidCastException.
            Dim poPar2 As System.Collections.Generic.List(Of SAM01600Front.SAM01600StreamingServiceRef.DatabaseDTO) = CType(inValues(0),System.Collections.Generic.List(Of SAM01600Front.SAM01600StreamingServiceRef.DatabaseDTO))
            Dim poPar3 As System.Collections.Generic.List(Of SAM01600Front.SAM01600StreamingServiceRef.ServerDTO) = CType(inValues(1),System.Collections.Generic.List(Of SAM01600Front.SAM01600StreamingServiceRef.ServerDTO))
            ' Passes the unpacked lists to BeginDummy, which is the same path a direct Begin
            ' caller takes.
            Return Me.BeginDummy(poPar2, poPar3, callback, asyncState)
        End Function
        
        Private Function OnEndDummy(ByVal result As System.IAsyncResult) As Object()
            ' Dummy has no result. EndDummy is still called so that a fault reaches the completed
            ' event's Error.
            Me.EndDummy(result)
            ' Returning Nothing is fine because OnDummyCompleted never reads e.Results.
            Return Nothing
        End Function
        
        Private Sub OnDummyCompleted(ByVal state As Object)
            ' When no handler is attached, the completion, errors included, is dropped.
            If (Not (Me.DummyCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01600Front.SAM01600StreamingServiceRef.ISAM01600StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01600Front.SAM01600StreamingServiceRef.ISAM01600StreamingService).InvokeAsyncCompletedEventArgs)
                ' Only Error, Cancelled and UserState are forwarded. Handlers should check Error
                ' to learn whether the call failed.
                RaiseEvent DummyCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts Dummy with no userState, so UserState in DummyCompleted is Nothing.
        ''' </summary>
        Public Overloads Sub DummyAsync(ByVal poPar2 As System.Collections.Generic.List(Of SAM01600Front.SAM01600StreamingServiceRef.DatabaseDTO), ByVal poPar3 As System.Collections.Generic.List(Of SAM01600Front.SAM01600StreamingServiceRef.ServerDTO))
            Me.DummyAsync(poPar2, poPar3, Nothing)
        End Sub
        
        ''' <summary>
        ''' The two lists are packed in order into the inValues array that OnBeginDummy unpacks.
        ''' userState comes back in DummyCompleted.
        ''' </summary>
        Public Overloads Sub DummyAsync(ByVal poPar2 As System.Collections.Generic.List(Of SAM01600Front.SAM01600StreamingServiceRef.DatabaseDTO), ByVal poPar3 As System.Collections.Generic.List(Of SAM01600Front.SAM01600StreamingServiceRef.ServerDTO), ByVal userState As Object)
            If (Me.onBeginDummyDelegate Is Nothing) Then
                Me.onBeginDummyDelegate = AddressOf Me.OnBeginDummy
            End If
            If (Me.onEndDummyDelegate Is Nothing) Then
                Me.onEndDummyDelegate = AddressOf Me.OnEndDummy
            End If
            If (Me.onDummyCompletedDelegate Is Nothing) Then
                Me.onDummyCompletedDelegate = AddressOf Me.OnDummyCompleted
            End If
            ' The completion is posted to the synchronization context current at this call, as in
            ' the other Async methods.
            MyBase.InvokeAsync(Me.onBeginDummyDelegate, New Object() {poPar2, poPar3}, Me.onEndDummyDelegate, Me.onDummyCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
