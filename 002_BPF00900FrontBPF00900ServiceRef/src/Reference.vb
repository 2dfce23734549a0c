
''' <summary>
''' Defines the client side of a WCF service with three operations. BPF00900DTO is the data contract
''' that carries every request and reply. IBPF00900Service declares each operation twice: once as a
''' blocking call and once as a Begin/End pair that maps to the same message action.
''' BPF00900ServiceClient implements that interface on top of ClientBase and adds an event-based
''' style: each XxxAsync call hands cached delegates to InvokeAsync, which unpacks the argument,
''' runs Begin/End and packs the result. The completion is then raised as an XxxCompleted event
''' whose args class reads that packed result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="BPF00900DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/BPF00900Back"),  _
 System.SerializableAttribute()>  _
Public Class BPF00900DTO
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject
    
    ''' <summary>
    ''' Holds any XML elements in a received message that this class does not declare, so they
    ''' survive if the object is sent back. NonSerialized keeps it out of binary serialization,
    ''' which the Serializable attribute would otherwise apply to every field.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' Each private field backs the public property of the same name minus the Field suffix. The
    ''' data contract serializer reads and writes the properties marked DataMember, not these
    ''' fields.
    ''' </summary>
    Private _CACTIVE_DATEField As String
    
    Private _CAPPROVAL_USERField As String
    
    Private _CCLOSED_DATEField As String
    
    Private _cActionCodeField As String
    
    Private _cActionDetailField As String
    
    Private _cActionUserNameField As String
    
    Private _cBookDateField As String
    
    Private _cCallerField As String
    
    Private _cCompanyIdField As String
    
    Private _cCourseField As String
    
    Private _cCreateByField As String
    
    Private _cCreateDateField As String
    
    Private _cErrorTypeField As String
    
    Private _cOnlineField As String
    
    Private _cProgramCodeField As String
    
    Private _cRequestedByField As String
    
    Private _cTimeField As String
    
    Private _cUserIdField As String
    
    ''' <summary>
    ''' As a value type, this field defaults to the minimum Date rather than Nothing when unset.
    ''' Because its member is required, that minimum value is still written to the wire.
    ''' </summary>
    Private _dCreateDateField As Date
    
    ''' <summary>
    ''' Integer fields default to 0 and are always sent, so the receiver cannot tell an unset page
    ''' number or row count from an explicit zero.
    ''' </summary>
    Private _iPageNoField As Integer
    
    Private _iRowPerpageField As Integer
    
    ''' <summary>
    ''' Boolean fields default to False and, like the others, are always serialized.
    ''' </summary>
    Private _lCaptainField As Boolean
    
    Private _lSuccessField As Boolean
    
    '''<summary>
    '''_CACTIVE_DATE
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CACTIVE_DATE() As String
        Get
            ' Every member has IsRequired:=true, so deserializing a message that lacks any one
            ' element throws instead of leaving the default. With no Order set, the serializer
            ' emits members in ordinal name order, which places the upper-case names such as
            ' _CACTIVE_DATE before the _c names.
            Return Me._CACTIVE_DATEField
        End Get
        Set
            Me._CACTIVE_DATEField = value
        End Set
    End Property
    
    '''<summary>
    '''_CAPPROVAL_USER
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CAPPROVAL_USER() As String
        Get
            Return Me._CAPPROVAL_USERField
        End Get
        Set
            Me._CAPPROVAL_USERField = value
        End Set
    End Property
    
    '''<summary>
    '''_CCLOSED_DATE
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CCLOSED_DATE() As String
        Get
            Return Me._CCLOSED_DATEField
        End Get
        Set
            Me._CCLOSED_DATEField = value
        End Set
    End Property
    
    '''<summary>
    '''_cActionCode
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cActionCode() As String
        Get
            Return Me._cActionCodeField
        End Get
        Set
            Me._cActionCodeField = value
        End Set
    End Property
    
    '''<summary>
    '''_cActionDetail
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cActionDetail() As String
        Get
            Return Me._cActionDetailField
        End Get
        Set
            Me._cActionDetailField = value
        End Set
    End Property
    
    '''<summary>
    '''_cActionUserName
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cActionUserName() As String
        Get
            Return Me._cActionUserNameField
        End Get
        Set
            Me._cActionUserNameField = value
        End Set
    End Property
    
    '''<summary>
    '''_cBookDate
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cBookDate() As String
        Get
            Return Me._cBookDateField
        End Get
        Set
            Me._cBookDateField = value
        End Set
    End Property
    
    '''<summary>
    '''_cCaller
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cCaller() As String
        Get
            Return Me._cCallerField
        End Get
        Set
            Me._cCallerField = value
        End Set
    End Property
    
    '''<summary>
    '''_cCompanyId
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cCompanyId() As String
        Get
            Return Me._cCompanyIdField
        End Get
        Set
            Me._cCompanyIdField = value
        End Set
    End Property
    
    '''<summary>
    '''_cCourse
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cCourse() As String
        Get
            Return Me._cCourseField
        End Get
        Set
            Me._cCourseField = value
        End Set
    End Property
    
    '''<summary>
    '''_cCreateBy
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cCreateBy() As String
        Get
            Return Me._cCreateByField
        End Get
        Set
            Me._cCreateByField = value
        End Set
    End Property
    
    '''<summary>
    '''_cCreateDate
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cCreateDate() As String
        Get
            Return Me._cCreateDateField
        End Get
        Set
            Me._cCreateDateField = value
        End Set
    End Property
    
    '''<summary>
    '''_cErrorType
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cErrorType() As String
        Get
            Return Me._cErrorTypeField
        End Get
        Set
            Me._cErrorTypeField = value
        End Set
    End Property
    
    '''<summary>
    '''_cOnline
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cOnline() As String
        Get
            Return Me._cOnlineField
        End Get
        Set
            Me._cOnlineField = value
        End Set
    End Property
    
    '''<summary>
    '''_cProgramCode
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cProgramCode() As String
        Get
            Return Me._cProgramCodeField
        End Get
        Set
            Me._cProgramCodeField = value
        End Set
    End Property
    
    '''<summary>
    '''_cRequestedBy
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cRequestedBy() As String
        Get
            Return Me._cRequestedByField
        End Get
        Set
            Me._cRequestedByField = value
        End Set
    End Property
    
    '''<summary>
    '''_cTime
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cTime() As String
        Get
            Return Me._cTimeField
        End Get
        Set
            Me._cTimeField = value
        End Set
    End Property
    
    '''<summary>
    '''_cUserId
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cUserId() As String
        Get
            Return Me._cUserIdField
        End Get
        Set
            Me._cUserIdField = value
        End Set
    End Property
    
    '''<summary>
    '''_dCreateDate
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _dCreateDate() As Date
        Get
            ' A Date member is written in the serializer's date format, while the other date-like
            ' members are plain strings that pass through unchanged.
            Return Me._dCreateDateField
        End Get
        Set
            Me._dCreateDateField = value
        End Set
    End Property
    
    '''<summary>
    '''_iPageNo
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _iPageNo() As Integer
        Get
            Return Me._iPageNoField
        End Get
        Set
            Me._iPageNoField = value
        End Set
    End Property
    
    '''<summary>
    '''_iRowPerpage
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _iRowPerpage() As Integer
        Get
            Return Me._iRowPerpageField
        End Get
        Set
            Me._iRowPerpageField = value
        End Set
    End Property
    
    '''<summary>
    '''_lCaptain
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _lCaptain() As Boolean
        Get
            Return Me._lCaptainField
        End Get
        Set
            Me._lCaptainField = value
        End Set
    End Property
    
    '''<summary>
    '''_lSuccess
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _lSuccess() As Boolean
        Get
            Return Me._lSuccessField
        End Get
        Set
            Me._lSuccessField = value
        End Set
    End Property
    
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            ' Implements IExtensibleDataObject so the serializer can store and restore unknown
            ' elements through this property.
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
End Class

