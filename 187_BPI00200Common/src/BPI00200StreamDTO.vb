''' <summary>
''' One row of a BPI00200 stream: a property or transaction type (CCODE, CNAME), a tenant of the
''' lookup, or a transaction of the inquiry.
''' </summary>
<Serializable()>
Public Class BPI00200StreamDTO
    Public Property CCODE As String
    Public Property CNAME As String
    Public Property CTENANT_ID As String
    Public Property CTENANT_NAME As String
    Public Property CREFERENCE_DATE As String
    Public Property CREFERENCE_NO As String
    Public Property CTRANSACTION_NAME As String
    Public Property CTRANSACTION_STATUS As String
    Public Property CCREATE_BY_NAME As String
    Public Property CAPPROVER_NAME As String
End Class
