Namespace BPR00100ServiceRef

    ''' <summary>
    ''' The base of the service's DTOs on the wire (R_BackEnd.R_DTOBase); members the contract does not
    ''' declare are kept and sent back.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),
     System.Runtime.Serialization.KnownTypeAttribute(GetType(BPR00100DTO)), System.SerializableAttribute()>
    Public Class R_DTOBase
        Implements System.Runtime.Serialization.IExtensibleDataObject

        <System.NonSerializedAttribute()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property
    End Class

End Namespace