''' <summary>
''' ConfigurationName is the contract name that config endpoint entries must use to match this
''' contract. Each operation's Begin variant repeats its Action and ReplyAction, so both styles send
''' the same message. The End members carry no attribute and are paired with their Begin by name.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPF00900ServiceRef.IBPF00900Service")>  _
Public Interface IBPF00900Service
    
    ''' <summary>
    ''' Returns an Integer from the service. The FaultContract means a fault from the service
    ''' arrives as a FaultException(Of R_ServiceExceptions) carrying that detail type.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPF00900Service/captainValidate", ReplyAction:="http://tempuri.org/IBPF00900Service/captainValidateResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPF00900Service/captainValidateR_ServiceExceptionsFault", [Name]:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
    Function captainValidate(ByVal poParam As BPF00900DTO) As Integer
    
    ''' <summary>
    ''' Same operation as captainValidate in the asynchronous pattern. Begin takes the request plus
    ''' a callback and state, and the matching End returns the Integer.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPF00900Service/captainValidate", ReplyAction:="http://tempuri.org/IBPF00900Service/captainValidateResponse")>  _
    Function BegincaptainValidate(ByVal poParam As BPF00900DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    Function EndcaptainValidate(ByVal result As System.IAsyncResult) As Integer
    
    ''' <summary>
    ''' Has no return value but is not one-way, since it has a ReplyAction. The caller therefore
    ''' waits for the reply and still receives faults.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPF00900Service/userValidate", ReplyAction:="http://tempuri.org/IBPF00900Service/userValidateResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPF00900Service/userValidateR_ServiceExceptionsFault", [Name]:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
    Sub userValidate(ByVal poParam As BPF00900DTO)
    
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPF00900Service/userValidate", ReplyAction:="http://tempuri.org/IBPF00900Service/userValidateResponse")>  _
    Function BeginuserValidate(ByVal poParam As BPF00900DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    Sub EnduserValidate(ByVal result As System.IAsyncResult)
    
    ''' <summary>
    ''' Sends a DTO and returns a separate DTO deserialized from the reply, so the argument object
    ''' itself is not updated.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPF00900Service/RSP_GF_GET_ACTIVE_DATE", ReplyAction:="http://tempuri.org/IBPF00900Service/RSP_GF_GET_ACTIVE_DATEResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPF00900Service/RSP_GF_GET_ACTIVE_DATER_ServiceExceptionsF"& _ 
        "ault", [Name]:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
    Function RSP_GF_GET_ACTIVE_DATE(ByVal poParam As BPF00900DTO) As BPF00900DTO
    
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPF00900Service/RSP_GF_GET_ACTIVE_DATE", ReplyAction:="http://tempuri.org/IBPF00900Service/RSP_GF_GET_ACTIVE_DATEResponse")>  _
    Function BeginRSP_GF_GET_ACTIVE_DATE(ByVal poParam As BPF00900DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    Function EndRSP_GF_GET_ACTIVE_DATE(ByVal result As System.IAsyncResult) As BPF00900DTO
End Interface

''' <summary>
''' Event args for captainValidateCompleted. The result lives in an untyped array filled by the
''' client's end delegate and is only exposed through Result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class captainValidateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' The results array, error, cancel flag and user state all come from the
    ''' InvokeAsyncCompletedEventArgs that ClientBase builds.
    ''' </summary>
    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<summary>
    '''Represents the result of an asynchronous operation.
    '''</summary>
    Public ReadOnly Property Result() As Integer
        Get
            ' Throws first if the call failed or was cancelled, wrapping the error in a
            ' TargetInvocationException, so a handler never reads a missing result as if it were
            ' valid.
            Me.RaiseExceptionIfNecessary
            ' Slot 0 holds the boxed Integer that OnEndcaptainValidate placed in a one-element
            ' array. Unboxing it gives the service's return value.
            Return CType(Me.results(0),Integer)
        End Get
    End Property
End Class

''' <summary>
''' Event args for RSP_GF_GET_ACTIVE_DATECompleted, built the same way as the captainValidate args
''' but typed to the DTO reply.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class RSP_GF_GET_ACTIVE_DATECompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<summary>
    '''Represents the result of an asynchronous operation.
    '''</summary>
    Public ReadOnly Property Result() As BPF00900DTO
        Get
            Me.RaiseExceptionIfNecessary
            ' Slot 0 is the DTO returned by EndRSP_GF_GET_ACTIVE_DATE. It can be Nothing if the
            ' reply carried a null object.
            Return CType(Me.results(0),BPF00900DTO)
        End Get
    End Property
End Class

''' <summary>
''' All blocking and Begin/End members forward straight to the ClientBase channel. The XxxAsync
''' members instead route through InvokeAsync, which calls the private OnBegin/OnEnd helpers and
''' then posts OnXxxCompleted.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class BPF00900ServiceClient
    Inherits System.ServiceModel.ClientBase(Of BPF00900Front.BPF00900ServiceRef.IBPF00900Service)
    Implements BPF00900Front.BPF00900ServiceRef.IBPF00900Service
    
    ''' <summary>
    ''' The three delegates per operation are created on first use of the matching XxxAsync call and
    ''' reused for every later call on this client instance.
    ''' </summary>
    Private onBegincaptainValidateDelegate As BeginOperationDelegate
    
    Private onEndcaptainValidateDelegate As EndOperationDelegate
    
    Private oncaptainValidateCompletedDelegate As System.Threading.SendOrPostCallback
    
    Private onBeginuserValidateDelegate As BeginOperationDelegate
    
    Private onEnduserValidateDelegate As EndOperationDelegate
    
    Private onuserValidateCompletedDelegate As System.Threading.SendOrPostCallback
    
    Private onBeginRSP_GF_GET_ACTIVE_DATEDelegate As BeginOperationDelegate
    
    Private onEndRSP_GF_GET_ACTIVE_DATEDelegate As EndOperationDelegate
    
    Private onRSP_GF_GET_ACTIVE_DATECompletedDelegate As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' With no arguments, ClientBase looks up the endpoint in configuration using the contract's
    ''' ConfigurationName, and fails if that lookup does not find exactly one endpoint.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String)
        MyBase.New(endpointConfigurationName)
    End Sub
    
    ''' <summary>
    ''' The address given here replaces the address in the named configuration endpoint.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Builds the endpoint entirely in code, so no configuration entry is needed.
    ''' </summary>
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
    End Sub
    
    Public Event captainValidateCompleted As System.EventHandler(Of captainValidateCompletedEventArgs)
    
    ''' <summary>
    ''' Uses the base AsyncCompletedEventArgs because userValidate returns nothing to expose.
    ''' </summary>
    Public Event userValidateCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
    
    Public Event RSP_GF_GET_ACTIVE_DATECompleted As System.EventHandler(Of RSP_GF_GET_ACTIVE_DATECompletedEventArgs)
    
    Public Function captainValidate(ByVal poParam As BPF00900DTO) As Integer Implements IBPF00900Service.captainValidate
        ' Blocks until the reply arrives. Using Channel opens the client if it is not already
        ' open.
        Return MyBase.Channel.captainValidate(poParam)
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function BegincaptainValidate(ByVal poParam As BPF00900DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPF00900Service.BegincaptainValidate
        Return MyBase.Channel.BegincaptainValidate(poParam, callback, asyncState)
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function EndcaptainValidate(ByVal result As System.IAsyncResult) As Integer Implements IBPF00900Service.EndcaptainValidate
        Return MyBase.Channel.EndcaptainValidate(result)
    End Function
    
    ''' <summary>
    ''' Called by InvokeAsync with the array built in captainValidateAsync, so index 0 is always the
    ''' single DTO argument.
    ''' </summary>
    Private Function OnBegincaptainValidate(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim poParam As BPF00900DTO
        poParam = CType(inValues(0),BPF00900DTO)
        Return Me.BegincaptainValidate(poParam, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Boxes the Integer into a one-element array. That array becomes
    ''' InvokeAsyncCompletedEventArgs.Results and then the results field of
    ''' captainValidateCompletedEventArgs.
    ''' </summary>
    Private Function OnEndcaptainValidate(ByVal result As System.IAsyncResult) As Object()
        Dim retVal As Integer
        retVal = Me.EndcaptainValidate(result)
        Return New Object() {retVal}
    End Function
    
    ''' <summary>
    ''' Runs through the synchronization context that InvokeAsync captured, so a handler can touch
    ''' UI objects on the thread that started the call. captainValidateCompletedEvent is the event's
    ''' hidden backing field, which is Nothing when no handler is attached, so nothing is raised in
    ''' that case.
    ''' </summary>
    Private Sub OncaptainValidateCompleted(ByVal state As Object)
        If (Not (Me.captainValidateCompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of IBPF00900Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IBPF00900Service).InvokeAsyncCompletedEventArgs)
            RaiseEvent captainValidateCompleted(Me, New captainValidateCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Passes Nothing as the user state. Concurrent calls from this overload therefore cannot be
    ''' told apart in the completed handler.
    ''' </summary>
    Public Overloads Sub captainValidateAsync(ByVal poParam As BPF00900DTO)
        Me.captainValidateAsync(poParam, Nothing)
    End Sub
    
    ''' <summary>
    ''' Returns immediately. The outcome, including any fault, is delivered only through
    ''' captainValidateCompleted, so a handler must be attached before calling or the result is
    ''' dropped.
    ''' </summary>
    Public Overloads Sub captainValidateAsync(ByVal poParam As BPF00900DTO, ByVal userState As Object)
        If (Me.onBegincaptainValidateDelegate Is Nothing) Then
            Me.onBegincaptainValidateDelegate = AddressOf Me.OnBegincaptainValidate
        End If
        If (Me.onEndcaptainValidateDelegate Is Nothing) Then
            Me.onEndcaptainValidateDelegate = AddressOf Me.OnEndcaptainValidate
        End If
        If (Me.oncaptainValidateCompletedDelegate Is Nothing) Then
            Me.oncaptainValidateCompletedDelegate = AddressOf Me.OncaptainValidateCompleted
        End If
        ' The argument is wrapped in a one-element array because InvokeAsync passes inputs as
        ' Object(), and OnBegincaptainValidate unwraps slot 0.
        MyBase.InvokeAsync(Me.onBegincaptainValidateDelegate, New Object() {poParam}, Me.onEndcaptainValidateDelegate, Me.oncaptainValidateCompletedDelegate, userState)
    End Sub
    
    ''' <summary>
    ''' Blocks until the service replies. A fault is thrown here even though no value is returned.
    ''' </summary>
    Public Sub userValidate(ByVal poParam As BPF00900DTO) Implements IBPF00900Service.userValidate
        MyBase.Channel.userValidate(poParam)
    End Sub
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function BeginuserValidate(ByVal poParam As BPF00900DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPF00900Service.BeginuserValidate
        Return MyBase.Channel.BeginuserValidate(poParam, callback, asyncState)
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Sub EnduserValidate(ByVal result As System.IAsyncResult) Implements IBPF00900Service.EnduserValidate
        MyBase.Channel.EnduserValidate(result)
    End Sub
    
    Private Function OnBeginuserValidate(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim poParam As BPF00900DTO
        poParam = CType(inValues(0),BPF00900DTO)
        Return Me.BeginuserValidate(poParam, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns Nothing because there is no result. OnuserValidateCompleted never reads Results, so
    ''' the missing array is harmless.
    ''' </summary>
    Private Function OnEnduserValidate(ByVal result As System.IAsyncResult) As Object()
        Me.EnduserValidate(result)
        Return Nothing
    End Function
    
    Private Sub OnuserValidateCompleted(ByVal state As Object)
        If (Not (Me.userValidateCompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of IBPF00900Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IBPF00900Service).InvokeAsyncCompletedEventArgs)
            ' Only the error, cancel flag and user state are passed on, since the call has no
            ' results to carry.
            RaiseEvent userValidateCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
        End If
    End Sub
    
    Public Overloads Sub userValidateAsync(ByVal poParam As BPF00900DTO)
        Me.userValidateAsync(poParam, Nothing)
    End Sub
    
    ''' <summary>
    ''' Follows the same lazy delegate setup as captainValidateAsync. A failed call reaches handlers
    ''' only as the Error of userValidateCompleted.
    ''' </summary>
    Public Overloads Sub userValidateAsync(ByVal poParam As BPF00900DTO, ByVal userState As Object)
        If (Me.onBeginuserValidateDelegate Is Nothing) Then
            Me.onBeginuserValidateDelegate = AddressOf Me.OnBeginuserValidate
        End If
        If (Me.onEnduserValidateDelegate Is Nothing) Then
            Me.onEnduserValidateDelegate = AddressOf Me.OnEnduserValidate
        End If
        If (Me.onuserValidateCompletedDelegate Is Nothing) Then
            Me.onuserValidateCompletedDelegate = AddressOf Me.OnuserValidateCompleted
        End If
        MyBase.InvokeAsync(Me.onBeginuserValidateDelegate, New Object() {poParam}, Me.onEnduserValidateDelegate, Me.onuserValidateCompletedDelegate, userState)
    End Sub
    
    ''' <summary>
    ''' Blocks and returns the deserialized reply DTO.
    ''' </summary>
    Public Function RSP_GF_GET_ACTIVE_DATE(ByVal poParam As BPF00900DTO) As BPF00900DTO Implements IBPF00900Service.RSP_GF_GET_ACTIVE_DATE
        Return MyBase.Channel.RSP_GF_GET_ACTIVE_DATE(poParam)
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function BeginRSP_GF_GET_ACTIVE_DATE(ByVal poParam As BPF00900DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPF00900Service.BeginRSP_GF_GET_ACTIVE_DATE
        Return MyBase.Channel.BeginRSP_GF_GET_ACTIVE_DATE(poParam, callback, asyncState)
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function EndRSP_GF_GET_ACTIVE_DATE(ByVal result As System.IAsyncResult) As BPF00900DTO Implements IBPF00900Service.EndRSP_GF_GET_ACTIVE_DATE
        Return MyBase.Channel.EndRSP_GF_GET_ACTIVE_DATE(result)
    End Function
    
    Private Function OnBeginRSP_GF_GET_ACTIVE_DATE(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim poParam As BPF00900DTO
        poParam = CType(inValues(0),BPF00900DTO)
        ' Unpacks the single DTO that RSP_GF_GET_ACTIVE_DATEAsync put in slot 0.
        Return Me.BeginRSP_GF_GET_ACTIVE_DATE(poParam, callback, asyncState)
    End Function
    
    Private Function OnEndRSP_GF_GET_ACTIVE_DATE(ByVal result As System.IAsyncResult) As Object()
        Dim retVal As BPF00900DTO
        retVal = Me.EndRSP_GF_GET_ACTIVE_DATE(result)
        ' Wraps the reply DTO as the only element, which RSP_GF_GET_ACTIVE_DATECompletedEventArgs
        ' later reads as results(0).
        Return New Object() {retVal}
    End Function
    
    Private Sub OnRSP_GF_GET_ACTIVE_DATECompleted(ByVal state As Object)
        ' Raised only when a handler is attached. Reading Result on the args rethrows any error
        ' from the call.
        If (Not (Me.RSP_GF_GET_ACTIVE_DATECompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of IBPF00900Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IBPF00900Service).InvokeAsyncCompletedEventArgs)
            RaiseEvent RSP_GF_GET_ACTIVE_DATECompleted(Me, New RSP_GF_GET_ACTIVE_DATECompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
        End If
    End Sub
    
    Public Overloads Sub RSP_GF_GET_ACTIVE_DATEAsync(ByVal poParam As BPF00900DTO)
        Me.RSP_GF_GET_ACTIVE_DATEAsync(poParam, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the three delegates on first use, then starts the call without blocking. The reply is
    ''' delivered through RSP_GF_GET_ACTIVE_DATECompleted together with the userState passed here.
    ''' </summary>
    Public Overloads Sub RSP_GF_GET_ACTIVE_DATEAsync(ByVal poParam As BPF00900DTO, ByVal userState As Object)
        If (Me.onBeginRSP_GF_GET_ACTIVE_DATEDelegate Is Nothing) Then
            Me.onBeginRSP_GF_GET_ACTIVE_DATEDelegate = AddressOf Me.OnBeginRSP_GF_GET_ACTIVE_DATE
        End If
        If (Me.onEndRSP_GF_GET_ACTIVE_DATEDelegate Is Nothing) Then
            Me.onEndRSP_GF_GET_ACTIVE_DATEDelegate = AddressOf Me.OnEndRSP_GF_GET_ACTIVE_DATE
        End If
        If (Me.onRSP_GF_GET_ACTIVE_DATECompletedDelegate Is Nothing) Then
            Me.onRSP_GF_GET_ACTIVE_DATECompletedDelegate = AddressOf Me.OnRSP_GF_GET_ACTIVE_DATECompleted
        End If
        MyBase.InvokeAsync(Me.onBeginRSP_GF_GET_ACTIVE_DATEDelegate, New Object() {poParam}, Me.onEndRSP_GF_GET_ACTIVE_DATEDelegate, Me.onRSP_GF_GET_ACTIVE_DATECompletedDelegate, userState)
    End Sub
End Class
