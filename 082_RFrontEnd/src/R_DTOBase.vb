Imports System.Runtime.Serialization

''' <summary>
''' Client-side base of the proxies' data contracts; same contract name and namespace as the
''' service's R_DTOBase, so derived DTOs travel as the service expects.
''' </summary>
<Serializable()>
<DataContract(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd")>
Public Class R_DTOBase
    Implements IExtensibleDataObject

    <NonSerialized()> Private _ExtensionData As ExtensionDataObject

    Public Property ExtensionData As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
        Get
            Return _ExtensionData
        End Get
        Set(value As ExtensionDataObject)
            _ExtensionData = value
        End Set
    End Property
End Class
