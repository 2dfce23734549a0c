' Data contracts for the GSM01010 service reference. GSM01010CmbDTO carries a code and description
' pair, and R_DTOBase is its base. R_DTOBase has the same contract name and namespace as the
' R_DTOBase in GSM01000StreamingServiceRef, but the two are separate CLR types that cannot be
' swapped for each other in code.
Imports System.Runtime.Serialization

Namespace GSM01010ServiceRef
    
    ''' <summary>
    ''' The KnownType entries let the serializer resolve GSM01010DTO and GSM01010CmbDTO wherever an
    ''' R_DTOBase is declared. Elements that neither type declares are kept in ExtensionData so they
    ''' round-trip.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GSM01000Front.GSM01010ServiceRef.GSM01010DTO)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GSM01000Front.GSM01010ServiceRef.GSM01010CmbDTO))>  _
    Public Class R_DTOBase
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Kept out of formatter-based serialization; extension data travels only through the data
        ''' contract serializer.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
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
    
    ''' <summary>
    ''' Matched to the service by the contract name "GSM01010CmbDTO" and its namespace. Extra
    ''' elements from the service are kept through the inherited ExtensionData.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GSM01010CmbDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM01000Back")>  _
    Public Class GSM01010CmbDTO
        Inherits GSM01000Front.GSM01010ServiceRef.R_DTOBase
        
        Private _cCodeField As String
        
        Private _cDescField As String
        
        ''' <summary>
        ''' Required: a reply without "_cCode" fails deserialization.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cCode() As String
            Get
                Return Me._cCodeField
            End Get
            Set
                Me._cCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Required like _cCode. With no Order set, it is serialized after _cCode in alphabetical
        ''' order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cDesc() As String
            Get
                Return Me._cDescField
            End Get
            Set
                Me._cDescField = value
            End Set
        End Property
    End Class
    
End Namespace
