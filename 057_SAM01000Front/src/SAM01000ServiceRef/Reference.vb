Option Strict On
Option Explicit On


Namespace SAM01000ServiceRef
    
    ''' <summary>
    ''' This class has the same contract name and namespace as R_DTOBase in
    ''' SAM01000PlatformServiceRef, but it is a separate type. DTOs from one reference cannot be
    ''' passed to the other reference's client.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SAM01000DTO)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SAM01000CmbDTO)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SliceDTO)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(LicenseDTO))>  _
    Public Class R_DTOBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' NonSerialized keeps extension data out of binary serialization, so unknown members
        ''' survive only through the data-contract serializer.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The data-contract serializer fills this with any members of a reply that no declared
        ''' property matches, and writes them out again when the same object is sent. A DTO that is
        ''' received and then resent therefore keeps them, while a newly constructed one starts with
        ''' none.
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
    ''' SAM01000CmbDTO carries two strings, _CLOB_CODE and _CLOB_NAME, under the SAM01000Back
    ''' contract namespace. It derives from this reference's R_DTOBase, whose KnownType list lets it
    ''' arrive where the base type is declared.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SAM01000CmbDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01000Back")>  _
    Public Class SAM01000CmbDTO
        Inherits SAM01000Front.SAM01000ServiceRef.R_DTOBase
        
        ''' <summary>
        ''' Both members are required, so an entry that lacks either one fails to deserialize.
        ''' </summary>
        Private _CLOB_CODEField As String
        
        Private _CLOB_NAMEField As String
        
        ''' <summary>
        ''' No Order is set on either member, so the serializer writes them alphabetically,
        ''' _CLOB_CODE before _CLOB_NAME, whatever order they are declared in.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CLOB_CODE() As String
            Get
                Return Me._CLOB_CODEField
            End Get
            Set
                Me._CLOB_CODEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CLOB_NAME() As String
            Get
                Return Me._CLOB_NAMEField
            End Get
            Set
                Me._CLOB_NAMEField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' SliceDTO combines four string members and an Integer with a byte array. All six are
    ''' required, so any message that carries a SliceDTO must include every one of them.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SliceDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01000Back")>  _
    Public Class SliceDTO
        Inherits SAM01000Front.SAM01000ServiceRef.R_DTOBase
        
        ''' <summary>
        ''' This member is named _COMPANY_ID, while LicenseDTO and PlatformDTO use _CCOMPANY_ID.
        ''' Because the wire names differ, matching by name does not map this value onto theirs.
        ''' </summary>
        Private _COMPANY_IDField As String
        
        ''' <summary>
        ''' A Nothing array is sent as nil and a zero-length array as empty. The two arrive as
        ''' different values.
        ''' </summary>
        Private _DATAField() As Byte
        
        Private _KEY_GUIDField As String
        
        ''' <summary>
        ''' When unset, this is 0 and is still sent.
        ''' </summary>
        Private _SEQ_NOField As Integer
        
        ''' <summary>
        ''' _USER_ID and _USER_NAME are independent strings, and nothing here checks that they refer
        ''' to the same user.
        ''' </summary>
        Private _USER_IDField As String
        
        Private _USER_NAMEField As String
        
        ''' <summary>
        ''' Every member is required and always written. A Nothing string or byte array goes out as
        ''' an explicit nil, not as a missing member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _COMPANY_ID() As String
            Get
                ' An empty _COMPANY_ID is sent as an empty element and Nothing is sent as nil, so
                ' the service receives two different values.
                Return Me._COMPANY_IDField
            End Get
            Set
                Me._COMPANY_IDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The data-contract serializer writes a byte array as one base64 element, which makes it
        ''' about a third larger than the raw bytes. For example, 300 bytes become 400 base64
        ''' characters.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DATA() As Byte()
            Get
                Return Me._DATAField
            End Get
            Set
                Me._DATAField = value
            End Set
        End Property
        
        ''' <summary>
        ''' _KEY_GUID is a String, so nothing here checks that it holds a GUID or any other
        ''' particular format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _KEY_GUID() As String
            Get
                Return Me._KEY_GUIDField
            End Get
            Set
                Me._KEY_GUIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The usual Integer limits apply, from -2147483648 to 2147483647. Nothing on this side
        ''' checks sequence numbers for order, gaps or duplicates across slices.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _SEQ_NO() As Integer
            Get
                Return Me._SEQ_NOField
            End Get
            Set
                Me._SEQ_NOField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _USER_ID() As String
            Get
                Return Me._USER_IDField
            End Get
            Set
                Me._USER_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _USER_NAME() As String
            Get
                Return Me._USER_NAMEField
            End Get
            Set
                Me._USER_NAMEField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' LicenseDTO carries four string members and four Integer members, all required. R_DTOBase
    ''' lists it as a known type, so it can arrive where the base type is declared.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="LicenseDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01000Back")>  _
    Public Class LicenseDTO
        Inherits SAM01000Front.SAM01000ServiceRef.R_DTOBase
        
        Private _CCOMPANY_IDField As String
        
        Private _CEXPIRED_DATEField As String
        
        Private _CLICENSE_MODEField As String
        
        Private _CSTART_DATEField As String
        
        Private _NGRACE_DAYSField As Integer
        
        Private _NLICENSEEField As Integer
        
        Private _NTIMEOUTField As Integer
        
        Private _NWARNING_DAYSField As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CCOMPANY_ID() As String
            Get
                Return Me._CCOMPANY_IDField
            End Get
            Set
                Me._CCOMPANY_IDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The dates are strings and are not parsed or checked here. Their format is whatever the
        ''' service produces and accepts.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CEXPIRED_DATE() As String
            Get
                Return Me._CEXPIRED_DATEField
            End Get
            Set
                Me._CEXPIRED_DATEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' _CLICENSE_MODE is an unchecked String: any assigned value is sent as is, and the client
        ''' keeps no list of allowed modes.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CLICENSE_MODE() As String
            Get
                Return Me._CLICENSE_MODEField
            End Get
            Set
                Me._CLICENSE_MODEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' _CSTART_DATE follows the same string rule as _CEXPIRED_DATE, so nothing here ensures
        ''' that the start comes before the expiry.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CSTART_DATE() As String
            Get
                Return Me._CSTART_DATEField
            End Get
            Set
                Me._CSTART_DATEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' These counts default to 0 when unset and are always sent, so 0 cannot be told apart from
        ''' an unassigned value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _NGRACE_DAYS() As Integer
            Get
                Return Me._NGRACE_DAYSField
            End Get
            Set
                Me._NGRACE_DAYSField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No range check applies to these Integer members, so negative values are accepted here
        ''' and sent unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _NLICENSEE() As Integer
            Get
                Return Me._NLICENSEEField
            End Get
            Set
                Me._NLICENSEEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' _NTIMEOUT carries no unit in this code. The client only moves the number, and its
        ''' meaning is left to the service.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _NTIMEOUT() As Integer
            Get
                Return Me._NTIMEOUTField
            End Get
            Set
                Me._NTIMEOUTField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _NWARNING_DAYS() As Integer
            Get
                Return Me._NWARNING_DAYSField
            End Get
            Set
                Me._NWARNING_DAYSField = value
            End Set
        End Property
    End Class
End Namespace
