' Defines the data contracts and asynchronous-completion argument types that a WCF client uses to
' exchange records with a service. R_DTOBase is the shared root: it keeps any unrecognised XML
' elements, and its KnownType list lets either EmailDTO or GSM00100DTO be deserialized where the
' base type is declared. Each contract's Name and Namespace must match the service's contract
' exactly, or the DataContractSerializer will not map the elements onto these classes. The three
' *CompletedEventArgs classes wrap the object array handed back when an asynchronous call
' finishes, and expose its first element as a typed Result.
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.ServiceModel


Namespace GSM00100ServiceRef
    
    ''' <summary>
    ''' Each DTO sent or received as an R_DTOBase must appear in a KnownType attribute here. A new
    ''' derived contract that is not listed fails to deserialize when it arrives in a base-typed
    ''' slot.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GSM00100Front.GSM00100ServiceRef.EmailDTO)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GSM00100Front.GSM00100ServiceRef.GSM00100DTO))>  _
    Public Class R_DTOBase
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' NonSerialized keeps this field out of binary serialization under the Serializable
        ''' attribute. The DataContractSerializer reaches the extension data only through the
        ''' IExtensibleDataObject property below.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' During deserialization, the serializer stores any elements that match no data member
        ''' here. When the same object is serialized again, it writes them back, so fields newer
        ''' than this contract survive a read-modify-send round trip.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Derived members are written after the R_DTOBase members. Within this class they follow
    ''' alphabetical order, because no DataMember sets an Order.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EmailDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM00100Back")>  _
    Public Class EmailDTO
        Inherits GSM00100Front.GSM00100ServiceRef.R_DTOBase
        
        ''' <summary>
        ''' The backing fields hold exactly what the property setters assign. No trimming,
        ''' validation or defaulting happens anywhere in this class.
        ''' </summary>
        Private _CCOMPANY_IDField As String
        
        Private _CEMAIL_BODYField As String
        
        Private _CEMAIL_FROMField As String
        
        Private _CEMAIL_SUBJECTField As String
        
        Private _CEMAIL_TOField As String
        
        Private _CPROGRAM_IDField As String
        
        Private _CSMTP_IDField As String
        
        Private _CUSER_IDField As String
        
        ''' <summary>
        ''' With IsRequired set, deserializing a message that lacks this element throws a
        ''' SerializationException. A Nothing value is still written, as a nil element, because
        ''' EmitDefaultValue stays at its default of true. The wire name is the property name
        ''' itself, so renaming the property breaks the contract.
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
        Public Property _CEMAIL_BODY() As String
            Get
                Return Me._CEMAIL_BODYField
            End Get
            Set
                Me._CEMAIL_BODYField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CEMAIL_FROM() As String
            Get
                Return Me._CEMAIL_FROMField
            End Get
            Set
                Me._CEMAIL_FROMField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CEMAIL_SUBJECT() As String
            Get
                Return Me._CEMAIL_SUBJECTField
            End Get
            Set
                Me._CEMAIL_SUBJECTField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CEMAIL_TO() As String
            Get
                Return Me._CEMAIL_TOField
            End Get
            Set
                Me._CEMAIL_TOField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPROGRAM_ID() As String
            Get
                Return Me._CPROGRAM_IDField
            End Get
            Set
                Me._CPROGRAM_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CSMTP_ID() As String
            Get
                Return Me._CSMTP_IDField
            End Get
            Set
                Me._CSMTP_IDField = value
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
    ''' Carries the same R_DTOBase root as EmailDTO, so it also inherits extension-data
    ''' round-tripping. All thirteen members are required on deserialization.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GSM00100DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM00100Back")>  _
    Public Class GSM00100DTO
        Inherits GSM00100Front.GSM00100ServiceRef.R_DTOBase
        
        Private _CCREATE_BYField As String
        
        Private _CDATENOWField As String
        
        Private _CGENERAL_EMAIL_ADDRESSField As String
        
        Private _CSMTP_CREDENTIAL_PASSWORDField As String
        
        Private _CSMTP_CREDENTIAL_USERField As String
        
        Private _CSMTP_IDField As String
        
        Private _CSMTP_PORTField As String
        
        Private _CSMTP_SERVERField As String
        
        Private _CUPDATE_BYField As String
        
        Private _CUSER_IDField As String
        
        ''' <summary>
        ''' Nullable, so a record can travel with no creation date. A nil element is read back as
        ''' Nothing rather than as the minimum Date value.
        ''' </summary>
        Private _DCREATE_DATEField As System.Nullable(Of Date)
        
        Private _DUPDATE_DATEField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' A plain Boolean cannot be Nothing. An unset instance therefore sends False, and a
        ''' required element that is missing on receipt throws instead of defaulting.
        ''' </summary>
        Private _LSUPPORT_SSLField As Boolean
        
        ''' <summary>
        ''' This property and the ones after it follow one pattern: the getter returns the backing
        ''' field, and the setter overwrites it with no checks. Any normalisation of these values
        ''' has to happen in the caller.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CCREATE_BY() As String
            Get
                Return Me._CCREATE_BYField
            End Get
            Set
                Me._CCREATE_BYField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CDATENOW() As String
            Get
                Return Me._CDATENOWField
            End Get
            Set
                Me._CDATENOWField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CGENERAL_EMAIL_ADDRESS() As String
            Get
                Return Me._CGENERAL_EMAIL_ADDRESSField
            End Get
            Set
                Me._CGENERAL_EMAIL_ADDRESSField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CSMTP_CREDENTIAL_PASSWORD() As String
            Get
                Return Me._CSMTP_CREDENTIAL_PASSWORDField
            End Get
            Set
                Me._CSMTP_CREDENTIAL_PASSWORDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CSMTP_CREDENTIAL_USER() As String
            Get
                Return Me._CSMTP_CREDENTIAL_USERField
            End Get
            Set
                Me._CSMTP_CREDENTIAL_USERField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CSMTP_ID() As String
            Get
                Return Me._CSMTP_IDField
            End Get
            Set
                Me._CSMTP_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CSMTP_PORT() As String
            Get
                Return Me._CSMTP_PORTField
            End Get
            Set
                Me._CSMTP_PORTField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CSMTP_SERVER() As String
            Get
                Return Me._CSMTP_SERVERField
            End Get
            Set
                Me._CSMTP_SERVERField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CUPDATE_BY() As String
            Get
                Return Me._CUPDATE_BYField
            End Get
            Set
                Me._CUPDATE_BYField = value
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DCREATE_DATE() As System.Nullable(Of Date)
            Get
                Return Me._DCREATE_DATEField
            End Get
            Set
                Me._DCREATE_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DUPDATE_DATE() As System.Nullable(Of Date)
            Get
                Return Me._DUPDATE_DATEField
            End Get
            Set
                Me._DUPDATE_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _LSUPPORT_SSL() As Boolean
            Get
                Return Me._LSUPPORT_SSLField
            End Get
            Set
                Me._LSUPPORT_SSLField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Raised when the asynchronous record-read call completes. The base AsyncCompletedEventArgs
    ''' carries Error, Cancelled and UserState, and this class adds the typed Result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This field stores the array reference passed in at construction, so later changes to
        ''' that array are visible through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The exception, cancelled flag and userState go to the base class unchanged. A call that
        ''' failed still builds this object, with the failure held in Error.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Read Result only after checking Error and Cancelled, or be ready for the throw below.
        ''' </summary>
        Public ReadOnly Property Result() As GSM00100DTO
            Get
                ' This throws InvalidOperationException when Cancelled is true. When Error is set,
                ' it throws a TargetInvocationException whose InnerException is that Error. For
                ' example, a failed call with Error set to a FaultException surfaces here as
                ' TargetInvocationException wrapping the FaultException.
                Me.RaiseExceptionIfNecessary
                ' Only the first array element is used. An empty array raises
                ' IndexOutOfRangeException, and an element of another type raises
                ' InvalidCastException.
                Return CType(Me.results(0),GSM00100DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same structure as the read-completion arguments, but raised when the asynchronous save call
    ''' completes. Its Result is the GSM00100DTO that the service returns.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result is gated by the same RaiseExceptionIfNecessary check. After a failed or cancelled
        ''' save it throws instead of returning a record.
        ''' </summary>
        Public ReadOnly Property Result() As GSM00100DTO
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GSM00100DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose single result is a Boolean rather than a DTO. The same Error and
    ''' Cancelled rules govern access to Result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CheckDeleteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the unboxed first element of the results array, after the usual exception check.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' CType unboxes the stored Object to Boolean. It throws InvalidCastException if
                ' the element holds a value that cannot convert to Boolean, and an empty array
                ' fails on the index before any cast happens.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
End Namespace
