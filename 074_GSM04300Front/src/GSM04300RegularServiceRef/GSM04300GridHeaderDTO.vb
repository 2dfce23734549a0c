Namespace GSM04300RegularServiceRef

    ''' <summary>
    ''' A row of the product list (gvHeader): the ID and name of a product, as the service's
    ''' GSM04300GridHeaderDTO contract names them.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="GSM04300GridHeaderDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM04300Back"),
     System.SerializableAttribute()>
    Public Class GSM04300GridHeaderDTO
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property cProductId As String
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property cProductName As String
    End Class
End Namespace
