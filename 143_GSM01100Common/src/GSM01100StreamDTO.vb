''' <summary>
''' A property or module (CCODE, CNAME) or a transaction code of GSM01100's lists.
''' </summary>
<Serializable()>
Public Class GSM01100StreamDTO
    Public Property CCODE As String
    Public Property CNAME As String
    Public Property CTRANSACTION_CODE As String
    Public Property CTRANSACTION_NAME As String
End Class
