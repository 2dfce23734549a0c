''' <summary>
''' One row of a BPI00100 stream: a property (CCODE, CNAME), an e-form type (CTRANSACTION_CODE,
''' CTRANSACTION_NAME) or an e-form of the inquiry.
''' </summary>
<Serializable()>
Public Class BPI00100StreamDTO
    Public Property CCODE As String
    Public Property CNAME As String
    Public Property CPROPERTY_ID As String
    Public Property CTRANSACTION_CODE As String
    Public Property CTRANSACTION_NAME As String
    Public Property CREFERENCE_DATE As String
    Public Property CREFERENCE_NO As String
    Public Property CUNIT_TYPE As String
    Public Property CTENANT_ID As String
    Public Property CTENANT_NAME As String
    Public Property CTRANSACTION_STATUS As String
    Public Property CTRANSACTION_STATUS_DESC As String
    Public Property CWORKING_STATUS As String
    Public Property CWORKING_STATUS_DESC As String
End Class
