' Defines the data contracts the front end exchanges with a back-end service: a shared base,
' R_DTOBase, and the record type GSM04300DTO derived from it. Values pass through plain property
' and field pairs with no validation or conversion, so callers see exactly what the serializer
' read. The base holds an extension-data bag, so members the contract does not list survive a
' read-then-write round trip. Its KnownType list lets a value declared as R_DTOBase arrive as
' either GSM04300ConDTO or GSM04300DTO.
Option Strict On
Option Explicit On


Namespace GSM04300RegularServiceRef
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GSM04300Front.GSM04300RegularServiceRef.GSM04300DTO))>  _
    Partial Public Class R_DTOBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' NonSerialized keeps the extension bag out of classic Serializable streams. It travels
        ''' only through data-contract serialization, by way of the ExtensionData property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The data-contract serializer fills this with elements it reads but cannot map to a
        ''' member, and writes them back on output. Clearing or replacing it drops those unknown
        ''' members from the next message sent.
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
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GSM04300DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM04300Back"),  _
     System.SerializableAttribute()>  _
    Partial Public Class GSM04300DTO
        Inherits GSM04300Front.GSM04300RegularServiceRef.R_DTOBase
        
        ''' <summary>
        ''' Every field carries OptionalField, so a classic Serializable stream that lacks a field
        ''' still loads, and the field keeps its type's default. The data-contract path is driven by
        ''' the DataMember properties instead.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCREATED_COMPANY_IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOCAL_CURRENCY_CODEField As String
        
        ''' <summary>
        ''' String members read as Nothing, not as an empty string, when their element is absent.
        ''' Code that compares them should allow for Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cCompanyIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cComplexIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cCreateByField As String
        
        ''' <summary>
        ''' cCreatedCompanyId and CCREATED_COMPANY_ID are two separate members with separate wire
        ''' names. Member names come from the property names and are matched case-sensitively, so
        ''' setting one never fills the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cCreatedCompanyIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cDeptCodeField As String
        
        ''' <summary>
        ''' No ordering between cFrCode and cToCode is checked here; both are stored exactly as
        ''' given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cFrCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cJrnGrpCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cLanguageIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cProductIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cProductNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cReqMasterCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cToCodeField As String
        
        ''' <summary>
        ''' Nothing in this type links the three unit strings to each other or to the two conversion
        ''' factors; each is an independent member.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cUnit1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cUnit2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cUnit3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cUpcField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cUpdateByField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cUserIdField As String
        
        ''' <summary>
        ''' Date is a value type, so an absent date stays at Date.MinValue rather than Nothing, and
        ''' a test for Nothing never detects a missing value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private dCreateDateField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private dUpdateDateField As Date
        
        ''' <summary>
        ''' Byte holds only 0 to 255, so any value sent for this member must fit that range to be
        ''' stored here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private iPurchaseUnitField As Byte
        
        ''' <summary>
        ''' Reads as 0 when absent, which cannot be told apart from an explicit 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private iwInactiveField As Integer
        
        ''' <summary>
        ''' Reads as False when absent, which cannot be told apart from an explicit False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private lActiveFlagField As Boolean
        
        ''' <summary>
        ''' Decimal keeps exact decimal digits without binary rounding. Both conversion factors read
        ''' as 0 when absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nConvFactor1Field As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nConvFactor2Field As Decimal
        
        ''' <summary>
        ''' An array field: it holds Nothing when absent, otherwise whatever array reference was
        ''' assigned.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private oPhotoField() As Byte
        
        ''' <summary>
        ''' DataMember sits on the property, not the field, so the data contract is built from these
        ''' public properties. Each property's name becomes its element name within this type's
        ''' contract namespace, which differs from the base class's namespace.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCREATED_COMPANY_ID() As String
            Get
                Return Me.CCREATED_COMPANY_IDField
            End Get
            Set
                Me.CCREATED_COMPANY_IDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like every setter in this class, it accepts any value, including Nothing, with no
        ''' trimming or length check.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOCAL_CURRENCY_CODE() As String
            Get
                Return Me.CLOCAL_CURRENCY_CODEField
            End Get
            Set
                Me.CLOCAL_CURRENCY_CODEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cCompanyId() As String
            Get
                Return Me.cCompanyIdField
            End Get
            Set
                Me.cCompanyIdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cComplexId() As String
            Get
                Return Me.cComplexIdField
            End Get
            Set
                Me.cComplexIdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cCreateBy() As String
            Get
                Return Me.cCreateByField
            End Get
            Set
                Me.cCreateByField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A getter returns the field unchanged, so a value set here round-trips exactly, whatever
        ''' it holds.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cCreatedCompanyId() As String
            Get
                Return Me.cCreatedCompanyIdField
            End Get
            Set
                Me.cCreatedCompanyIdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cDeptCode() As String
            Get
                Return Me.cDeptCodeField
            End Get
            Set
                Me.cDeptCodeField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cFrCode() As String
            Get
                Return Me.cFrCodeField
            End Get
            Set
                Me.cFrCodeField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cJrnGrpCode() As String
            Get
                Return Me.cJrnGrpCodeField
            End Get
            Set
                Me.cJrnGrpCodeField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cLanguageId() As String
            Get
                Return Me.cLanguageIdField
            End Get
            Set
                Me.cLanguageIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No check on format or emptiness is made, so a blank or Nothing product id is carried as
        ''' is.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cProductId() As String
            Get
                Return Me.cProductIdField
            End Get
            Set
                Me.cProductIdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cProductName() As String
            Get
                Return Me.cProductNameField
            End Get
            Set
                Me.cProductNameField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cReqMasterCode() As String
            Get
                Return Me.cReqMasterCodeField
            End Get
            Set
                Me.cReqMasterCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored independently of cFrCode; any range rule between the two must be applied by the
        ''' caller.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cToCode() As String
            Get
                Return Me.cToCodeField
            End Get
            Set
                Me.cToCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The numbered unit members are separate strings; setting one has no effect on the others.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cUnit1() As String
            Get
                Return Me.cUnit1Field
            End Get
            Set
                Me.cUnit1Field = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cUnit2() As String
            Get
                Return Me.cUnit2Field
            End Get
            Set
                Me.cUnit2Field = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cUnit3() As String
            Get
                Return Me.cUnit3Field
            End Get
            Set
                Me.cUnit3Field = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cUpc() As String
            Get
                Return Me.cUpcField
            End Get
            Set
                Me.cUpcField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cUpdateBy() As String
            Get
                Return Me.cUpdateByField
            End Get
            Set
                Me.cUpdateByField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cUserId() As String
            Get
                Return Me.cUserIdField
            End Get
            Set
                Me.cUserIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value passes through untouched; any time-zone handling happens in the serializer or
        ''' the caller, not here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property dCreateDate() As Date
            Get
                Return Me.dCreateDateField
            End Get
            Set
                Me.dCreateDateField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property dUpdateDate() As Date
            Get
                Return Me.dUpdateDateField
            End Get
            Set
                Me.dUpdateDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Exposed as Byte, so callers assigning an Integer under Option Strict On need an explicit
        ''' conversion.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property iPurchaseUnit() As Byte
            Get
                Return Me.iPurchaseUnitField
            End Get
            Set
                Me.iPurchaseUnitField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer member that defaults to 0 and is separate from lActiveFlag; nothing keeps the
        ''' two consistent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property iwInactive() As Integer
            Get
                Return Me.iwInactiveField
            End Get
            Set
                Me.iwInactiveField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property lActiveFlag() As Boolean
            Get
                Return Me.lActiveFlagField
            End Get
            Set
                Me.lActiveFlagField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set and read without rounding or scaling, so the caller's precision is kept in the DTO.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nConvFactor1() As Decimal
            Get
                Return Me.nConvFactor1Field
            End Get
            Set
                Me.nConvFactor1Field = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nConvFactor2() As Decimal
            Get
                Return Me.nConvFactor2Field
            End Get
            Set
                Me.nConvFactor2Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' The getter returns the stored array itself, not a copy, so changing its bytes through
        ''' the returned reference changes this DTO. The data-contract serializer writes byte arrays
        ''' as base64 text in XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property oPhoto() As Byte()
            Get
                Return Me.oPhotoField
            End Get
            Set
                Me.oPhotoField = value
            End Set
        End Property
    End Class
End Namespace
