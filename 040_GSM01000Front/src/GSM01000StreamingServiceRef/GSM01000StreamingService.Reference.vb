' Client-side WCF proxy types for the streaming service contract IGSM01000StreamingService: data
' contracts that mirror the service's serialized types, typed completion arguments, and the client
' class. GSM01000TransProfileDTO and R_DTOBase are matched to the wire format by the Name and
' Namespace in their DataContract attributes, not by their CLR names. Four get operations return a
' raw System.ServiceModel.Channels.Message that the caller must read, and Dummy is the only
' operation whose signature carries GSM01000TransProfileDTO. Each operation can be called three
' ways on GSM01000StreamingServiceClient: synchronously through ClientBase.Channel, as a Begin/End
' pair, or as an event-based Async call that goes through ClientBase.InvokeAsync and ends in a
' per-operation Completed event.
Imports System.Runtime.Serialization

Namespace GSM01000StreamingServiceRef
    
    ''' <summary>
    ''' Maps to the contract "GSM01000TransProfileDTO" in the GSM01000Back data contract namespace,
    ''' so the class can be renamed freely but changing Name or Namespace stops it matching what the
    ''' service sends. Through R_DTOBase it also keeps any elements the service adds that this class
    ''' does not declare.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GSM01000TransProfileDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM01000Back")>  _
    Public Class GSM01000TransProfileDTO
        Inherits GSM01000Front.GSM01000StreamingServiceRef.R_DTOBase
        
        ''' <summary>
        ''' The backing fields carry no DataMember attribute, so DataContractSerializer ignores them
        ''' and reads and writes only the attributed properties below.
        ''' </summary>
        Private _cModuleIdField As String
        
        Private _cModuleNameField As String
        
        Private _cTransactionCodeField As String
        
        Private _cTransactionNameField As String
        
        ''' <summary>
        ''' The property name is the element name on the wire. With no Order set, members are
        ''' serialized alphabetically after the base-class members. IsRequired makes deserialization
        ''' throw when the element is absent, although a Nothing value is still written as a nil
        ''' element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cModuleId() As String
            Get
                Return Me._cModuleIdField
            End Get
            Set
                Me._cModuleIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Required like the other members: a reply that lacks this element fails deserialization
        ''' for the whole object.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cModuleName() As String
            Get
                Return Me._cModuleNameField
            End Get
            Set
                Me._cModuleNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Required member. Its wire name, "_cTransactionCode", is the property name including the
        ''' leading underscore.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cTransactionCode() As String
            Get
                Return Me._cTransactionCodeField
            End Get
            Set
                Me._cTransactionCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Required member, written as a nil element when left as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cTransactionName() As String
            Get
                Return Me._cTransactionNameField
            End Get
            Set
                Me._cTransactionNameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The KnownType attribute lets the serializer resolve a GSM01000TransProfileDTO that arrives
    ''' where an R_DTOBase is declared. Without it, such data fails to deserialize as the derived
    ''' type. IExtensibleDataObject holds unrecognised elements so that they are written back when
    ''' the object is sent again.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GSM01000Front.GSM01000StreamingServiceRef.GSM01000TransProfileDTO))>  _
    Public Class R_DTOBase
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' NonSerialized keeps this field out of formatter-based serialization, which
        ''' SerializableAttribute enables on the class. Extension data therefore round-trips only
        ''' through the data contract path.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Browsable(false) hides the property from property grids and designers. It stays fully
        ''' usable from code.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
    End Class
End Namespace

