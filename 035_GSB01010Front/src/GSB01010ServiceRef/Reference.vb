' Defines the client side of a WCF contract with two operations, ValidateProperty and
' SynchronizeProcess, each offered as a blocking call, a Begin/End pair and an event-based Async
' method. GSB01010DTO is the data contract that SynchronizeProcess sends. Its five string members
' are all required, and members the service sends that this class does not know are kept in
' ExtensionData, so they survive a round trip. Every client method forwards to ClientBase.Channel.
' The Async methods go through ClientBase.InvokeAsync, which calls the private OnBegin and OnEnd
' adapters and then the OnCompleted handler that raises the public Completed event.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace GSB01010ServiceRef
    
    ''' <summary>
    ''' Serialized under the contract name and namespace given in the attribute rather than the
    ''' class name, so renaming the class leaves the wire shape unchanged, but editing Name or
    ''' Namespace stops it matching what the service expects.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GSB01010DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSB01010Back")>  _
    Public Class GSB01010DTO
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Holds members the data contract serializer read but had no property for; NonSerialized
        ''' keeps it out of binary serialization, which the Serializable attribute would otherwise
        ''' include.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private _CCOMPANY_IDField As String
        
        Private _CDATA_CODEField As String
        
        Private _CDATA_DESCField As String
        
        Private _CLANG_IDField As String
        
        Private _CUSER_IDField As String
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes deserialization throw when this member is missing from the message, but
        ''' a Nothing value is still written as an explicit nil element; with no Order set, members
        ''' go on the wire in alphabetical order of name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CCOMPANY_ID() As String
            Get
                Return Me._CCOMPANY_IDField
            End Get
            Set
                Me._CCOMPANY_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CDATA_CODE() As String
            Get
                Return Me._CDATA_CODEField
            End Get
            Set
                Me._CDATA_CODEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CDATA_DESC() As String
            Get
                Return Me._CDATA_DESCField
            End Get
            Set
                Me._CDATA_DESCField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CLANG_ID() As String
            Get
                Return Me._CLANG_IDField
            End Get
            Set
                Me._CLANG_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CUSER_ID() As String
            Get
                Return Me._CUSER_IDField
            End Get
            Set
                Me._CUSER_IDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Each operation appears as a synchronous method and as a Begin/End pair with the same Action
    ''' and ReplyAction, which is how WCF treats them as one operation; the fault contract lets an
    ''' R_ServiceExceptions fault reach the caller as FaultException(Of R_ServiceExceptions).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSB01010ServiceRef.IGSB01010Service")>  _
    Public Interface IGSB01010Service
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSB01010Service/ValidateProperty", ReplyAction:="http://tempuri.org/IGSB01010Service/ValidatePropertyResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSB01010Service/ValidatePropertyR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function ValidateProperty(ByVal pcCompId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSB01010Service/ValidateProperty", ReplyAction:="http://tempuri.org/IGSB01010Service/ValidatePropertyResponse")>  _
        Function BeginValidateProperty(ByVal pcCompId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' End methods carry no attribute; WCF pairs each one with the Begin method of the same
        ''' operation name.
        ''' </summary>
        Function EndValidateProperty(ByVal result As System.IAsyncResult) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSB01010Service/SynchronizeProcess", ReplyAction:="http://tempuri.org/IGSB01010Service/SynchronizeProcessResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSB01010Service/SynchronizeProcessR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub SynchronizeProcess(ByVal poParam As Global.GSB01010Front.GSB01010ServiceRef.GSB01010DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSB01010Service/SynchronizeProcess", ReplyAction:="http://tempuri.org/IGSB01010Service/SynchronizeProcessResponse")>  _
        Function BeginSynchronizeProcess(ByVal poParam As Global.GSB01010Front.GSB01010ServiceRef.GSB01010DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Sub EndSynchronizeProcess(ByVal result As System.IAsyncResult)
    End Interface
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class ValidatePropertyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Output values of the operation; slot 0 holds the returned string, placed there by
        ''' OnEndValidateProperty.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws when the call failed (TargetInvocationException wrapping the error) or
                ' was cancelled (InvalidOperationException), so results is read only after a
                ' successful completion.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GSB01010ServiceClient
        Inherits System.ServiceModel.ClientBase(Of Global.GSB01010Front.GSB01010ServiceRef.IGSB01010Service)
        Implements Global.GSB01010Front.GSB01010ServiceRef.IGSB01010Service
        
        ''' <summary>
        ''' The three delegates for each operation are created on the first Async call and reused
        ''' afterwards, so repeated calls allocate no new delegates.
        ''' </summary>
        Private onBeginValidatePropertyDelegate As BeginOperationDelegate
        
        Private onEndValidatePropertyDelegate As EndOperationDelegate
        
        Private onValidatePropertyCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginSynchronizeProcessDelegate As BeginOperationDelegate
        
        Private onEndSynchronizeProcessDelegate As EndOperationDelegate
        
        Private onSynchronizeProcessCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each constructor passes straight to ClientBase; the forms without a Binding take the
        ''' endpoint from configuration entries for the contract's ConfigurationName.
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
        
        ''' <summary>
        ''' Raised through the SendOrPostCallback that InvokeAsync posts, so handlers run on the
        ''' synchronization context captured when the Async method was called, such as a UI thread.
        ''' </summary>
        Public Event ValidatePropertyCompleted As System.EventHandler(Of ValidatePropertyCompletedEventArgs)
        
        Public Event SynchronizeProcessCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks until the reply arrives; a service fault surfaces here as an exception, not as a
        ''' return value.
        ''' </summary>
        Public Function ValidateProperty(ByVal pcCompId As String) As String Implements Global.GSB01010Front.GSB01010ServiceRef.IGSB01010Service.ValidateProperty
            Return MyBase.Channel.ValidateProperty(pcCompId)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginValidateProperty(ByVal pcCompId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Global.GSB01010Front.GSB01010ServiceRef.IGSB01010Service.BeginValidateProperty
            Return MyBase.Channel.BeginValidateProperty(pcCompId, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndValidateProperty(ByVal result As System.IAsyncResult) As String Implements Global.GSB01010Front.GSB01010ServiceRef.IGSB01010Service.EndValidateProperty
            Return MyBase.Channel.EndValidateProperty(result)
        End Function
        
        ''' <summary>
        ''' Adapter for InvokeAsync that unpacks the argument array built in ValidatePropertyAsync,
        ''' so index 0 must hold the company id string.
        ''' </summary>
        Private Function OnBeginValidateProperty(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim pcCompId As String = CType(inValues(0),String)
            Return Me.BeginValidateProperty(pcCompId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the returned string in a one-element array because InvokeAsync passes outputs as
        ''' objects; ValidatePropertyCompletedEventArgs.Result reads it back from index 0.
        ''' </summary>
        Private Function OnEndValidateProperty(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndValidateProperty(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnValidatePropertyCompleted(ByVal state As Object)
            ' ValidatePropertyCompletedEvent is the backing field VB creates for the event;
            ' checking it skips building event arguments when no handler is attached.
            If (Not (Me.ValidatePropertyCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Global.GSB01010Front.GSB01010ServiceRef.IGSB01010Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Global.GSB01010Front.GSB01010ServiceRef.IGSB01010Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent ValidatePropertyCompleted(Me, New ValidatePropertyCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub ValidatePropertyAsync(ByVal pcCompId As String)
            Me.ValidatePropertyAsync(pcCompId, Nothing)
        End Sub
        
        ''' <summary>
        ''' For example, ValidatePropertyAsync("C1", token) sends {"C1"} through
        ''' OnBeginValidateProperty, receives {result} from OnEndValidateProperty, and raises
        ''' ValidatePropertyCompleted with token as UserState.
        ''' </summary>
        Public Sub ValidatePropertyAsync(ByVal pcCompId As String, ByVal userState As Object)
            If (Me.onBeginValidatePropertyDelegate Is Nothing) Then
                Me.onBeginValidatePropertyDelegate = AddressOf Me.OnBeginValidateProperty
            End If
            If (Me.onEndValidatePropertyDelegate Is Nothing) Then
                Me.onEndValidatePropertyDelegate = AddressOf Me.OnEndValidateProperty
            End If
            If (Me.onValidatePropertyCompletedDelegate Is Nothing) Then
                Me.onValidatePropertyCompletedDelegate = AddressOf Me.OnValidatePropertyCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginValidatePropertyDelegate, New Object() {pcCompId}, Me.onEndValidatePropertyDelegate, Me.onValidatePropertyCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Returns nothing, so completing without an exception is the only success signal.
        ''' </summary>
        Public Sub SynchronizeProcess(ByVal poParam As Global.GSB01010Front.GSB01010ServiceRef.GSB01010DTO) Implements Global.GSB01010Front.GSB01010ServiceRef.IGSB01010Service.SynchronizeProcess
            MyBase.Channel.SynchronizeProcess(poParam)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSynchronizeProcess(ByVal poParam As Global.GSB01010Front.GSB01010ServiceRef.GSB01010DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Global.GSB01010Front.GSB01010ServiceRef.IGSB01010Service.BeginSynchronizeProcess
            Return MyBase.Channel.BeginSynchronizeProcess(poParam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSynchronizeProcess(ByVal result As System.IAsyncResult) Implements Global.GSB01010Front.GSB01010ServiceRef.IGSB01010Service.EndSynchronizeProcess
            MyBase.Channel.EndSynchronizeProcess(result)
        End Sub
        
        Private Function OnBeginSynchronizeProcess(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As GSB01010DTO = CType(inValues(0),GSB01010DTO)
            Return Me.BeginSynchronizeProcess(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The operation has no output, so no results array is built; the completed event therefore
        ''' uses plain AsyncCompletedEventArgs with no Result.
        ''' </summary>
        Private Function OnEndSynchronizeProcess(ByVal result As System.IAsyncResult) As Object()
            Me.EndSynchronizeProcess(result)
            Return Nothing
        End Function
        
        Private Sub OnSynchronizeProcessCompleted(ByVal state As Object)
            If (Not (Me.SynchronizeProcessCompletedEvent) Is Nothing) Then
                ' Error and Cancelled are passed on unchanged, so handlers must check e.Error
                ' themselves because no Result getter will throw for them.
                Dim e As System.ServiceModel.ClientBase(Of Global.GSB01010Front.GSB01010ServiceRef.IGSB01010Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Global.GSB01010Front.GSB01010ServiceRef.IGSB01010Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent SynchronizeProcessCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Sub SynchronizeProcessAsync(ByVal poParam As Global.GSB01010Front.GSB01010ServiceRef.GSB01010DTO)
            Me.SynchronizeProcessAsync(poParam, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same flow as ValidatePropertyAsync, with the DTO as the single element of the argument
        ''' array that OnBeginSynchronizeProcess casts back to GSB01010DTO.
        ''' </summary>
        Public Sub SynchronizeProcessAsync(ByVal poParam As Global.GSB01010Front.GSB01010ServiceRef.GSB01010DTO, ByVal userState As Object)
            If (Me.onBeginSynchronizeProcessDelegate Is Nothing) Then
                Me.onBeginSynchronizeProcessDelegate = AddressOf Me.OnBeginSynchronizeProcess
            End If
            If (Me.onEndSynchronizeProcessDelegate Is Nothing) Then
                Me.onEndSynchronizeProcessDelegate = AddressOf Me.OnEndSynchronizeProcess
            End If
            If (Me.onSynchronizeProcessCompletedDelegate Is Nothing) Then
                Me.onSynchronizeProcessCompletedDelegate = AddressOf Me.OnSynchronizeProcessCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginSynchronizeProcessDelegate, New Object() {poParam}, Me.onEndSynchronizeProcessDelegate, Me.onSynchronizeProcessCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
