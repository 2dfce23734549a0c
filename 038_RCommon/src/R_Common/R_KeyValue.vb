' Serializable name-value pair whose value is an untyped Object.
Namespace R_Common
    <Serializable()>
    Public Structure R_KeyValue
        Public Key As String
        Public Value As Object
    End Structure

End Namespace
