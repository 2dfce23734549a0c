Namespace BPM00100ServiceRef
    ''' <summary>
    ''' R_DTOBase declares no data members of its own. It gives each DTO the base contract name
    ''' R_DTOBase in the R_BackEnd namespace. Through IExtensibleDataObject it keeps any element the
    ''' service sends that this class does not declare, so that element goes back unchanged on the
    ''' next send. KnownType lets the serializer accept a BPM00100DTO wherever an R_DTOBase is
    ''' declared.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(BPM00100Front.BPM00100ServiceRef.BPM00100DTO))>  _
    Public Class R_DTOBase
        Implements System.Runtime.Serialization.IExtensibleDataObject

        ''' <summary>
        ''' NonSerialized affects only the runtime serialization that Serializable enables, keeping
        ''' the extension data out of it. The DataContractSerializer reaches this field through the
        ''' ExtensionData property instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' The serializer fills this while reading and writes it back while writing. Setting it to
        ''' Nothing drops the unknown elements from the next message.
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
    ''' A property profile as the service sends it (the fields of the server DTO BPM00100Back.BPM00100DTO).
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="BPM00100DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/BPM00100Back"),  _
     System.SerializableAttribute()>  _
    Partial Public Class BPM00100DTO
        Inherits BPM00100Front.BPM00100ServiceRef.R_DTOBase

        ''' <summary>
        ''' Every property of BPM00100DTO is required, so a reply missing any element fails to
        ''' deserialize. Members travel after the base's members, in alphabetical order of their
        ''' names. Partial lets other files add members, and each new DataMember changes the
        ''' contract the service must accept.
        ''' </summary>
        Private _CCOMPANY_IDField As String

        ''' <summary>
        ''' The attribute sits on the property, so the wire name is the property name, not the name
        ''' of the backing field ending in Field.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CCOMPANY_ID() As String
            Get
                Return Me._CCOMPANY_IDField
            End Get
            Set
                Me._CCOMPANY_IDField = value
            End Set
        End Property

        Private _CUSER_IDField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CUSER_ID() As String
            Get
                Return Me._CUSER_IDField
            End Get
            Set
                Me._CUSER_IDField = value
            End Set
        End Property

        Private _CLANG_IDField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CLANG_ID() As String
            Get
                Return Me._CLANG_IDField
            End Get
            Set
                Me._CLANG_IDField = value
            End Set
        End Property

        Private _CPROPERTY_IDField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CPROPERTY_ID() As String
            Get
                Return Me._CPROPERTY_IDField
            End Get
            Set
                Me._CPROPERTY_IDField = value
            End Set
        End Property

        Private _CPROPERTY_NAMEField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CPROPERTY_NAME() As String
            Get
                Return Me._CPROPERTY_NAMEField
            End Get
            Set
                Me._CPROPERTY_NAMEField = value
            End Set
        End Property

        Private _CADDRESSField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CADDRESS() As String
            Get
                Return Me._CADDRESSField
            End Get
            Set
                Me._CADDRESSField = value
            End Set
        End Property

        Private _CCITYField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CCITY() As String
            Get
                Return Me._CCITYField
            End Get
            Set
                Me._CCITYField = value
            End Set
        End Property

        Private _CSTATE_IDField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CSTATE_ID() As String
            Get
                Return Me._CSTATE_IDField
            End Get
            Set
                Me._CSTATE_IDField = value
            End Set
        End Property

        Private _CCOUNTRY_IDField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CCOUNTRY_ID() As String
            Get
                Return Me._CCOUNTRY_IDField
            End Get
            Set
                Me._CCOUNTRY_IDField = value
            End Set
        End Property

        ''' <summary>
        ''' The country ID and country name are two independent strings; this class does not derive
        ''' one from the other.
        ''' </summary>
        Private _CCOUNTRY_NAMEField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CCOUNTRY_NAME() As String
            Get
                Return Me._CCOUNTRY_NAMEField
            End Get
            Set
                Me._CCOUNTRY_NAMEField = value
            End Set
        End Property

        Private _CZIP_CODEField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CZIP_CODE() As String
            Get
                Return Me._CZIP_CODEField
            End Get
            Set
                Me._CZIP_CODEField = value
            End Set
        End Property

        Private _CPHONE_NOField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CPHONE_NO() As String
            Get
                Return Me._CPHONE_NOField
            End Get
            Set
                Me._CPHONE_NOField = value
            End Set
        End Property

        Private _CCO_EMAILField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CCO_EMAIL() As String
            Get
                Return Me._CCO_EMAILField
            End Get
            Set
                Me._CCO_EMAILField = value
            End Set
        End Property

        Private _CCOMPANY_URLField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CCOMPANY_URL() As String
            Get
                Return Me._CCOMPANY_URLField
            End Get
            Set
                Me._CCOMPANY_URLField = value
            End Set
        End Property

        Private _CCONTACT_NAMEField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CCONTACT_NAME() As String
            Get
                Return Me._CCONTACT_NAMEField
            End Get
            Set
                Me._CCONTACT_NAMEField = value
            End Set
        End Property

        Private _CCONTACT_NOField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CCONTACT_NO() As String
            Get
                Return Me._CCONTACT_NOField
            End Get
            Set
                Me._CCONTACT_NOField = value
            End Set
        End Property

        Private _CCONTACT_EMAILField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CCONTACT_EMAIL() As String
            Get
                Return Me._CCONTACT_EMAILField
            End Get
            Set
                Me._CCONTACT_EMAILField = value
            End Set
        End Property

        Private _CCONTACT_POSITIONField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CCONTACT_POSITION() As String
            Get
                Return Me._CCONTACT_POSITIONField
            End Get
            Set
                Me._CCONTACT_POSITIONField = value
            End Set
        End Property

        ''' <summary>
        ''' _CPROPERTY_STATUS and _CPROPERTY_STATUS_NAME are sent separately, and nothing here keeps
        ''' them consistent.
        ''' </summary>
        Private _CPROPERTY_STATUSField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CPROPERTY_STATUS() As String
            Get
                Return Me._CPROPERTY_STATUSField
            End Get
            Set
                Me._CPROPERTY_STATUSField = value
            End Set
        End Property

        Private _CPROPERTY_STATUS_NAMEField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CPROPERTY_STATUS_NAME() As String
            Get
                Return Me._CPROPERTY_STATUS_NAMEField
            End Get
            Set
                Me._CPROPERTY_STATUS_NAMEField = value
            End Set
        End Property

        ''' <summary>
        ''' A Boolean cannot be absent. An unset value is False, and since EmitDefaultValue stays
        ''' True, it is always written.
        ''' </summary>
        Private _LLINK_TO_BIMASAKTI_COREField As Boolean

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _LLINK_TO_BIMASAKTI_CORE() As Boolean
            Get
                Return Me._LLINK_TO_BIMASAKTI_COREField
            End Get
            Set
                Me._LLINK_TO_BIMASAKTI_COREField = value
            End Set
        End Property

        Private _CINTERNAL_CO_IDField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CINTERNAL_CO_ID() As String
            Get
                Return Me._CINTERNAL_CO_IDField
            End Get
            Set
                Me._CINTERNAL_CO_IDField = value
            End Set
        End Property

        Private _CINTERNAL_CO_ID_URLField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CINTERNAL_CO_ID_URL() As String
            Get
                Return Me._CINTERNAL_CO_ID_URLField
            End Get
            Set
                Me._CINTERNAL_CO_ID_URLField = value
            End Set
        End Property

        Private _CPROPERTY_LANGUAGE_IDField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CPROPERTY_LANGUAGE_ID() As String
            Get
                Return Me._CPROPERTY_LANGUAGE_IDField
            End Get
            Set
                Me._CPROPERTY_LANGUAGE_IDField = value
            End Set
        End Property

        Private _CPROPERTY_FLAGField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CPROPERTY_FLAG() As String
            Get
                Return Me._CPROPERTY_FLAGField
            End Get
            Set
                Me._CPROPERTY_FLAGField = value
            End Set
        End Property

        ''' <summary>
        ''' _LNEW, _LACTIVE and _LINACTIVE are independent Booleans. This class keeps no rule
        ''' between them, so which combinations occur is decided by whoever fills them.
        ''' </summary>
        Private _LNEWField As Boolean

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _LNEW() As Boolean
            Get
                Return Me._LNEWField
            End Get
            Set
                Me._LNEWField = value
            End Set
        End Property

        Private _LACTIVEField As Boolean

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _LACTIVE() As Boolean
            Get
                Return Me._LACTIVEField
            End Get
            Set
                Me._LACTIVEField = value
            End Set
        End Property

        Private _LINACTIVEField As Boolean

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _LINACTIVE() As Boolean
            Get
                Return Me._LINACTIVEField
            End Get
            Set
                Me._LINACTIVEField = value
            End Set
        End Property

        Private _CCREATE_BYField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CCREATE_BY() As String
            Get
                Return Me._CCREATE_BYField
            End Get
            Set
                Me._CCREATE_BYField = value
            End Set
        End Property

        ''' <summary>
        ''' Date is a value type, so an unset _DCREATE_DATE is Date.MinValue and is sent as
        ''' 0001-01-01T00:00:00 rather than left out.
        ''' </summary>
        Private _DCREATE_DATEField As Date

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _DCREATE_DATE() As Date
            Get
                Return Me._DCREATE_DATEField
            End Get
            Set
                Me._DCREATE_DATEField = value
            End Set
        End Property

        Private _CUPDATE_BYField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CUPDATE_BY() As String
            Get
                Return Me._CUPDATE_BYField
            End Get
            Set
                Me._CUPDATE_BYField = value
            End Set
        End Property

        ''' <summary>
        ''' Like _DCREATE_DATE, an unset value goes out as Date.MinValue.
        ''' </summary>
        Private _DUPDATE_DATEField As Date

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _DUPDATE_DATE() As Date
            Get
                Return Me._DUPDATE_DATEField
            End Get
            Set
                Me._DUPDATE_DATEField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries the outcome of an event-based asynchronous GetRecord call to its completed handler.
    ''' The base class holds the error, the cancel flag and the caller's state. results holds the
    ''' reply values, and element 0 is the returned DTO.
    ''' </summary>
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Read only through Result, whose check throws for a failed or cancelled call before the
        ''' array is indexed.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' userState is the object passed when the call started, so a handler can match each
        ''' completion to its request.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As BPM00100DTO
            Get
                ' RaiseExceptionIfNecessary throws InvalidOperationException when the call was
                ' cancelled, and a TargetInvocationException wrapping Error when it failed. A
                ' handler should therefore test Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' CType of a Nothing element gives Nothing rather than an exception, so an empty
                ' reply surfaces as a null DTO.
                Return CType(Me.results(0), BPM00100DTO)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same pattern as the GetRecord arguments, for the Save call; Result is the DTO the service
    ''' returns after saving.
    ''' </summary>
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As BPM00100DTO
            Get
                ' As in GetRecord, this check throws for a failed or cancelled call before results
                ' is touched.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), BPM00100DTO)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same pattern for the ActiveInactive call, except that Result is typed Object and returned
    ''' uncast, so the handler has to cast it itself.
    ''' </summary>
    Public Class ActiveInactiveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                ' There is no cast here: whatever element 0 holds, Nothing included, is handed
                ' back as it is.
                Return Me.results(0)
            End Get
        End Property
    End Class
End Namespace