Namespace GSM01000StreamingServiceRef
    
    ''' <summary>
    ''' Wraps the results array that InvokeAsync collects for getTransProfile, together with the
    ''' error, cancellation flag and caller's user state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class getTransProfileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array that OnEndgetTransProfile built. It is Nothing when the call failed
        ''' before that method returned.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary throws when the call was cancelled, or wraps and rethrows
        ''' Error when it failed. Handlers should therefore check Error and Cancelled before reading
        ''' Result.
        ''' </summary>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 0 is the only slot, because OnEndgetTransProfile always returns a
                ' one-element array holding the reply Message.
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getListDepartmentAsync, built by OngetListDepartmentCompleted from
    ''' the InvokeAsync results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class getListDepartmentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws instead of returning when the call failed or was cancelled, through
        ''' RaiseExceptionIfNecessary.
        ''' </summary>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                Me.RaiseExceptionIfNecessary
                ' Reads the single element that OnEndgetListDepartment packed.
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getComboPropertyListAsync, in the same form as the other get
    ''' operations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class getComboPropertyListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Read this only after checking Error and Cancelled, because the getter rethrows the
        ''' failure.
        ''' </summary>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0 comes from the one-element array returned by OnEndgetComboPropertyList.
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getComboDelimeterListAsync.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class getComboDelimeterListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The getter rethrows a failure or cancellation before it touches the results array.
        ''' </summary>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the Message that OnEndgetComboDelimeterList placed at index 0.
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The class inherits channel creation, opening and closing from ClientBase and implements the
    ''' contract by forwarding each call to Channel. Async calls go through InvokeAsync, which calls
    ''' the private OnBegin method, then the OnEnd method, then posts the OnCompleted method back to
    ''' the synchronization context captured at the call, such as a UI thread.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GSM01000StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of GSM01000Front.GSM01000StreamingServiceRef.IGSM01000StreamingService)
        Implements IGSM01000StreamingService
        
        ''' <summary>
        ''' The Begin, End and Completed delegate fields for each operation start as Nothing. The
        ''' operation's Async method creates them on its first call and reuses them for later calls.
        ''' </summary>
        Private onBegingetTransProfileDelegate As BeginOperationDelegate
        
        Private onEndgetTransProfileDelegate As EndOperationDelegate
        
        Private ongetTransProfileCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetListDepartmentDelegate As BeginOperationDelegate
        
        Private onEndgetListDepartmentDelegate As EndOperationDelegate
        
        Private ongetListDepartmentCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginDummyDelegate As BeginOperationDelegate
        
        Private onEndDummyDelegate As EndOperationDelegate
        
        Private onDummyCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetComboPropertyListDelegate As BeginOperationDelegate
        
        Private onEndgetComboPropertyListDelegate As EndOperationDelegate
        
        Private ongetComboPropertyListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetComboDelimeterListDelegate As BeginOperationDelegate
        
        Private onEndgetComboDelimeterListDelegate As EndOperationDelegate
        
        Private ongetComboDelimeterListCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The parameterless constructor uses the endpoint configured for this contract in the
        ''' application configuration.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a named endpoint element from the configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes its binding and settings from the named configuration endpoint but overrides the
        ''' address with the given URI string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but takes an EndpointAddress, which can also carry identity
        ''' and headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code from a binding and address, with no configuration
        ''' file.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised only for calls started with getTransProfileAsync; the synchronous and Begin/End
        ''' forms never raise it.
        ''' </summary>
        Public Event getTransProfileCompleted As System.EventHandler(Of getTransProfileCompletedEventArgs)
        
        Public Event getListDepartmentCompleted As System.EventHandler(Of getListDepartmentCompletedEventArgs)
        
        ''' <summary>
        ''' DummyCompleted uses plain AsyncCompletedEventArgs because the operation returns no
        ''' value.
        ''' </summary>
        Public Event DummyCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event getComboPropertyListCompleted As System.EventHandler(Of getComboPropertyListCompletedEventArgs)
        
        Public Event getComboDelimeterListCompleted As System.EventHandler(Of getComboDelimeterListCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks until the reply arrives and returns the Message unread. The caller must read or
        ''' close it, and its body can be read only once.
        ''' </summary>
        Public Function getTransProfile() As System.ServiceModel.Channels.Message Implements IGSM01000StreamingService.getTransProfile
            Return MyBase.Channel.getTransProfile
        End Function
        
        ''' <summary>
        ''' The Begin/End pair follows the IAsyncResult pattern. Every BegingetTransProfile call
        ''' needs a matching EndgetTransProfile call to get the reply or observe a fault.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetTransProfile(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01000StreamingService.BegingetTransProfile
            Return MyBase.Channel.BegingetTransProfile(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetTransProfile(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements IGSM01000StreamingService.EndgetTransProfile
            Return MyBase.Channel.EndgetTransProfile(result)
        End Function
        
        ''' <summary>
        ''' inValues is ignored because the operation takes no parameters; getTransProfileAsync
        ''' passes Nothing for it.
        ''' </summary>
        Private Function OnBegingetTransProfile(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetTransProfile(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Calling EndgetTransProfile here rethrows any fault. InvokeAsync catches it and reports
        ''' it as Error in the completion arguments.
        ''' </summary>
        Private Function OnEndgetTransProfile(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetTransProfile(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs on the captured synchronization context. getTransProfileCompletedEvent is the
        ''' backing field behind the event. With no subscriber, nothing is raised and the reply,
        ''' including any error, is dropped.
        ''' </summary>
        Private Sub OngetTransProfileCompleted(ByVal state As Object)
            If (Not (Me.getTransProfileCompletedEvent) Is Nothing) Then
                ' The state is the InvokeAsyncCompletedEventArgs that InvokeAsync builds, holding
                ' the array from OnEndgetTransProfile.
                Dim e As System.ServiceModel.ClientBase(Of GSM01000Front.GSM01000StreamingServiceRef.IGSM01000StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM01000Front.GSM01000StreamingServiceRef.IGSM01000StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getTransProfileCompleted(Me, New getTransProfileCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as the user state. A second call of this overload while one is still
        ''' running cannot be told apart from the first in the handler.
        ''' </summary>
        Public Overloads Sub getTransProfileAsync()
            Me.getTransProfileAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The user state passes unchanged to getTransProfileCompletedEventArgs.UserState and can
        ''' be used to match a completion to the call that started it.
        ''' </summary>
        Public Overloads Sub getTransProfileAsync(ByVal userState As Object)
            If (Me.onBegingetTransProfileDelegate Is Nothing) Then
                Me.onBegingetTransProfileDelegate = AddressOf Me.OnBegingetTransProfile
            End If
            If (Me.onEndgetTransProfileDelegate Is Nothing) Then
                Me.onEndgetTransProfileDelegate = AddressOf Me.OnEndgetTransProfile
            End If
            If (Me.ongetTransProfileCompletedDelegate Is Nothing) Then
                Me.ongetTransProfileCompletedDelegate = AddressOf Me.OngetTransProfileCompleted
            End If
            ' Nothing is passed as inValues because the operation has no parameters.
            MyBase.InvokeAsync(Me.onBegingetTransProfileDelegate, Nothing, Me.onEndgetTransProfileDelegate, Me.ongetTransProfileCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous call that returns the department list reply as a Message the caller must
        ''' read.
        ''' </summary>
        Public Function getListDepartment() As System.ServiceModel.Channels.Message Implements IGSM01000StreamingService.getListDepartment
            Return MyBase.Channel.getListDepartment
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetListDepartment(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01000StreamingService.BegingetListDepartment
            Return MyBase.Channel.BegingetListDepartment(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetListDepartment(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements IGSM01000StreamingService.EndgetListDepartment
            Return MyBase.Channel.EndgetListDepartment(result)
        End Function
        
        ''' <summary>
        ''' Ignores inValues because getListDepartmentAsync passes Nothing.
        ''' </summary>
        Private Function OnBegingetListDepartment(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetListDepartment(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the reply into a one-element array, which
        ''' getListDepartmentCompletedEventArgs.Result reads at index 0.
        ''' </summary>
        Private Function OnEndgetListDepartment(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetListDepartment(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises getListDepartmentCompleted only when a handler is attached. Otherwise the result
        ''' and any error are dropped.
        ''' </summary>
        Private Sub OngetListDepartmentCompleted(ByVal state As Object)
            If (Not (Me.getListDepartmentCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM01000Front.GSM01000StreamingServiceRef.IGSM01000StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM01000Front.GSM01000StreamingServiceRef.IGSM01000StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getListDepartmentCompleted(Me, New getListDepartmentCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getListDepartmentAsync()
            Me.getListDepartmentAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the three delegates on first use, then starts the call. Completion arrives
        ''' through getListDepartmentCompleted.
        ''' </summary>
        Public Overloads Sub getListDepartmentAsync(ByVal userState As Object)
            If (Me.onBegingetListDepartmentDelegate Is Nothing) Then
                Me.onBegingetListDepartmentDelegate = AddressOf Me.OnBegingetListDepartment
            End If
            If (Me.onEndgetListDepartmentDelegate Is Nothing) Then
                Me.onEndgetListDepartmentDelegate = AddressOf Me.OnEndgetListDepartment
            End If
            If (Me.ongetListDepartmentCompletedDelegate Is Nothing) Then
                Me.ongetListDepartmentCompletedDelegate = AddressOf Me.OngetListDepartmentCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetListDepartmentDelegate, Nothing, Me.onEndgetListDepartmentDelegate, Me.ongetListDepartmentCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' The only operation that sends data. It passes the list of GSM01000TransProfileDTO to the
        ''' service and returns nothing, but it still waits for the call to finish.
        ''' </summary>
        Public Sub Dummy(ByVal poPar1 As System.Collections.Generic.List(Of GSM01000Front.GSM01000StreamingServiceRef.GSM01000TransProfileDTO)) Implements IGSM01000StreamingService.Dummy
            MyBase.Channel.Dummy(poPar1)
        End Sub
        
        ''' <summary>
        ''' The Begin form takes the list ahead of the usual callback and state arguments.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDummy(ByVal poPar1 As System.Collections.Generic.List(Of GSM01000Front.GSM01000StreamingServiceRef.GSM01000TransProfileDTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01000StreamingService.BeginDummy
            Return MyBase.Channel.BeginDummy(poPar1, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndDummy(ByVal result As System.IAsyncResult) Implements IGSM01000StreamingService.EndDummy
            MyBase.Channel.EndDummy(result)
        End Sub
        
        Private Function OnBeginDummy(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Casts back the list that DummyAsync placed at index 0 of inValues. The two sides
            ' must agree on that position.
            Dim poPar1 As System.Collections.Generic.List(Of GSM01000Front.GSM01000StreamingServiceRef.GSM01000TransProfileDTO) = CType(inValues(0),System.Collections.Generic.List(Of GSM01000Front.GSM01000StreamingServiceRef.GSM01000TransProfileDTO))
            Return Me.BeginDummy(poPar1, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Calling EndDummy is still needed, even with no return value, so that a fault surfaces as
        ''' Error.
        ''' </summary>
        Private Function OnEndDummy(ByVal result As System.IAsyncResult) As Object()
            Me.EndDummy(result)
            ' Returns Nothing because there is no result. OnDummyCompleted never reads Results.
            Return Nothing
        End Function
        
        Private Sub OnDummyCompleted(ByVal state As Object)
            If (Not (Me.DummyCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM01000Front.GSM01000StreamingServiceRef.IGSM01000StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM01000Front.GSM01000StreamingServiceRef.IGSM01000StreamingService).InvokeAsyncCompletedEventArgs)
                ' The event arguments carry only the error, cancellation flag and user state;
                ' there is no Result property.
                RaiseEvent DummyCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub DummyAsync(ByVal poPar1 As System.Collections.Generic.List(Of GSM01000Front.GSM01000StreamingServiceRef.GSM01000TransProfileDTO))
            Me.DummyAsync(poPar1, Nothing)
        End Sub
        
        ''' <summary>
        ''' The list is held by reference until OnBeginDummy runs, so changes made to it right after
        ''' this call may or may not be sent.
        ''' </summary>
        Public Overloads Sub DummyAsync(ByVal poPar1 As System.Collections.Generic.List(Of GSM01000Front.GSM01000StreamingServiceRef.GSM01000TransProfileDTO), ByVal userState As Object)
            If (Me.onBeginDummyDelegate Is Nothing) Then
                Me.onBeginDummyDelegate = AddressOf Me.OnBeginDummy
            End If
            If (Me.onEndDummyDelegate Is Nothing) Then
                Me.onEndDummyDelegate = AddressOf Me.OnEndDummy
            End If
            If (Me.onDummyCompletedDelegate Is Nothing) Then
                Me.onDummyCompletedDelegate = AddressOf Me.OnDummyCompleted
            End If
            ' Packs poPar1 as the single input value that OnBeginDummy reads back at index 0.
            MyBase.InvokeAsync(Me.onBeginDummyDelegate, New Object() {poPar1}, Me.onEndDummyDelegate, Me.onDummyCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous call that returns the property combo list as a Message to be read once.
        ''' </summary>
        Public Function getComboPropertyList() As System.ServiceModel.Channels.Message Implements IGSM01000StreamingService.getComboPropertyList
            Return MyBase.Channel.getComboPropertyList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetComboPropertyList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01000StreamingService.BegingetComboPropertyList
            Return MyBase.Channel.BegingetComboPropertyList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetComboPropertyList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements IGSM01000StreamingService.EndgetComboPropertyList
            Return MyBase.Channel.EndgetComboPropertyList(result)
        End Function
        
        ''' <summary>
        ''' Ignores inValues because the operation takes no parameters.
        ''' </summary>
        Private Function OnBegingetComboPropertyList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetComboPropertyList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the reply for getComboPropertyListCompletedEventArgs, which reads index 0.
        ''' </summary>
        Private Function OnEndgetComboPropertyList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetComboPropertyList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises the event only when a handler is attached; otherwise the result is discarded.
        ''' </summary>
        Private Sub OngetComboPropertyListCompleted(ByVal state As Object)
            If (Not (Me.getComboPropertyListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM01000Front.GSM01000StreamingServiceRef.IGSM01000StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM01000Front.GSM01000StreamingServiceRef.IGSM01000StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getComboPropertyListCompleted(Me, New getComboPropertyListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getComboPropertyListAsync()
            Me.getComboPropertyListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the delegates for this operation, then hands them to InvokeAsync.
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
        
        ''' <summary>
        ''' Synchronous call that returns the delimiter combo list as a raw Message.
        ''' </summary>
        Public Function getComboDelimeterList() As System.ServiceModel.Channels.Message Implements IGSM01000StreamingService.getComboDelimeterList
            Return MyBase.Channel.getComboDelimeterList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetComboDelimeterList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01000StreamingService.BegingetComboDelimeterList
            Return MyBase.Channel.BegingetComboDelimeterList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetComboDelimeterList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements IGSM01000StreamingService.EndgetComboDelimeterList
            Return MyBase.Channel.EndgetComboDelimeterList(result)
        End Function
        
        ''' <summary>
        ''' Forwards to the Begin method. No inputs are unpacked because getComboDelimeterListAsync
        ''' passes Nothing.
        ''' </summary>
        Private Function OnBegingetComboDelimeterList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetComboDelimeterList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns a one-element array, matching the index that
        ''' getComboDelimeterListCompletedEventArgs.Result reads.
        ''' </summary>
        Private Function OnEndgetComboDelimeterList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetComboDelimeterList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Converts the InvokeAsync state into typed arguments, but only when someone is
        ''' subscribed.
        ''' </summary>
        Private Sub OngetComboDelimeterListCompleted(ByVal state As Object)
            If (Not (Me.getComboDelimeterListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of GSM01000Front.GSM01000StreamingServiceRef.IGSM01000StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of GSM01000Front.GSM01000StreamingServiceRef.IGSM01000StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getComboDelimeterListCompleted(Me, New getComboDelimeterListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getComboDelimeterListAsync()
            Me.getComboDelimeterListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other Async methods: create the delegates once, then start the call
        ''' with no input values.
        ''' </summary>
        Public Overloads Sub getComboDelimeterListAsync(ByVal userState As Object)
            If (Me.onBegingetComboDelimeterListDelegate Is Nothing) Then
                Me.onBegingetComboDelimeterListDelegate = AddressOf Me.OnBegingetComboDelimeterList
            End If
            If (Me.onEndgetComboDelimeterListDelegate Is Nothing) Then
                Me.onEndgetComboDelimeterListDelegate = AddressOf Me.OnEndgetComboDelimeterList
            End If
            If (Me.ongetComboDelimeterListCompletedDelegate Is Nothing) Then
                Me.ongetComboDelimeterListCompletedDelegate = AddressOf Me.OngetComboDelimeterListCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetComboDelimeterListDelegate, Nothing, Me.onEndgetComboDelimeterListDelegate, Me.ongetComboDelimeterListCompletedDelegate, userState)
        End Sub
        
    End Class
    
End Namespace
